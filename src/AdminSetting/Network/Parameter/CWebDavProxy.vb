Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' WebDAVプロキシ
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CWebDavProxy

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CWebDavProxy
			Return New CWebDavProxy
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CWebDavProxy) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
