Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SSL証明書の有効期間
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CValidity

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CValidity
			Return New CValidity
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CValidity) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
