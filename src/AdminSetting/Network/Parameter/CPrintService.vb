Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' Webサービス プリント
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CPrintService

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CPrintService
			Return New CPrintService
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CPrintService) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
