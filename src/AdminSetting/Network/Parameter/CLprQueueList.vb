Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' LPRキューリスト
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CLprQueueList

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CLprQueueList
			Return New CLprQueueList
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CLprQueueList) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
