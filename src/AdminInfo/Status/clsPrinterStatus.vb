' Describes printer and scanner state with two classes that have the same shape: four text
' properties serialized by XmlSerializer, a read-only StatusByEnum that maps the State text onto a
' nested enum, and GetStatusDisplayString, which builds display text from that mapping.
' StatusByEnum has no setter, so XmlSerializer neither writes nor reads it, and it is recomputed
' from State on every read. Copy and Equals work field by field, as in the other status classes.
' Because the two classes are maintained separately, a new state value has to be added to both
' Select Case blocks and to both enums.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Status
	''P-Printerの状態クラス
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Status")> Public Class CPrinterStatus
		''' <summary>
		''' Only this field feeds StatusByEnum; Detail appears only in the display string, and
		''' ErrorCode and Description take part only in Copy and Equals.
		''' </summary>
		Private myState As String = ""
		Private myDetail As String = ""
		Private myErrorCode As String = ""
		Private myDescription As String = ""

		''' <summary> State                                                        </summary>
		Public Property State() As String
			Get
				Return Me.myState
			End Get
			Set(ByVal Value As String)
				Me.myState = Value
			End Set
		End Property
		''' <summary> Detail                                                     </summary> 
		Public Property Detail() As String
			Get
				Return Me.myDetail
			End Get
			Set(ByVal Value As String)
				Me.myDetail = Value
			End Set
		End Property
		''' <summary> Error Code                                                   </summary>
		Public Property ErrorCode() As String
			Get
				Return Me.myErrorCode
			End Get
			Set(ByVal Value As String)
				Me.myErrorCode = Value
			End Set
		End Property
		''' <summary> Description                                                  </summary>
		Public Property Description() As String
			Get
				Return Me.myDescription
			End Get
			Set(ByVal Value As String)
				Me.myDescription = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			' XmlSerializer requires this public parameterless constructor to create instances
			' during deserialization.
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CPrinterStatus
			Dim objNew As New CPrinterStatus
			With objNew
				.State = Me.State
				.Detail = Me.Detail
				.ErrorCode = Me.ErrorCode
				.Description = Me.Description
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CPrinterStatus) As Boolean
			Dim objTarget As CPrinterStatus = objInfo
			' The comparison is ordinal and case-sensitive and stops at the first mismatch;
			' objInfo and all four fields on this instance must be non-Nothing, or the call
			' throws.
			If Me.State.Equals(objTarget.State) = False Then Return False
			If Me.Detail.Equals(objTarget.Detail) = False Then Return False
			If Me.ErrorCode.Equals(objTarget.ErrorCode) = False Then Return False
			If Me.Description.Equals(objTarget.Description) = False Then Return False
			objTarget = Nothing
			Return True
		End Function

		''' <summary>
		''' プリンターのステータスを取得します
		''' </summary>
		Public ReadOnly Property StatusByEnum() As EDevicePrinterStatus
			Get
				' Both Nothing and "" map to Unknown before Select Case runs, so an instance whose
				' State was never set reports Unknown.
				If Me.myState Is Nothing OrElse Me.myState.Equals("") = True Then Return EDevicePrinterStatus.Unknown
				' Each Case matches one exact literal, for example "Error2" gives Error2; a value
				' with extra spaces, such as "Ready ", reaches Case Else.
				Select Case Me.myState
					Case "Attention"
						Return EDevicePrinterStatus.Attention
					Case "Caution"
						Return EDevicePrinterStatus.Caution
					Case "Error1"
						Return EDevicePrinterStatus.Error1
					Case "Error2"
						Return EDevicePrinterStatus.Error2
					Case "Fatal"
						Return EDevicePrinterStatus.Fatal
					Case "NotReady"
						Return EDevicePrinterStatus.NotReady
					Case "Ready"
						Return EDevicePrinterStatus.Ready
					' Any text not listed above, for example "Busy", also maps to Unknown, so
					' callers cannot tell an unrecognized state from a missing one.
					Case Else
						Return EDevicePrinterStatus.Unknown
				End Select
			End Get
		End Property
		''' <summary>
		''' ステータスに応じた表示用文字列を生成する
		''' </summary>
		Public Function GetStatusDisplayString() As String
			Dim sb As String
			' Only Ready omits the detail. For example, State "Ready" with Detail "x" gives
			' "Ready", while State "Error1" with Detail "Jam" gives "Error1(Jam)".
			If StatusByEnum = EDevicePrinterStatus.Ready Then
				sb = State
			Else
				' Every other state, Unknown included, gets the parentheses even when Detail is
				' empty: State "NotReady" with Detail "" gives "NotReady()", and an empty State
				' with an empty Detail gives "()".
				sb = State & "(" & Detail & ")"
			End If
			Return sb
		End Function

		''' <summary>
		''' Members take values from 0 in declaration order, Attention 0 through Unknown 7, so
		''' inserting a member renumbers every member after it.
		''' </summary>
		Public Enum EDevicePrinterStatus
			Attention
			Caution
			Error1
			Error2
			Fatal
			NotReady
			Ready
			Unknown
		End Enum
	End Class

	''Scannerの状態クラス

	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Status")> Public Class CScannerStatus

		''' <summary>
		''' The scanner class repeats the printer class field for field; it has no shared base type,
		''' so each class must be changed separately.
		''' </summary>
		Private myState As String = ""
		Private myDetail As String = ""
		Private myErrorCode As String = ""
		Private myDescription As String = ""
		''' <summary> State                                                        </summary>
		Public Property State() As String
			Get
				Return Me.myState
			End Get
			Set(ByVal Value As String)
				Me.myState = Value
			End Set
		End Property
		''' <summary> Detail                                                     </summary> 
		Public Property Detail() As String
			Get
				Return Me.myDetail
			End Get
			Set(ByVal Value As String)
				Me.myDetail = Value
			End Set
		End Property
		''' <summary> Error Code                                                   </summary>
		Public Property ErrorCode() As String
			Get
				Return Me.myErrorCode
			End Get
			Set(ByVal Value As String)
				Me.myErrorCode = Value
			End Set
		End Property
		''' <summary> Description                                                  </summary>
		Public Property Description() As String
			Get
				Return Me.myDescription
			End Get
			Set(ByVal Value As String)
				Me.myDescription = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CScannerStatus
			Dim objNew As New CScannerStatus
			With objNew
				.State = Me.State
				.Detail = Me.Detail
				.ErrorCode = Me.ErrorCode
				.Description = Me.Description
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CScannerStatus) As Boolean
			Dim objTarget As CScannerStatus = objInfo
			If Me.State.Equals(objTarget.State) = False Then Return False
			If Me.Detail.Equals(objTarget.Detail) = False Then Return False
			If Me.ErrorCode.Equals(objTarget.ErrorCode) = False Then Return False
			If Me.Description.Equals(objTarget.Description) = False Then Return False
			objTarget = Nothing
			Return True
		End Function

		''' <summary>
		''' スキャナーのステータスを取得します
		''' </summary>
		Public ReadOnly Property StatusByEnum() As EDeviceScannerStatus
			Get
				' Nothing and "" give Unknown, exactly as the printer mapping does.
				If Me.myState Is Nothing OrElse Me.myState.Equals("") = True Then Return EDeviceScannerStatus.Unknown
				Select Case Me.myState
					Case "Attention"
						Return EDeviceScannerStatus.Attention
					Case "Caution"
						Return EDeviceScannerStatus.Caution
					Case "Error1"
						Return EDeviceScannerStatus.Error1
					Case "Error2"
						Return EDeviceScannerStatus.Error2
					Case "Fatal"
						Return EDeviceScannerStatus.Fatal
					Case "NotReady"
						Return EDeviceScannerStatus.NotReady
					Case "Ready"
						Return EDeviceScannerStatus.Ready
					Case Else
						Return EDeviceScannerStatus.Unknown
				End Select
			End Get
		End Property
		''' <summary>
		''' ステータスに応じた表示用文字列を生成する
		''' </summary>
		Public Function GetStatusDisplayString() As String
			Dim sb As String
			' Uses the same rule as the printer: "Ready" stands alone, and every other state, for
			' example "Fatal" with Detail "Lamp", becomes "Fatal(Lamp)".
			If StatusByEnum = EDeviceScannerStatus.Ready Then
				sb = State
			Else
				sb = State & "(" & Detail & ")"
			End If
			Return sb
		End Function

		''' <summary>
		''' The members match EDevicePrinterStatus name for name and value for value, but they are
		''' separate types, so converting between them needs an explicit cast or a mapping.
		''' </summary>
		Public Enum EDeviceScannerStatus
			Attention
			Caution
			Error1
			Error2
			Fatal
			NotReady
			Ready
			Unknown
		End Enum

	End Class
End Namespace
