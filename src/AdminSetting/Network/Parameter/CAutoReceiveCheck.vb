Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' 自動受信チェック
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CAutoReceiveCheck

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CAutoReceiveCheck
			Return New CAutoReceiveCheck
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CAutoReceiveCheck) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
