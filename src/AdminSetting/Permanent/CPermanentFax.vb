' Holds the fax administration settings as a tree of child setting objects plus two On/Off
' strings, in a shape that XmlSerializer reads and writes under the type name Fax. The constructor
' fills each child with a fresh object, so Copy and Equals can call straight into the children
' without null checks. Copy builds a new instance member by member through each child's own Copy.
' Equals walks the same members in the same order and stops at the first mismatch. Two XmlIgnore
' Boolean properties give a True/False view over the On/Off strings; they are neither serialized
' nor compared.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent

    ''' <summary>
    ''' The serializer uses this XmlType name, not the class name, for the type, so renaming it
    ''' changes the serialized form while renaming the class does not.
    ''' </summary>
    <XmlType(TypeName:="Fax")> _
    Public Class CPermanentFax

        ''ID
        Public Property FaxID() As CFaxID
            Get
                Return myFaxID
            End Get
            Set(ByVal value As CFaxID)
                ' Setters accept any value, including Nothing. A child set to Nothing makes Copy
                ' and Equals throw a NullReferenceException when they call into it.
                myFaxID = value
            End Set
        End Property

        ''情報
        Public Property Information() As CInformation
            Get
                Return myInformation
            End Get
            Set(ByVal value As CInformation)
                myInformation = value
            End Set
        End Property

        ''回線設定
        Public Property CircuitParameter() As CCircuitParameter
            Get
                Return myCircuitParameter
            End Get
            Set(ByVal value As CCircuitParameter)
                myCircuitParameter = value
            End Set
        End Property

        ''送受信
        Public Property SendReceiveMode() As CSendReceiveMode
            Get
                Return mySendReceiveMode
            End Get
            Set(ByVal value As CSendReceiveMode)
                mySendReceiveMode = value
            End Set
        End Property

        ''PBX
        Public Property Pbx() As CPbx
            Get
                Return myPbx
            End Get
            Set(ByVal value As CPbx)
                myPbx = value
            End Set
        End Property

        ''レポート
        Public Property Report() As CFaxPermanentReport
            Get
                Return myReport
            End Get
            Set(ByVal value As CFaxPermanentReport)
                myReport = value
            End Set
        End Property

        ''機能
        <XmlElement(ElementName:="Function")> _
        Public Property FunctionInfo() As CFaxPermanentFunction
            Get
                ' The XmlElement attribute makes this property serialize as the element Function,
                ' so the XML name, the property name FunctionInfo and the field myFunction all
                ' differ.
                Return myFunction
            End Get
            Set(ByVal value As CFaxPermanentFunction)
                myFunction = value
            End Set
        End Property

        ''転送
        Public Property Forwarding() As CForwarding
            Get
                Return myForwarding
            End Get
            Set(ByVal value As CForwarding)
                myForwarding = value
            End Set
        End Property

        ''ダイヤルイン
        Public Property DialIn() As CDialIn
            Get
                Return myDialIn
            End Get
            Set(ByVal value As CDialIn)
                myDialIn = value
            End Set
        End Property

        ''リモートオン
        Public Property RemoteOn() As CRemoteOn
            Get
                Return myRemoteOn
            End Get
            Set(ByVal value As CRemoteOn)
                myRemoteOn = value
            End Set
        End Property

        ''メモリ受信
        Public Property MemoryReceive() As CMemoryReceive
            Get
                Return myMemoryReceive
            End Get
            Set(ByVal value As CMemoryReceive)
                myMemoryReceive = value
            End Set
        End Property

        ''再送
        Public Property Resend() As CResend
            Get
                Return myResend
            End Get
            Set(ByVal value As CResend)
                myResend = value
            End Set
        End Property

        ''クローズ受信.
        Public Property CloseReceive() As CCloseReceive
            Get
                Return myCloseReceive
            End Get
            Set(ByVal value As CCloseReceive)
                myCloseReceive = value
            End Set
        End Property

        ''複数回線.
        Public Property MultiLinesSetting() As CMultiLinesSetting
            Get
                Return myMultiLinesSetting
            End Get
            Set(ByVal value As CMultiLinesSetting)
                myMultiLinesSetting = value
            End Set
        End Property

        ''夜間.
        Public Property NightTime() As CNightTime
            Get
                Return myNightTime
            End Get
            Set(ByVal value As CNightTime)
                myNightTime = value
            End Set
        End Property

        ''送信者設定
        Public Property FaxSender() As CFaxSender
            Get
                Return myFaxSender
            End Get
            Set(ByVal value As CFaxSender)
                myFaxSender = value
            End Set
        End Property

        ''PCFAX設定
        Public Property PCFaxSetting() As CPCFaxSetting
            Get
                Return myPCFaxSetting
            End Get
            Set(ByVal value As CPCFaxSetting)
                myPCFaxSetting = value
            End Set
        End Property

        ''受信情報振り分け.
        Public Property ReceiveInfoApportion() As String
            Get
                ' Raw On/Off text backing EnableReceiveInfoApportion, which reads and writes this
                ' same field. Any other text survives serialization but reads as False through the
                ' Boolean view.
                Return myReceiveInfoApportion
            End Get
            Set(ByVal value As String)
                myReceiveInfoApportion = value
            End Set
        End Property

        ''送信情報振り分け.
        Public Property SenderInfoApportion() As String
            Get
                ' XmlSerializer writes no element for a Nothing string, so on a fresh instance
                ' this member is absent from the XML until something assigns it.
                Return mySenderInfoApportion
            End Get
            Set(ByVal value As String)
                mySenderInfoApportion = value
            End Set
        End Property

        ''転送
        Public Property Forwarding2() As CForwarding
            Get
                ' A second CForwarding kept in its own field, independent of Forwarding. Copy and
                ' Equals treat it as a separate member, so the two can hold different settings.
                Return myForwarding2
            End Get
            Set(ByVal value As CForwarding)
                myForwarding2 = value
            End Set
        End Property

        ''PCFAX設定
        Public Property PCFaxSetting2() As CPCFaxSetting
            Get
                ' A second CPCFaxSetting, independent of PCFaxSetting and copied and compared on
                ' its own.
                Return myPCFaxSetting2
            End Get
            Set(ByVal value As CPCFaxSetting)
                myPCFaxSetting2 = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer calls this parameterless constructor before it fills in the elements it
        ''' finds, so any member missing from the XML keeps the default set here.
        ''' </summary>
        Public Sub New()
            myFaxID = New CFaxID
            myInformation = New CInformation
            myCircuitParameter = New CCircuitParameter
            mySendReceiveMode = New CSendReceiveMode
            myPbx = New CPbx
            myReport = New CFaxPermanentReport
            myFunction = New CFaxPermanentFunction
            myForwarding = New CForwarding
            myDialIn = New CDialIn
            myRemoteOn = New CRemoteOn
            myMemoryReceive = New CMemoryReceive
            myResend = New CResend
            myCloseReceive = New CCloseReceive
            myMultiLinesSetting = New CMultiLinesSetting
            myNightTime = New CNightTime
            myFaxSender = New CFaxSender()
            myPCFaxSetting = New CPCFaxSetting()
            ' Starting at Off means the instance String.Equals call in Equals has a value to work
            ' on for a default-built object. SenderInfoApportion gets no such default.
            myReceiveInfoApportion = COMMON_OFF
            myForwarding2 = New CForwarding
            myPCFaxSetting2 = New CPCFaxSetting

        End Sub

