Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPPオペレーションリスト
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class COperationList

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As COperationList
			Return New COperationList
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As COperationList) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
