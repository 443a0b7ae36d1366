Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPsec
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CIpsec

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CIpsec
			Return New CIpsec
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CIpsec) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