#Region " Copy"
        ''' <summary>
        ''' Each child in the result is the object returned by that child's own Copy, not the same
        ''' reference, so edits to the copy's children do not reach this instance. The strings are
        ''' assigned directly; .NET strings cannot be changed in place, so sharing them keeps the
        ''' copies independent. The constructor of objResult first builds default children, which
        ''' are then overwritten here.
        ''' </summary>
        Public Overloads Function Copy() As CPermanentFax
            Dim objResult As New CPermanentFax
            With objResult
                .FaxID = Me.FaxID.Copy()
                .Information = Me.Information.Copy()
                .CircuitParameter = Me.CircuitParameter.Copy()
                .SendReceiveMode = Me.SendReceiveMode.Copy()
                .Pbx = Me.Pbx.Copy()
                .Report = Me.Report.Copy()
                .FunctionInfo = Me.FunctionInfo.Copy()
                .Forwarding = Me.Forwarding.Copy()
                .DialIn = Me.DialIn.Copy()
                .RemoteOn = Me.RemoteOn.Copy()
                .MemoryReceive = Me.MemoryReceive.Copy()
                .Resend = Me.Resend.Copy()
                .CloseReceive = Me.CloseReceive.Copy()
                .MultiLinesSetting = Me.MultiLinesSetting.Copy()
                .NightTime = Me.NightTime.Copy()
                .FaxSender = Me.FaxSender.Copy()
                .PCFaxSetting = Me.PCFaxSetting.Copy()
                .ReceiveInfoApportion = Me.ReceiveInfoApportion
                .SenderInfoApportion = Me.SenderInfoApportion
                .Forwarding2 = Me.Forwarding2.Copy()
                .PCFaxSetting2 = Me.PCFaxSetting2.Copy()
            End With

            Return objResult
        End Function

#End Region

#Region " Equals"
        ''' <summary>
        ''' Returns True only when all twenty-one members match. It checks in declaration order and
        ''' returns False at the first difference. It is Overloads, not Overrides, so a call through
        ''' an Object reference uses the inherited Object.Equals instead. objInfo and each child of
        ''' Me must be non-Nothing, or a NullReferenceException follows. ReceiveInfoApportion uses
        ''' the instance String.Equals, which is ordinal and case-sensitive, so On and on count as
        ''' different. The Enable properties are not compared because they only reflect the two
        ''' strings.
        ''' </summary>
        Public Overloads Function Equals(objInfo As CPermanentFax) As Boolean
            With objInfo
                'ID
                If Me.FaxID.Equals(.FaxID) = False Then
                    Return False
                End If

                '情報
                If Me.Information.Equals(.Information) = False Then
                    Return False
                End If

                '回線設定
                If Me.CircuitParameter.Equals(.CircuitParameter) = False Then
                    Return False
                End If

                '送受信
                If Me.SendReceiveMode.Equals(.SendReceiveMode) = False Then
                    Return False
                End If

                'PBX
                If Me.Pbx.Equals(.Pbx) = False Then
                    Return False
                End If

                'レポート
                If Me.Report.Equals(.Report) = False Then
                    Return False
                End If

                '機能
                If Me.FunctionInfo.Equals(.FunctionInfo) = False Then
                    Return False
                End If

                '転送
                If Me.Forwarding.Equals(.Forwarding) = False Then
                    Return False
                End If

                'ダイヤルイン
                If Me.DialIn.Equals(.DialIn) = False Then
                    Return False
                End If

                'リモートオン
                If Me.RemoteOn.Equals(.RemoteOn) = False Then
                    Return False
                End If

                'メモリ受信
                If Me.MemoryReceive.Equals(.MemoryReceive) = False Then
                    Return False
                End If

                '再送
                If Me.Resend.Equals(.Resend) = False Then
                    Return False
                End If

                'クローズ受信.
                If Me.CloseReceive.Equals(.CloseReceive) = False Then
                    Return False
                End If

                '複数回線.
                If Me.MultiLinesSetting.Equals(.MultiLinesSetting) = False Then
                    Return False
                End If

                '夜間.
                If Me.NightTime.Equals(.NightTime) = False Then
                    Return False
                End If

                '送信者設定
                If Me.FaxSender.Equals(.FaxSender) = False Then
                    Return False
                End If

                'PCFAX設定
                If Me.PCFaxSetting.Equals(.PCFaxSetting) = False Then
                    Return False
                End If

                '受信情報振り分け.
                If Me.ReceiveInfoApportion.Equals(.ReceiveInfoApportion) = False Then
                    Return False
                End If

                '送信情報振り分け. New leaves it Nothing, so the shared String.Equals is used.
                If String.Equals(Me.SenderInfoApportion, .SenderInfoApportion) = False Then
                    Return False
                End If

                '転送
                If Me.Forwarding2.Equals(.Forwarding2) = False Then
                    Return False
                End If

                ''PCFAX設定
                If Me.PCFaxSetting2.Equals(.PCFaxSetting2) = False Then
                    Return False
                End If


            End With

            Return True
        End Function
