' Wraps a single RAM list that is created empty up front. Copy copies the list in depth, and
' Equals delegates the comparison to it.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Storage
	''' <summary>
	''' Admin Mode-Storage情報格納クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Storage")> Public Class CStorage
		''' <summary>
		''' Starts as an empty list rather than Nothing, so Copy and Equals work on a new instance
		''' without a null check.
		''' </summary>
		Private myRamList As New CRamList

		''' <summary> Ram一覧                                                     </summary>
		Public Property RamList() As CRamList
			Get
				Return Me.myRamList
			End Get
			Set(ByVal Value As CRamList)
				Me.myRamList = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CStorage
			Dim objNew As New CStorage
			With objNew
				.RamList = Me.RamList.Copy
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CStorage) As Boolean
			Dim objTarget As CStorage = objInfo
			' The typed CRamList overload is chosen, which returns False when the other list is
			' Nothing and compares element by element otherwise.
			If Not (Me.RamList.Equals(objTarget.RamList)) Then Return False
			objTarget = Nothing
			Return True
		End Function
	End Class
End Namespace
