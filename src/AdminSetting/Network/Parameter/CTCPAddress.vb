Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPv4アドレス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CTCPAddress

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CTCPAddress
			Return New CTCPAddress
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CTCPAddress) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
