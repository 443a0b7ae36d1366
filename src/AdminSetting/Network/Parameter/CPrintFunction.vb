Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' Windowsネットワーク プリント機能
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CPrintFunction

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CPrintFunction
			Return New CPrintFunction
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CPrintFunction) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
