' Holds an ordered list of CHardDisk on top of CollectionBase, with typed wrappers over its List.
' XmlSerializer serializes it through the default Item indexer and Add. Copy copies each element,
' and Equals compares two lists position by position.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Storage
	''' <summary>
	''' Hard Disk一覧クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Storage")> Public Class CHardDiskList
		Inherits System.Collections.CollectionBase


		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		Default Public Property Item(ByVal index As Integer) As CHardDisk
			Get
				' An index outside 0 to Count - 1 throws ArgumentOutOfRangeException from the
				' underlying list.
				Return CType(List(index), CHardDisk)
			End Get
			Set(ByVal Value As CHardDisk)
				List(index) = Value
			End Set
		End Property
		Public Function Add(ByVal value As CHardDisk) As Integer
			' Returns the position of the new element, for example 0 for the first Add.
			' CollectionBase validation rejects Nothing, so the list never holds a Nothing
			' element.
			Return List.Add(value)
		End Function

		Public Function IndexOf(ByVal value As CHardDisk) As Integer
			Return List.IndexOf(value)
		End Function

		Public Sub Insert(ByVal index As Integer, ByVal value As CHardDisk)
			List.Insert(index, value)
		End Sub

		Public Sub Remove(ByVal value As CHardDisk)
			' The lookup uses Object.Equals, which is reference equality here, so an equal-valued
			' copy is not found and CollectionBase throws ArgumentException.
			List.Remove(value)
		End Sub

		Public Function Contains(ByVal value As CHardDisk) As Boolean
			Return List.Contains(value)
		End Function

		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CHardDiskList
			Dim newto As New CHardDiskList
			Dim i As Integer
			For i = 0 To Count - 1
				newto.Add(Me.Item(i).Copy)
			Next i

			Return newto
		End Function
		''' <summary>
		''' 引数の内容とこのインスタンスの内容が等しいかどうか判断する
		''' </summary>
		''' <param name="objInfo">比較するデータオブジェクト</param>
		''' <returns>True = 同値</returns>
		Public Function Equals(ByVal objInfo As CHardDiskList) As Boolean
			If objInfo Is Nothing Then
				Return False
			End If
			If objInfo.Count <> Me.Count Then
				Return False
			End If
			Dim i As Integer
			For i = 0 To Me.Count - 1
				' The comparison depends on order: lists [A, B] and [B, A] are unequal even if
				' they hold the same disks.
				If objInfo.Item(i).Equals(Me.Item(i)) = False Then
					Return False
				End If
			Next
			Return True
		End Function

	End Class
End Namespace
