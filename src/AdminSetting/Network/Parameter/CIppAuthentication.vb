Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPP認証
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CIppAuthentication

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CIppAuthentication
			Return New CIppAuthentication
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CIppAuthentication) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
