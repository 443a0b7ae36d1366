Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' Webサービス共通
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CWebService

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CWebService
			Return New CWebService
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CWebService) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
