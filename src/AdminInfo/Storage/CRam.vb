' Describes one RAM region as three text properties: storage type, size and used amount. CRamList
' copies and compares them element by element, and XmlSerializer reads and writes them through
' their getters and setters.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Storage
	''' <summary>
	''' RAM格納クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Storage")> Public Class CRam
		Private myStorageType As String = ""
		''' <summary>
		''' Size and Used are never parsed as numbers here; "1024" and "01024" count as different
		''' values in Equals.
		''' </summary>
		Private mySize As String = ""
		Private myUsed As String = ""


		''' <summary> Storage Type                                                     </summary>
		Public Property StorageType() As String
			Get
				Return Me.myStorageType
			End Get
			Set(ByVal Value As String)
				Me.myStorageType = Value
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
		Public Function Copy() As CRam
			Dim objNew As New CRam
			With objNew
				.StorageType = Me.StorageType
				.Size = Me.Size
				.Used = Me.Used
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CRam) As Boolean
			Dim objTarget As CRam = objInfo
			' An ordinal, case-sensitive comparison that stops at the first mismatch; objInfo must
			' not be Nothing.
			If Me.StorageType.Equals(objTarget.StorageType) = False Then Return False
			If Me.Size.Equals(objTarget.Size) = False Then Return False
			If Me.Used.Equals(objTarget.Used) = False Then Return False
			objTarget = Nothing
			Return True
		End Function

	End Class
End Namespace
