' Groups the storage object with the hard disk list. Both start as new, empty instances, so a
' fresh object already has a usable structure. Copy copies each part in depth, and Equals requires
' both parts to match.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Storage
	''' <summary>
	''' Admin Mode-Storage Inform情報格納クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Storage")> Public Class CStorageInf
		Private myStorage As New CStorage
		Private myHardDiskList As New CHardDiskList

		''' <summary> CStorage                                                     </summary>
		Public Property Storage() As CStorage
			Get
				Return Me.myStorage
			End Get
			Set(ByVal Value As CStorage)
				Me.myStorage = Value
			End Set
		End Property
		''' <summary> CHardDiskList                                                     </summary>
		Public Property HardDiskList() As CHardDiskList
			Get
				Return Me.myHardDiskList
			End Get
			Set(ByVal Value As CHardDiskList)
				Me.myHardDiskList = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CStorageInf
			Dim objNew As New CStorageInf
			With objNew
				' Calling each part's own Copy gives a new object for every nested level down to
				' each CRam and CHardDisk.
				.Storage = Me.Storage.Copy
				.HardDiskList = Me.HardDiskList.Copy
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CStorageInf) As Boolean
			Dim objTarget As CStorageInf = objInfo
			' Storage is compared first, and a mismatch there returns before the disk list is
			' examined; objInfo must not be Nothing.
			If Not (Me.Storage.Equals(objTarget.Storage)) Then Return False
			If Not (Me.HardDiskList.Equals(objTarget.HardDiskList)) Then Return False
			objTarget = Nothing
			Return True
		End Function

	End Class
End Namespace
