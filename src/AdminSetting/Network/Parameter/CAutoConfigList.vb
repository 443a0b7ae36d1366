' A typed CollectionBase list of CAutoConfig entries, serialized as AutoConfigList. Item and the
' add, insert and remove members forward to the inner List. Copy and Equals walk the list by
' position, using each entry's Copy and typed Equals.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' This class represents Collection of AutoConfig Object.
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("AutoConfigList")> _
		Public Class CAutoConfigList
		Inherits CollectionBase

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CAutoConfigList .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Class Default prop.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Default Public Property Item(ByVal index As Integer) As CAutoConfig
			Get
				' The index must be in 0 to Count-1, or ArgumentOutOfRangeException is raised.
				Return CType(List(index), CAutoConfig)
			End Get
			Set(ByVal Value As CAutoConfig)
				List(index) = Value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Add 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Add(ByVal value As CAutoConfig) As Integer
			' Returns the stored position, for example 2 when two entries already exist. Nothing
			' raises ArgumentNullException from CollectionBase.
			Return (List.Add(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' IndexOf
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function IndexOf(ByVal value As CAutoConfig) As Integer
			' CAutoConfig has no Object.Equals override, so IndexOf, Contains and Remove find
			' entries only by reference; a field-equal copy returns -1 here.
			Return (List.IndexOf(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Insert
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Insert(ByVal index As Integer, ByVal value As CAutoConfig)
			List.Insert(index, value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Remove
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub Remove(ByVal value As CAutoConfig)
			' Raises ArgumentException if the entry is absent.
			List.Remove(value)
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Contains
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Contains(ByVal value As CAutoConfig) As Boolean
			Return (List.Contains(value))
		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CAutoConfigList
			Dim tempCopy As New CAutoConfigList
			For i As Integer = 0 To Me.Count - 1
				' The entry-by-entry Copy makes the new list independent of this one.
				tempCopy.Add(Me.Item(i).Copy())
			Next

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CAutoConfigList) As Boolean
			'nullや要素数が異なればfalse
			If objInfo Is Nothing Then
				Return (False)
			End If
			' Different counts end the comparison at once.
			If objInfo.Count <> Count Then
				Return (False)
			End If

			'全要素を比較
			For i As Integer = 0 To Count - 1
				' objInfo(i) uses the default Item property. The typed CAutoConfig Equals compares
				' field values pair by pair, so order matters.
				If objInfo(i).Equals(Me(i)) = False Then
					Return (False)
				End If
			Next

			Return (True)
		End Function

	End Class
End Namespace
