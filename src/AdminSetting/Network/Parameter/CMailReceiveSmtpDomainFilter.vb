Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SMTP受信ドメインフィルター
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CMailReceiveSmtpDomainFilter

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CMailReceiveSmtpDomainFilter
			Return New CMailReceiveSmtpDomainFilter
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtpDomainFilter) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
