Namespace AdminSetting.Network
    ''' <summary>
    ''' IEEE802.1X設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CIeee8021x

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CIeee8021x
            Return New CIeee8021x
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIeee8021x) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
