Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SNMPコミュニティリスト
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CCommunityList

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CCommunityList
			Return New CCommunityList
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CCommunityList) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
