Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' Webサービス スキャン
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CScanService

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CScanService
			Return New CScanService
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CScanService) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
