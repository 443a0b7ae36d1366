' Represents address-based admission settings, serialized as Admission: a "True"/"False" enable
' flag and a list of filtering address ranges. IsEnable is an XmlIgnore Boolean view over the same
' text field. Copy and Equals delegate the range list to its own Copy and Equals. GetItemByIndex
' searches that list by each range's Index text.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' This class represents Admission parameter object.
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("Admission")> _
		Public Class CAdmission

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Admission Address range Max List.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Const AddressRangeList_MAX As Integer = 5

#Region "Property 定義"

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the Admission.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myEnable As String = "False"
		''' <summary>
		''' Defaults to "False". Any text that XmlSerializer reads is stored as is, and IsEnable
		''' parses it only when the value is read.
		''' </summary>
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal value As String)
				myEnable = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Admission Address range item list contained in Admission parameter object.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myAddressRangeList As New CFilteringAddressRangeList

		''' <summary>
		''' Copy, Equals and GetItemByIndex all dereference this list, so it must not be set to
		''' Nothing.
		''' </summary>
		Public Property AddressRangeList() As CFilteringAddressRangeList
			Get
				Return myAddressRangeList
			End Get
			Set(ByVal value As CFilteringAddressRangeList)
				myAddressRangeList = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CAdmission
			Dim tempCopy As New CAdmission()
			With tempCopy
				.Enable = Me.Enable
				' The range list is duplicated with its own Copy, so edits to the copy's ranges do
				' not reach this instance.
				.AddressRangeList = Me.AddressRangeList.Copy()
			End With
			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CAdmission) As Boolean
			Dim _info As CAdmission = objInfo

			' objInfo must be non-Nothing. Enable is compared as exact text, so "False" and
			' "false" differ here.
			If Me.Enable.Equals(_info.Enable) = False Then
				Return (False)
			End If

			' The range lists are compared through the list type's own Equals.
			If Me.AddressRangeList.Equals(_info.AddressRangeList) = False Then
				Return (False)
			End If

			Return (True)
		End Function

#Region "独自Propertyの定義"

		<XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' CBool raises InvalidCastException if Enable holds text it cannot convert.
				Return CBool(myEnable)
			End Get
			Set(ByVal Value As Boolean)
				myEnable = CStr(Value)
			End Set
		End Property

#End Region

#Region "Method"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' GetItemByIndex
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function GetItemByIndex(ByVal _Index As String) As CFilteringAddressRange

			' A linear scan that returns the first range whose Index text matches. It returns
			' Nothing when none does, for example when the list is empty.
			For indexItem As Integer = 0 To Me.myAddressRangeList.Count - 1
				If Me.myAddressRangeList(indexItem).Index = _Index Then
					Return (Me.myAddressRangeList(indexItem))
				End If
			Next

			Return (Nothing)
		End Function

#End Region

	End Class
End Namespace
