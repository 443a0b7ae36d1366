Namespace AdminSetting.Network
    ''' <summary>
    ''' メール送信設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CMailSend

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CMailSend
            Return New CMailSend
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailSend) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
