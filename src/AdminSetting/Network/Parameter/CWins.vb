Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' WINS
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CWins

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CWins
			Return New CWins
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CWins) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
