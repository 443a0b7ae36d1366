Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' IPフィルタリングのアドレス範囲
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CFilteringAddressRange

#Region "Fields"

		''' <summary>
		''' Index starts as an empty string rather than Nothing, so Equals can call Index.Equals on
		''' a new instance.
		''' </summary>
		Private myIndex As String = ""

#End Region

#Region "Properties"

		''' <summary>
		''' 範囲の番号 (CAdmission.GetItemByIndex のキー)
		''' </summary>
		Public Property Index() As String
			Get
				Return myIndex
			End Get
			Set(ByVal value As String)
				myIndex = value
			End Set
		End Property

#End Region

#Region "Methods"

		Public Sub New()
		End Sub

		''' <summary>
		''' The copy gets the same Index text. Strings cannot be changed in place, so the copy stays
		''' independent of this instance.
		''' </summary>
		Public Function Copy() As CFilteringAddressRange
			Dim objInfo As New CFilteringAddressRange
			objInfo.Index = Index
			Return objInfo
		End Function

		''' <summary>
		''' Equality rests on Index alone, compared case-sensitively and by ordinal. objInfo must
		''' not be Nothing.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CFilteringAddressRange) As Boolean
			Return Index.Equals(objInfo.Index)
		End Function

#End Region

	End Class
End Namespace
