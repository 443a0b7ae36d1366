Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
    ' Class name: CMailReceive
    ' <summary>
    ' </summary>
    ' <remarks>Information of MailReceive</remarks>
    <System.Xml.Serialization.XmlType("MailReceive")> _
    Public Class CMailReceive

        ''' <summary>
        ''' Choices for TimeOut, stored as text. TimeOut starts at ReceiveMode_30sec, which is "30".
        ''' </summary>
        Public Const ReceiveMode_30sec As String = "30"
        ''' <summary>
        ''' The ten constants run from "30" to "300" in steps of 30. The TimeOut setter keeps any
        ''' text it is given and never checks it against this list.
        ''' </summary>
        Public Const ReceiveMode_60sec As String = "60"
        Public Const ReceiveMode_90sec As String = "90"
        Public Const ReceiveMode_120sec As String = "120"
        Public Const ReceiveMode_150sec As String = "150"
        Public Const ReceiveMode_180sec As String = "180"
        Public Const ReceiveMode_210sec As String = "210"
        Public Const ReceiveMode_240sec As String = "240"
        Public Const ReceiveMode_270sec As String = "270"
        Public Const ReceiveMode_300sec As String = "300"

        ' <summary>
        ' Definition of member variables
        ' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' The server fields start as empty text, not Nothing. Equals calls String.Equals on Me's
        ''' value, so a Nothing stored here makes Equals throw NullReferenceException. A Nothing on
        ''' the compared object only gives a mismatch.
        ''' </summary>
        Private myServerType As String = ""
        Private myServerAddress As String = ""
        Private myPortNo As String = ""
        Private myUser As String = ""
        ''' <summary>
        ''' Password has no XmlIgnore, so XmlSerializer writes it with the other public text
        ''' properties. Copy and Equals treat it like any other field.
        ''' </summary>
        Private myPassword As String = ""
        ''' <summary>
        ''' CStr(True) gives "True", so IsAutoReceive reads True on a new instance. The other
        ''' CStr(False) defaults read False.
        ''' </summary>
        Private myAutoReceive As String = CStr(True)
        ''' <summary>
        ''' PollingInterval is not one of the ReceiveMode texts. Those texts only seed TimeOut.
        ''' </summary>
        Private myPollingInterval As String = "15"
        ''' <summary>
        ''' ReplayMdn and MdnResult store "On" or "Off" instead of "True" or "False". Their Is*
        ''' flags therefore compare text and do not use CBool.
        ''' </summary>
        Private Const ReplayMdn_On As String = "On"
        ''' <summary>
        ''' ReplayMdn_Off is the default and also the text the IsReplayMdn setter writes for False.
        ''' So a new instance and one set to False hold the same text.
        ''' </summary>
        Private Const ReplayMdn_Off As String = "Off"
        Private myReplayMdn As String = ReplayMdn_Off
        Private myTimeOut As String = ReceiveMode_30sec
        ''' <summary>
        ''' Apop, UserSslTsl and PasswordEnable start as CStr(False), which is "False". Their CBool
        ''' getters therefore read False on a new instance instead of throwing.
        ''' </summary>
        Private myApop As String = CStr(False)
        Private myUserSslTsl As String = CStr(False)
        ''' <summary>
        ''' This is created with the instance because Copy and Equals call its members directly. If
        ''' the property is set to Nothing, both of those methods throw.
        ''' </summary>
        Private myVerificationStrength As New CVerificationStrength()
        ''' <summary>
        ''' SslTslPortNo is stored apart from PortNo and both start empty. Nothing in this class
        ''' switches between them based on UserSslTsl.
        ''' </summary>
        Private mySslTslPortNo As String = ""
        Private myPasswordEnable As String = CStr(False)
        ''' <summary>
        ''' These hold the same texts as the ReplayMdn constants but are kept separate. IsMdnResult
        ''' uses only these.
        ''' </summary>
        Private Const MdnResult_On As String = "On"
        Private Const MdnResult_Off As String = "Off"
        ''' <summary>
        ''' MdnResult starts On, while ReplayMdn starts Off.
        ''' </summary>
        Private myMdnResult As String = MdnResult_On
        ''' <summary>
        ''' This is created with the instance for the same reason as VerificationStrength: Copy
        ''' calls AutoReceiveCheck.Copy() and Equals calls its Equals.
        ''' </summary>
        Private myAutoReceiveCheck As New CAutoReceiveCheck

        ' <summary>
        ' Definition of properties
        ' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                ' Every text setter stores the value as given, with no check. For example, Enable
                ' = "yes" is kept, and IsEnable then fails because CBool cannot convert it.
                Me.myEnable = Value
            End Set
        End Property
        Public Property ServerType() As String
            Get
                Return Me.myServerType
            End Get
            Set(ByVal Value As String)
                Me.myServerType = Value
            End Set
        End Property
        Public Property ServerAddress() As String
            Get
                Return Me.myServerAddress
            End Get
            Set(ByVal Value As String)
                Me.myServerAddress = Value
            End Set
        End Property
        Public Property PortNo() As String
            Get
                Return Me.myPortNo
            End Get
            Set(ByVal Value As String)
                Me.myPortNo = Value
            End Set
        End Property
        Public Property User() As String
            Get
                Return Me.myUser
            End Get
            Set(ByVal Value As String)
                Me.myUser = Value
            End Set
        End Property
        Public Property Password() As String
            Get
                Return Me.myPassword
            End Get
            Set(ByVal Value As String)
                Me.myPassword = Value
            End Set
        End Property
        Public Property AutoReceive() As String
            Get
                Return Me.myAutoReceive
            End Get
            Set(ByVal Value As String)
                Me.myAutoReceive = Value
            End Set
        End Property
        Public Property PollingInterval() As String
            Get
                Return Me.myPollingInterval
            End Get
            Set(ByVal Value As String)
                Me.myPollingInterval = Value
            End Set
        End Property

        Public Property ReplayMdn() As String
            Get
                Return Me.myReplayMdn
            End Get
            Set(ByVal Value As String)
                ' Any text is kept here. Only the exact text "On" reads as True through
                ' IsReplayMdn; "True", for example, reads as False.
                Me.myReplayMdn = Value
            End Set
        End Property
        ''' <summary>TimeOut</summary>
        Public Property TimeOut() As String
            Get
                Return Me.myTimeOut
            End Get
            Set(ByVal Value As String)
                ' A value outside the ReceiveMode list, such as "45", is stored and later copied
                ' and compared like any other text.
                Me.myTimeOut = Value
            End Set
        End Property
        Public Property Apop() As String
            Get
                Return Me.myApop
            End Get
            Set(ByVal Value As String)
                Me.myApop = Value
            End Set
        End Property

        Public Property UserSslTsl() As String
            Get
                Return Me.myUserSslTsl
            End Get
            Set(ByVal Value As String)
                Me.myUserSslTsl = Value
            End Set
        End Property
        Public Property VerificationStrength() As CVerificationStrength
            Get
                Return Me.myVerificationStrength
            End Get
            Set(ByVal Value As CVerificationStrength)
                ' This stores the reference it is given, so the caller's object and this instance
                ' share it. Only Copy makes a separate nested object.
                Me.myVerificationStrength = Value
            End Set
        End Property
        Public Property SslTslPortNo() As String
            Get
                Return Me.mySslTslPortNo
            End Get
            Set(ByVal Value As String)
                Me.mySslTslPortNo = Value
            End Set
        End Property
        Public Property PasswordEnable() As String
            Get
                Return Me.myPasswordEnable
            End Get
            Set(ByVal Value As String)
                Me.myPasswordEnable = Value
            End Set
        End Property
        Public Property MdnResult() As String
            Get
                Return Me.myMdnResult
            End Get
            Set(ByVal Value As String)
                Me.myMdnResult = Value
            End Set
        End Property
        Public Property AutoReceiveCheck() As CAutoReceiveCheck
            Get
                Return Me.myAutoReceiveCheck
            End Get
            Set(ByVal Value As CAutoReceiveCheck)
                ' As with VerificationStrength, assigning here shares the given object. Later
                ' changes through either reference show up in both.
                Me.myAutoReceiveCheck = Value
            End Set
        End Property

        ' <summary>
        ' Definition of method
        ' </summary>
        Public Function Copy() As CMailReceive
            ' The sixteen plain texts are assigned directly. VerificationStrength and
            ' AutoReceiveCheck go through their own Copy methods.
            Dim r As New CMailReceive

            ' The copy is filled through the public setters. Those only store the value, so the
            ' result matches field-by-field assignment, and the new instance's default nested
            ' objects are replaced.
            With r
                .Enable = Me.Enable
                .ServerType = Me.ServerType
                .ServerAddress = Me.ServerAddress
                .PortNo = Me.PortNo
                .User = Me.User
                .Password = Me.Password
                .AutoReceive = Me.AutoReceive
                .PollingInterval = Me.PollingInterval
                .ReplayMdn = Me.ReplayMdn
                .TimeOut = Me.TimeOut
                .Apop = Me.Apop
                .UserSslTsl = Me.UserSslTsl
                ' The nested object is copied rather than assigned. A plain assignment would leave
                ' both instances pointing at one object, so editing the copy's settings would
                ' change this one too.
                .VerificationStrength = Me.VerificationStrength.Copy()
                .SslTslPortNo = Me.SslTslPortNo
                .PasswordEnable = Me.PasswordEnable
                .MdnResult = Me.MdnResult
                ' AutoReceiveCheck gets the same treatment, so the copy owns its own nested
                ' object.
                .AutoReceiveCheck = Me.AutoReceiveCheck.Copy()
            End With

            Return r
        End Function

        ''' <summary>
        ''' Overload only. objInfo and both nested objects must not be Nothing. All seventeen fields
        ''' are compared, Password included, ordinally and case-sensitively. The first mismatch
        ''' returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceive) As Boolean
            ' tmpObj is a second reference to objInfo, not a copy. If objInfo is Nothing, the
            ' first access to tmpObj.Enable throws NullReferenceException.
            Dim tmpObj As CMailReceive = objInfo

            ' This is String.Equals on the stored text, so "True" and "true" count as a mismatch
            ' even though CBool reads both as True.
            If Me.Enable.Equals(tmpObj.Enable) = False Then Return False
            If Me.ServerType.Equals(tmpObj.ServerType) = False Then Return False
            If Me.ServerAddress.Equals(tmpObj.ServerAddress) = False Then Return False
            If Me.PortNo.Equals(tmpObj.PortNo) = False Then Return False
            If Me.User.Equals(tmpObj.User) = False Then Return False
            If Me.Password.Equals(tmpObj.Password) = False Then Return False
            If Me.AutoReceive.Equals(tmpObj.AutoReceive) = False Then Return False
            If Me.PollingInterval.Equals(tmpObj.PollingInterval) = False Then Return False
            If Me.ReplayMdn.Equals(tmpObj.ReplayMdn) = False Then Return False
            If Me.TimeOut.Equals(tmpObj.TimeOut) = False Then Return False
            If Me.Apop.Equals(tmpObj.Apop) = False Then Return False
            If Me.UserSslTsl.Equals(tmpObj.UserSslTsl) = False Then Return False
            ' The nested objects are compared through their own Equals, not by reference. Two
            ' instances made with Copy therefore match only as far as those Equals methods compare
            ' contents.
            If Me.VerificationStrength.Equals(tmpObj.VerificationStrength) = False Then Return False
            If Me.SslTslPortNo.Equals(tmpObj.SslTslPortNo) = False Then Return False
            If Me.PasswordEnable.Equals(tmpObj.PasswordEnable) = False Then Return False
            If Me.MdnResult.Equals(tmpObj.MdnResult) = False Then Return False
            If Me.AutoReceiveCheck.Equals(tmpObj.AutoReceiveCheck) = False Then Return False

            ' All seventeen checks have passed. Object.Equals and GetHashCode are not overridden,
            ' so code that calls those, such as hash-based collections, still compares by
            ' reference.
            Return True
        End Function

        ''' <summary>
        ''' The CBool-based flags are left out of the XML so each value is written once, as its text
        ''' property. They throw InvalidCastException on empty or non-Boolean text. Setters write
        ''' "True" or "False".
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CBool(Me.Enable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr(Value) writes "True" or "False", the same texts the field defaults use. So
                ' setting IsEnable to False on a new instance leaves Equals matching an untouched
                ' instance.
                Me.Enable = CStr(Value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsUserSslTsl() As Boolean
            Get
                ' UserSslTsl starts "False", so this reads False on a new instance. Text set
                ' elsewhere must still be something CBool accepts.
                Return CBool(Me.UserSslTsl)
            End Get
            Set(ByVal Value As Boolean)
                Me.UserSslTsl = CStr(Value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsApop() As Boolean
            Get
                Return CBool(Me.Apop)
            End Get
            Set(ByVal Value As Boolean)
                Me.Apop = CStr(Value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAutoReceive() As Boolean
            Get
                Return CBool(Me.AutoReceive)
            End Get
            Set(ByVal Value As Boolean)
                Me.AutoReceive = CStr(Value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsPasswordEnable() As Boolean
            Get
                ' PasswordEnable is a separate flag from Password. Copy and Equals handle Password
                ' whatever this flag holds.
                Return CBool(Me.PasswordEnable)
            End Get
            Set(ByVal Value As Boolean)
                Me.PasswordEnable = CStr(Value)
            End Set
        End Property
        ''' <summary>
        ''' Any text other than "On" reads as False, including empty. Unlike the CBool flags above,
        ''' this never throws.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsReplayMdn() As Boolean
            Get
                ' The check is against "On" only. For example, a ReplayMdn set to "True" through
                ' the text property reads as False here.
                If (Me.ReplayMdn = ReplayMdn_On) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' The setter always leaves one of the two texts, so a later read matches what was
                ' set.
                If (Value = True) Then
                    Me.ReplayMdn = ReplayMdn_On
                Else
                    Me.ReplayMdn = ReplayMdn_Off
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same On and Off handling as IsReplayMdn, applied to MdnResult.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsMdnResult() As Boolean
            Get
                ' MdnResult defaults to "On", so on a new instance this returns True while
                ' IsReplayMdn returns False.
                If (Me.MdnResult = MdnResult_On) Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Like the IsReplayMdn setter, this writes only "On" or "Off", so any text set
                ' earlier through MdnResult is replaced.
                If (Value = True) Then
                    Me.MdnResult = MdnResult_On
                Else
                    Me.MdnResult = MdnResult_Off
                End If
            End Set
        End Property
    End Class

End Namespace
