' A typed CollectionBase list of CAuthenticationUser entries, serialized as
' AuthenticationUserList. Indexing and the add, insert and remove members forward to the inner
' List. Copy and Equals walk the list by position, using each entry's own Copy and typed Equals.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization


Namespace AdminSetting.Network.Parameter

	<XmlType("AuthenticationUserList")> _
		Public Class CAuthenticationUserList
		Inherits CollectionBase

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CAuthenticationUserList .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Class Default prop.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Default Public Property Item(ByVal index As Integer) As CAuthenticationUser
			Get
				' An index outside 0 to Count-1 raises ArgumentOutOfRangeException.
				Return CType(List(index), CAuthenticationUser)
			End Get
			Set(ByVal Value As CAuthenticationUser)
				List(index) = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Add 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Add(ByVal value As CAuthenticationUser) As Integer
			' Returns the new entry's position. CollectionBase rejects Nothing with
			' ArgumentNullException.
			Return (List.Add(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' IndexOf
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function IndexOf(ByVal value As CAuthenticationUser) As Integer
			' CAuthenticationUser does not override Object.Equals, so IndexOf, Contains and Remove
			' match by reference. An equal but separate entry is not found, and IndexOf returns -1
			' for it.
			Return (List.IndexOf(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Insert
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Insert(ByVal index As Integer, ByVal value As CAuthenticationUser)
			' The index may be anywhere from 0 to Count; later entries shift up by one.
			List.Insert(index, value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Remove
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Remove(ByVal value As CAuthenticationUser)
			' Raises ArgumentException when this exact entry is not in the list.
			List.Remove(value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Contains
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Contains(ByVal value As CAuthenticationUser) As Boolean
			Return (List.Contains(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CAuthenticationUserList
			Dim tempCopy As New CAuthenticationUserList
			For i As Integer = 0 To Me.Count - 1
				' Each entry is copied with its own Copy, so the two lists share no entries.
				tempCopy.Add(Me.Item(i).Copy())
			Next

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CAuthenticationUserList) As Boolean
			'nullや要素数が異なればfalse
			If objInfo Is Nothing Then
				Return False
			End If
			' Lengths must match before any entries are compared.
			If objInfo.Count <> Count Then
				Return False
			End If

			'全要素を比較
			For i As Integer = 0 To Me.Count - 1
				' Uses the typed Equals, so entries here match by field values, position by
				' position; the same entries in another order are unequal.
				If objInfo.Item(i).Equals(Me.Item(i)) = False Then
					Return False
				End If
			Next

			Return True
		End Function
	End Class
End Namespace
