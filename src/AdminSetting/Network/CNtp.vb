Namespace AdminSetting.Network
    ''' <summary>
    ''' NTP設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CNtp

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CNtp
            Return New CNtp
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNtp) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
