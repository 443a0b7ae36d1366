' Holds six device mode and lock indicators as text, each exposed as a read-write property that
' XmlSerializer maps as a child element in the type namespace declared below. Every field starts
' as an empty string rather than Nothing, so Copy and Equals can call string members on a freshly
' built or deserialized instance without a null check. Copy builds an independent instance field
' by field, and Equals compares the same six fields in order. Any field added later has to be
' added to the field list, Copy and Equals together.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Status
	''' <summary>
	''' System Status情報格納クラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Status")> Public Class CSystemStatus

		'Service Mode
		Private myServiceMode As String = ""
		'Admin Mode
		Private myAdminMode As String = ""
		'Device Lock
		Private myDeviceLock As String = ""
		'Twain Lock
		Private myTwainLock As String = ""
		'Program Update
		Private myProgramUpdate As String = ""
		'Interrupt
		Private myInterrupt As String = ""


		''' <summary> Service Mode                                                     </summary>
		Public Property ServiceMode() As String
			Get
				Return Me.myServiceMode
			End Get
			Set(ByVal Value As String)
				Me.myServiceMode = Value
			End Set
		End Property
		''' <summary> Admin Mode                                                         </summary>
		Public Property AdminMode() As String
			Get
				Return Me.myAdminMode
			End Get
			Set(ByVal Value As String)
				Me.myAdminMode = Value
			End Set
		End Property
		''' <summary> Device Lock                                                         </summary>
		Public Property DeviceLock() As String
			Get
				Return Me.myDeviceLock
			End Get
			Set(ByVal Value As String)
				Me.myDeviceLock = Value
			End Set
		End Property
		''' <summary> Twain Lock                                                         </summary>
		Public Property TwainLock() As String
			Get
				Return Me.myTwainLock
			End Get
			Set(ByVal Value As String)
				Me.myTwainLock = Value
			End Set
		End Property
		''' <summary> Program Update                                                     </summary>
		Public Property ProgramUpdate() As String
			Get
				Return Me.myProgramUpdate
			End Get
			Set(ByVal Value As String)
				Me.myProgramUpdate = Value
			End Set
		End Property
		''' <summary> Interrupt                                                         </summary>
		Public Property Interrupt() As String
			Get
				Return Me.myInterrupt
			End Get
			Set(ByVal Value As String)
				Me.myInterrupt = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CSystemStatus
			' Strings are immutable, so handing the same string references to the new object
			' shares nothing that can change; setting a property on the copy only replaces the
			' copy's reference.
			Dim objNew As New CSystemStatus
			With objNew
				.ServiceMode = Me.ServiceMode
				.AdminMode = Me.AdminMode
				.DeviceLock = Me.DeviceLock
				.TwainLock = Me.TwainLock
				.ProgramUpdate = Me.ProgramUpdate
				.Interrupt = Me.Interrupt
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CSystemStatus) As Boolean
			' This overload takes a typed parameter and does not override Object.Equals, so it is
			' chosen only when the argument's static type is CSystemStatus; Object-typed calls and
			' collection lookups still compare references.
			Dim objTarget As CSystemStatus = objInfo
			' String.Equals is ordinal and case-sensitive, so "On" and "on" differ, and the method
			' returns at the first field that differs. objInfo must not be Nothing, and no field
			' on this instance may have been set to Nothing, or the member call throws
			' NullReferenceException.
			If Me.ServiceMode.Equals(objTarget.ServiceMode) = False Then Return False
			If Me.AdminMode.Equals(objTarget.AdminMode) = False Then Return False
			If Me.DeviceLock.Equals(objTarget.DeviceLock) = False Then Return False
			If Me.TwainLock.Equals(objTarget.TwainLock) = False Then Return False
			If Me.ProgramUpdate.Equals(objTarget.ProgramUpdate) = False Then Return False
			If Me.Interrupt.Equals(objTarget.Interrupt) = False Then Return False
			objTarget = Nothing
			Return True
		End Function

	End Class
End Namespace
