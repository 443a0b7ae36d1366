Namespace AdminInfo.Status
	''' <summary>
	''' 電源ステータス情報
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Status")> Public Class CPowerStatus

#Region "Methods"

		Public Sub New()
		End Sub

		''' <summary>
		''' Holds no state, so returning a fresh instance is a complete copy.
		''' </summary>
		Public Function Copy() As CPowerStatus
			Return New CPowerStatus
		End Function

		''' <summary>
		''' With no fields, this returns True for any argument, Nothing included, since objInfo is
		''' never read.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CPowerStatus) As Boolean
			Return True
		End Function

#End Region

	End Class
End Namespace
