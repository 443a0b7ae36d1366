Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SMTP受信認証
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CMailReceiveSmtpAuthentication

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CMailReceiveSmtpAuthentication
			Return New CMailReceiveSmtpAuthentication
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpAuthentication) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
