Namespace AdminSetting.Network
    ''' <summary>
    ''' NetWare設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CNetWare

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CNetWare
            Return New CNetWare
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetWare) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
