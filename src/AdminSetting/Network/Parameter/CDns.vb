Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' DNS
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CDns

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CDns
			Return New CDns
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CDns) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
