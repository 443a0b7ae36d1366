Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SNMPトラップ
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CSnmpTrap

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CSnmpTrap
			Return New CSnmpTrap
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CSnmpTrap) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
