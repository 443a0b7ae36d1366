' Keeps an ordered, typed list of CSnmpUser entries on top of CollectionBase, serialized as
' UserList. The typed members forward to the inner List. Copy and Equals walk the list position by
' position, using each entry's own Copy and Equals. The lookup methods find entries by their
' AccessType text, and IsSetPassword relies on the list holding both a "ReadWrite" and a
' "ReadOnly" entry.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter


Namespace AdminSetting.Network
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Represents the List of SnmpUser objects
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("UserList")> _
	Public Class CUserList
		Inherits CollectionBase

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CUserList .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Class Default prop.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Default Public Property Item(ByVal index As Integer) As CSnmpUser
			Get
				' CType casts the stored Object back to CSnmpUser. An index outside 0 to Count-1
				' raises ArgumentOutOfRangeException.
				Return CType(List(index), CSnmpUser)
			End Get
			Set(ByVal Value As CSnmpUser)
				List(index) = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Add 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Add(ByVal value As CSnmpUser) As Integer
			' Returns the position the entry was stored at, for example 0 for the first Add into
			' an empty list. CollectionBase rejects Nothing with ArgumentNullException.
			Return (List.Add(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' IndexOf
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function IndexOf(ByVal value As CSnmpUser) As Integer
			' Matching goes through Object.Equals on the stored entries, not through a typed
			' Equals overload. The result is -1 when the entry is absent.
			Return (List.IndexOf(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Insert
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Insert(ByVal index As Integer, ByVal value As CSnmpUser)
			List.Insert(index, value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Remove
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Remove(ByVal value As CSnmpUser)
			' CollectionBase raises ArgumentException when the value is not in the list.
			List.Remove(value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Contains
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Contains(ByVal value As CSnmpUser) As Boolean
			Return (List.Contains(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CUserList
			Dim tempCopy As New CUserList
			For i As Integer = 0 To Me.Count - 1
				' Each entry is duplicated through its own Copy, so the new list shares no
				' CSnmpUser objects with this one.
				tempCopy.Add(Me.Item(i).Copy())
			Next

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CUserList) As Boolean
			'nullや保持要素数が異なればfalse
			If objInfo Is Nothing Then
				Return (False)
			ElseIf objInfo.Count <> Me.Count Then
				' Lists of different lengths are unequal without looking at any entry.
				Return (False)
			Else
				'全要素を比較
				For i As Integer = 0 To Me.Count - 1

					' Entries are compared pair by pair at the same position, so the same users in
					' a different order make the lists unequal.
					If objInfo.Item(i).Equals(Me.Item(i)) = False Then
						Return (False)
					End If
				Next

				Return (True)
			End If
		End Function


#Region "Methods"

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' GetItemByAccessType
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function GetItemByAccessType(ByVal _AccessType As String) As CSnmpUser

			' Returns the first entry whose AccessType equals the given text, so any later entry
			' with the same AccessType is never returned. Returns Nothing when no entry matches.
			For indexItem As Integer = 0 To Me.Count - 1
				If Me.Item(indexItem).AccessType = _AccessType Then
					Return (Me.Item(indexItem))
				End If
			Next

			Return (Nothing)
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' GetIndexByAccessTypeIndex
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function GetIndexByAccessTypeIndex(ByVal _AccessType As String) As Integer

			' Same scan as GetItemByAccessType, but it yields the position instead of the entry.
			For index As Integer = 0 To Me.Count - 1
				If Me.Item(index).AccessType = _AccessType Then
					Return (index)
				End If
			Next

			' A miss also yields 0, so the result cannot distinguish "no match" from a match at
			' the first position.
			Return (0)
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' IsSetPassword
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function IsSetPassword() As Boolean
			'ReadWriteの値取得
			Dim data As CSnmpUser = Me.GetItemByAccessType("ReadWrite")
			' Operator precedence makes this IsEnableAuthPassword Or (IsEnablePrivacyPassword =
			' True), and Or evaluates both sides. A "ReadWrite" entry must exist; otherwise data
			' is Nothing and this line raises NullReferenceException.
			If data.IsEnableAuthPassword Or data.IsEnablePrivacyPassword = True Then
				Return (True)
			End If

			'ReadOnlyの値取得
			data = Me.GetItemByAccessType("ReadOnly")
			' Reached only when the ReadWrite entry has neither password flag set. The same
			' checks, and the same need for a matching entry, apply to "ReadOnly".
			If data.IsEnableAuthPassword Or data.IsEnablePrivacyPassword = True Then
				Return (True)
			End If

			' Neither access type has an auth or privacy password flag set.
			Return (False)
		End Function

#End Region

	End Class
End Namespace
