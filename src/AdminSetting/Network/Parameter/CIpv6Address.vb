Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPv6アドレス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CIpv6Address

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CIpv6Address
			Return New CIpv6Address
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CIpv6Address) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
