Namespace AdminSetting.Network
    ''' <summary>
    ''' FTPクライアント設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CFtpClient

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CFtpClient
            Return New CFtpClient
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFtpClient) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
