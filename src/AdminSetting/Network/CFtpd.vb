Namespace AdminSetting.Network
    ''' <summary>
    ''' FTPサーバー設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CFtpd

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CFtpd
            Return New CFtpd
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFtpd) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