#End Region

#Region "Bool要素を有するプロパティ(シリアライズ/比較対象外)"
        ''' <summary>
        ''' Boolean view of ReceiveInfoApportion, skipped by XmlSerializer and by Equals. The getter
        ''' returns True only for the exact text On; Nothing, empty, Off or a differently cased on
        ''' all give False. The setter only ever writes On or Off, so a read-then-write round trip
        ''' normalises the field. For example, a stored Yes reads False and is written back as Off.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EnableReceiveInfoApportion() As Boolean
            Get
                '空の場合
                If myReceiveInfoApportion Is Nothing OrElse myReceiveInfoApportion.Length = 0 Then
                    Return False
                End If

                Return (myReceiveInfoApportion.Equals(COMMON_ON))
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myReceiveInfoApportion = COMMON_ON
                Else
                    myReceiveInfoApportion = COMMON_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same mapping for SenderInfoApportion. On a fresh instance the field is Nothing, so this
        ''' reads False until a value is set, and setting False stores the text Off.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EnableSenderInfoApportion() As Boolean
            Get
                '空の場合
                If mySenderInfoApportion Is Nothing OrElse mySenderInfoApportion.Length = 0 Then
                    Return False
                End If

                Return (mySenderInfoApportion.Equals(COMMON_ON))
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    mySenderInfoApportion = COMMON_ON
                Else
                    mySenderInfoApportion = COMMON_OFF
                End If
            End Set
        End Property

#End Region

#Region "変数定数定義"
        ''' <summary>
        ''' Backing fields for the properties above. Each instance owns its own child objects, and
        ''' Copy gives the new instance separate ones.
        ''' </summary>
        Private myFaxID As CFaxID
        Private myInformation As CInformation
        Private myCircuitParameter As CCircuitParameter
        Private mySendReceiveMode As CSendReceiveMode
        Private myPbx As CPbx
        Private myReport As CFaxPermanentReport
        Private myFunction As CFaxPermanentFunction
        Private myForwarding As CForwarding
        Private myDialIn As CDialIn
        Private myRemoteOn As CRemoteOn
        Private myMemoryReceive As CMemoryReceive
        Private myResend As CResend
        Private myCloseReceive As CCloseReceive
        Private myMultiLinesSetting As CMultiLinesSetting
        Private myNightTime As CNightTime
        Private myFaxSender As CFaxSender
        Private myPCFaxSetting As CPCFaxSetting
        Private myReceiveInfoApportion As String
        Private mySenderInfoApportion As String
        Private myForwarding2 As CForwarding
        Private myPCFaxSetting2 As CPCFaxSetting

        ''' <summary>
        ''' These are private here. CPermanentIfax declares its own public constants with the same
        ''' names and text.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"
#End Region
    End Class

End Namespace
