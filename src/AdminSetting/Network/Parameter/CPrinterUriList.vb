Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' プリンターURIリスト
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CPrinterUriList

#Region "Methods"

		Public Sub New()
		End Sub

		Public Function Copy() As CPrinterUriList
			Return New CPrinterUriList
		End Function

		''' <summary>
		''' No settings are held, so any two instances are equal.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CPrinterUriList) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
