Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' 検証条件
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CVerificationStrength

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CVerificationStrength
			Return New CVerificationStrength
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CVerificationStrength) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
