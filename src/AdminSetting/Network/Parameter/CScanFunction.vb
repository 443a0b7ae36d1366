Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' Windowsネットワーク スキャン機能
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CScanFunction

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CScanFunction
			Return New CScanFunction
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CScanFunction) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
