Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' LDAPサーバー
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CLdapServer

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CLdapServer
			Return New CLdapServer
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CLdapServer) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
