Namespace AdminSetting.Network
    ''' <summary>
    ''' WebDAVサーバー設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CWebDavServerSetting

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CWebDavServerSetting
            Return New CWebDavServerSetting
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWebDavServerSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
