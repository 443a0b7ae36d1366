' Describes one hard disk as three text properties: a name, its size and how much is used.
' XmlSerializer fills them, and CHardDiskList copies and compares them element by element.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Storage
	''' <summary>
	''' Hard Disk格納クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Storage")> Public Class CHardDisk
		Private myName As String = ""
		''' <summary>
		''' Size and Used are kept as text and are never parsed or added here, so a usage ratio has
		''' to be computed by the caller.
		''' </summary>
		Private mySize As String = ""
		Private myUsed As String = ""


		''' <summary> Name                                                     </summary>
		Public Property Name() As String
			Get
				Return Me.myName
			End Get
			Set(ByVal Value As String)
				Me.myName = Value
			End Set
		End Property
		''' <summary> Size                                                     </summary>
		Public Property Size() As String
			Get
				Return Me.mySize
			End Get
			Set(ByVal Value As String)
				Me.mySize = Value
			End Set
		End Property
		''' <summary> Used                                                     </summary>
		Public Property Used() As String
			Get
				Return Me.myUsed
			End Get
			Set(ByVal Value As String)
				Me.myUsed = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CHardDisk
			Dim objNew As New CHardDisk
			With objNew
				.Name = Me.Name
				.Size = Me.Size
				.Used = Me.Used
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CHardDisk) As Boolean
			Dim objTarget As CHardDisk = objInfo
			' An ordinal, case-sensitive comparison that stops at the first differing field;
			' objInfo must not be Nothing.
			If Me.Name.Equals(objTarget.Name) = False Then Return False
			If Me.Size.Equals(objTarget.Size) = False Then Return False
			If Me.Used.Equals(objTarget.Used) = False Then Return False
			objTarget = Nothing
			Return True
		End Function


	End Class
End Namespace
