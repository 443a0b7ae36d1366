' Holds one block of permanent security settings, mostly as string fields plus five nested setting
' objects, so that the whole block can be serialized. The XmlIgnore-marked Is* properties only
' translate between Booleans and those strings. The constructor gives every field a non-Nothing
' default, and Copy and Equals depend on that because they call methods on every field without
' null checks. Copy builds a fresh instance and overwrites each field. Equals walks the fields in
' declaration order and stops at the first difference. Four of the Is* getters write "Off" back
' into an empty field, so reading them can change what a later Equals sees.
Imports System

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
    Public Class CSecurity
        ''' <summary>
        ''' Expected to hold SecurityLevel_None or SecurityLevel_High. The setter accepts any text,
        ''' and IsSerurityLevelHigh treats every value other than exactly "None" as high.
        ''' </summary>
        Private mySecurityLevel As String
        Private myHddPassword As String
        ''' <summary>
        ''' Starts as HDDOVERWRITEERASE_MODE1. The Mode constants are the values the class offers,
        ''' but no member here checks that the stored text is one of them.
        ''' </summary>
        Private myHddOverwriteErase As String
        Private myHddTemporaryOverwrite As CHddTemporaryOverwrite
        Private myAdminSettingLevel As String
        ''' <summary>
        ''' Stored as the text form of a Boolean, "False" by default from CStr(False), so that
        ''' IsPasswordAgreement can run CBool on it. Empty or other non-Boolean text makes that
        ''' CBool throw InvalidCastException.
        ''' </summary>
        Private myPasswordAgreement As String
        ''' <summary>
        ''' Uses the same Boolean-text convention as myPasswordAgreement and is read and written
        ''' through IsHddEncipher.
        ''' </summary>
        Private myHddEncipher As String
        Private myPrivateInfoDisplay As String
        Private myCommunicationHistoryDisplay As String
        Private myInspectLog As CInspectLog
        Private myHoldBoxJob As CHoldBoxJob
        ''' <summary>
        ''' Holds SslCertificate_ON or SslCertificate_OFF. IsSslCertificate returns True only for
        ''' "On".
        ''' </summary>
        Private mySslCertificate As String
        Private myDeleteTouchAndPrint As CDeleteTouchAndPrint
        Private myDeleteAuthAndPrint As String
        Private myDeleteBoxDocument As CDeleteBoxDocument
        ''' <summary>
        ''' This field and the next three start empty and are read as "On"/"Off" flags by their Is*
        ''' properties, which store "Off" when they find the field empty or Nothing.
        ''' </summary>
        Private myBoxCreatePermission As String
        Private mySecurePrintLimited As String
        Private myCopyGuardEnable As String
        Private myPasswordCopyEnable As String

        ''' <summary>
        ''' SecurityLevel_None is the only level constant the class tests against.
        ''' IsSerurityLevelHigh never compares with SecurityLevel_High.
        ''' </summary>
        Public Const SecurityLevel_None As String = "None"
        Public Const SecurityLevel_High As String = "High"
        Public Const AdminSettingLevel_None As String = "None"
        Public Const AdminSettingLevel_Level1 As String = "Level1"
        Public Const AdminSettingLevel_Level12 As String = "Level12"
        ''' <summary>
        ''' These have the same text as COMMON_ON and COMMON_OFF, so the SSL flag and the four other
        ''' On/Off flags share one encoding.
        ''' </summary>
        Public Const SslCertificate_ON As String = "On"
        Public Const SslCertificate_OFF As String = "Off"
        Public Const HDDOVERWRITEERASE_MODE1 As String = "Mode1"
        Public Const HDDOVERWRITEERASE_MODE2 As String = "Mode2"
        Public Const HDDOVERWRITEERASE_MODE3 As String = "Mode3"
        Public Const HDDOVERWRITEERASE_MODE4 As String = "Mode4"
        Public Const HDDOVERWRITEERASE_MODE5 As String = "Mode5"
        Public Const HDDOVERWRITEERASE_MODE6 As String = "Mode6"
        Public Const HDDOVERWRITEERASE_MODE7 As String = "Mode7"
        Public Const HDDOVERWRITEERASE_MODE8 As String = "Mode8"
        ''' <summary>
        ''' These are the intended values for DeleteAuthAndPrint. The constructor leaves that field
        ''' empty rather than setting it to either one, and no member here interprets it.
        ''' </summary>
        Public Const DELETEAUTHANDPRINT_CONFIRMUSER As String = "ConfirmUser"
        Public Const DELETEAUTHANDPRINT_ALWAYSDELETE As String = "AlwaysDelete"
        ''' <summary>
        ''' Shared encoding for IsBoxCreatePermission, IsSecurePrintLimited, IsCopyGuardEnable and
        ''' IsPasswordCopyEnable. Comparison with these is exact, so "on" is not treated as "On".
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' The properties from here on are plain pass-throughs with no validation. Their setters
        ''' accept Nothing, and a Nothing string on this instance later makes Equals throw
        ''' NullReferenceException.
        ''' </summary>
        Public Property SecurityLevel() As String
            Get
                Return mySecurityLevel
            End Get
            Set(ByVal value As String)
                mySecurityLevel = value
            End Set
        End Property
        Public Property HddPassword() As String
            Get
                Return myHddPassword
            End Get
            Set(ByVal value As String)
                myHddPassword = value
            End Set
        End Property
        Public Property HddOverwriteErase() As String
            Get
                Return myHddOverwriteErase
            End Get
            Set(ByVal value As String)
                myHddOverwriteErase = value
            End Set
        End Property
        ''' <summary>
        ''' Copy and Equals call this nested object's own Copy and Equals, so assigning Nothing here
        ''' makes both of them throw NullReferenceException.
        ''' </summary>
        Public Property HddTemporaryOverwrite() As CHddTemporaryOverwrite
            Get
                Return myHddTemporaryOverwrite
            End Get
            Set(ByVal value As CHddTemporaryOverwrite)
                myHddTemporaryOverwrite = value
            End Set
        End Property
        Public Property AdminSettingLevel() As String
            Get
                Return myAdminSettingLevel
            End Get
            Set(ByVal value As String)
                myAdminSettingLevel = value
            End Set
        End Property
        Public Property PasswordAgreement() As String
            Get
                Return myPasswordAgreement
            End Get
            Set(ByVal value As String)
                myPasswordAgreement = value
            End Set
        End Property
        Public Property HddEncipher() As String
            Get
                Return myHddEncipher
            End Get
            Set(ByVal value As String)
                myHddEncipher = value
            End Set
        End Property
        Public Property PrivateInfoDisplay() As String
            Get
                Return myPrivateInfoDisplay
            End Get
            Set(ByVal value As String)
                myPrivateInfoDisplay = value
            End Set
        End Property
        Public Property CommunicationHistoryDisplay() As String
            Get
                Return myCommunicationHistoryDisplay
            End Get
            Set(ByVal value As String)
                myCommunicationHistoryDisplay = value
            End Set
        End Property
        Public Property InspectLog() As CInspectLog
            Get
                Return myInspectLog
            End Get
            Set(ByVal value As CInspectLog)
                myInspectLog = value
            End Set
        End Property
        Public Property HoldBoxJob() As CHoldBoxJob
            Get
                Return myHoldBoxJob
            End Get
            Set(ByVal value As CHoldBoxJob)
                myHoldBoxJob = value
            End Set
        End Property
        Public Property SslCertificate() As String
            Get
                Return mySslCertificate
            End Get
            Set(ByVal value As String)
                mySslCertificate = value
            End Set
        End Property
        Public Property DeleteTouchAndPrint() As CDeleteTouchAndPrint
            Get
                Return myDeleteTouchAndPrint
            End Get
            Set(ByVal value As CDeleteTouchAndPrint)
                myDeleteTouchAndPrint = value
            End Set
        End Property
        Public Property DeleteAuthAndPrint() As String
            Get
                Return myDeleteAuthAndPrint
            End Get
            Set(ByVal value As String)
                myDeleteAuthAndPrint = value
            End Set
        End Property
        Public Property DeleteBoxDocument() As CDeleteBoxDocument
            Get
                Return myDeleteBoxDocument
            End Get
            Set(ByVal value As CDeleteBoxDocument)
                myDeleteBoxDocument = value
            End Set
        End Property
        Public Property BoxCreatePermission() As String
            Get
                Return myBoxCreatePermission
            End Get
            Set(ByVal value As String)
                myBoxCreatePermission = value
            End Set
        End Property
        Public Property SecurePrintLimited() As String
            Get
                Return mySecurePrintLimited
            End Get
            Set(ByVal value As String)
                mySecurePrintLimited = value
            End Set
        End Property
        Public Property CopyGuardEnable() As String
            Get
                Return myCopyGuardEnable
            End Get
            Set(ByVal value As String)
                myCopyGuardEnable = value
            End Set
        End Property
        Public Property PasswordCopyEnable() As String
            Get
                Return myPasswordCopyEnable
            End Get
            Set(ByVal value As String)
                myPasswordCopyEnable = value
            End Set
        End Property

        ''' <summary>
        ''' Every field gets a non-Nothing value so that Copy and Equals can dereference all of
        ''' them. A fresh instance has SecurityLevel "None", overwrite mode "Mode1", SSL "Off", the
        ''' two Boolean-text fields "False", and the remaining strings empty.
        ''' </summary>
        Public Sub New()
            mySecurityLevel = SecurityLevel_None
            myHddPassword = ""
            myHddOverwriteErase = HDDOVERWRITEERASE_MODE1
            myHddTemporaryOverwrite = New CHddTemporaryOverwrite
            myAdminSettingLevel = AdminSettingLevel_None
            ' CStr(False) yields "False", which is the text CBool parses back in
            ' IsPasswordAgreement and IsHddEncipher.
            myPasswordAgreement = CStr(False)
            myHddEncipher = CStr(False)
            myPrivateInfoDisplay = ""
            myCommunicationHistoryDisplay = ""
            myInspectLog = New CInspectLog
            myHoldBoxJob = New CHoldBoxJob
            ' Assigns through the property setter rather than the field. The setter only stores
            ' the value, so the result is the same as a direct field assignment.
            SslCertificate = SslCertificate_OFF
            myDeleteTouchAndPrint = New CDeleteTouchAndPrint
            myDeleteAuthAndPrint = ""
            myDeleteBoxDocument = New CDeleteBoxDocument
            myBoxCreatePermission = ""
            mySecurePrintLimited = ""
            myCopyGuardEnable = ""
            myPasswordCopyEnable = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so sharing them between copies is harmless.
        ''' HddTemporaryOverwrite, InspectLog, HoldBoxJob, DeleteTouchAndPrint and DeleteBoxDocument go
        ''' through their own Copy, so editing those on the result leaves this instance unchanged.
        ''' </summary>
        Public Function Copy() As CSecurity
            ' The constructor first builds fresh nested objects, and the assignments below then
            ' replace them with copies of this instance's objects.
            Dim tmpCSecurity As New CSecurity
            With tmpCSecurity
                .SecurityLevel = Me.SecurityLevel
                .HddPassword = Me.HddPassword
                .HddOverwriteErase = Me.HddOverwriteErase
                ' Each .Copy call needs the nested object on Me to be non-Nothing; otherwise it
                ' throws NullReferenceException partway through building the copy.
                .HddTemporaryOverwrite = Me.HddTemporaryOverwrite.Copy
                .AdminSettingLevel = Me.AdminSettingLevel
                .PasswordAgreement = Me.PasswordAgreement
                .HddEncipher = Me.HddEncipher
                .PrivateInfoDisplay = Me.PrivateInfoDisplay
                .CommunicationHistoryDisplay = Me.CommunicationHistoryDisplay
                .InspectLog = Me.InspectLog.Copy
                .HoldBoxJob = Me.HoldBoxJob.Copy
                .SslCertificate = Me.SslCertificate
                .DeleteTouchAndPrint = Me.DeleteTouchAndPrint.Copy
                .DeleteAuthAndPrint = Me.DeleteAuthAndPrint
                .DeleteBoxDocument = Me.DeleteBoxDocument.Copy
                .BoxCreatePermission = Me.BoxCreatePermission
                .SecurePrintLimited = Me.SecurePrintLimited
                .CopyGuardEnable = Me.CopyGuardEnable
                .PasswordCopyEnable = Me.PasswordCopyEnable
            End With

            Return tmpCSecurity
        End Function

        ''' <summary>
        ''' String fields are compared with String.Equals, which is ordinal and case-sensitive, so
        ''' "on" and "On" differ. Nested objects defer to their own Equals. A Nothing objInfo, or a
        ''' Nothing field on this instance, throws NullReferenceException instead of returning
        ''' False. Example: if Me.BoxCreatePermission became "Off" because IsBoxCreatePermission was
        ''' read, while objInfo's field is still "", the method returns False at that check.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSecurity) As Boolean
            With objInfo
                If SecurityLevel.Equals(.SecurityLevel) = False Then
                    Return False
                End If
                If HddPassword.Equals(.HddPassword) = False Then
                    Return False
                End If
                If HddOverwriteErase.Equals(.HddOverwriteErase) = False Then
                    Return False
                End If
                If HddTemporaryOverwrite.Equals(.HddTemporaryOverwrite) = False Then
                    Return False
                End If
                If AdminSettingLevel.Equals(.AdminSettingLevel) = False Then
                    Return False
                End If
                If PasswordAgreement.Equals(.PasswordAgreement) = False Then
                    Return False
                End If
                If HddEncipher.Equals(.HddEncipher) = False Then
                    Return False
                End If
                If PrivateInfoDisplay.Equals(.PrivateInfoDisplay) = False Then
                    Return False
                End If
                If CommunicationHistoryDisplay.Equals(.CommunicationHistoryDisplay) = False Then
                    Return False
                End If
                If InspectLog.Equals(.InspectLog) = False Then
                    Return False
                End If
                If HoldBoxJob.Equals(.HoldBoxJob) = False Then
                    Return False
                End If
                If SslCertificate.Equals(.SslCertificate) = False Then
                    Return False
                End If
                If DeleteTouchAndPrint.Equals(.DeleteTouchAndPrint) = False Then
                    Return False
                End If
                If DeleteAuthAndPrint.Equals(.DeleteAuthAndPrint) = False Then
                    Return False
                End If
                If DeleteBoxDocument.Equals(.DeleteBoxDocument) = False Then
                    Return False
                End If
                If BoxCreatePermission.Equals(.BoxCreatePermission) = False Then
                    Return False
                End If
                If SecurePrintLimited.Equals(.SecurePrintLimited) = False Then
                    Return False
                End If
                If CopyGuardEnable.Equals(.CopyGuardEnable) = False Then
                    Return False
                End If
                If PasswordCopyEnable.Equals(.PasswordCopyEnable) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
        ''' <summary>
        ''' Only "None" is tested, so Nothing, an empty string or unlisted text all count as high.
        ''' Example: with SecurityLevel set to "Low", SecurityLevel_None.Equals("Low") is False, so
        ''' the method returns True.
        ''' </summary>
        Public Function IsSerurityLevelHigh() As Boolean
            If SecurityLevel_None.Equals(mySecurityLevel) = True Then
                Return False
            End If
            Return True
        End Function
        Public Function IsPasswordAgreement() As Boolean
            ' Returns CBool of the stored text, so the field must hold text CBool accepts, such as
            ' "True" or "False". An empty string throws InvalidCastException rather than returning
            ' False.
            Return CBool(myPasswordAgreement)
        End Function
        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of XML serialization, so only the HddEncipher
        ''' string is persisted. The setter stores CStr(value), so True becomes "True", which the
        ''' getter's CBool turns back into True.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsHddEncipher() As Boolean
            Get
                Return CBool(myHddEncipher)
            End Get
            Set(ByVal value As Boolean)
                myHddEncipher = CStr(value)
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsSslCertificate() As Boolean
            Get
                ' Returns True only when the field equals "On". "Off", an empty string, Nothing or
                ' any other text all give False. Reading leaves the field unchanged.
                If mySslCertificate = SslCertificate_ON Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter always writes one of the two constants, so after any assignment the
                ' field holds exactly "On" or "Off".
                If value = True Then
                    mySslCertificate = SslCertificate_ON
                Else
                    mySslCertificate = SslCertificate_OFF
                End If
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsBoxCreatePermission() As Boolean
            Get
                ' Reading this property mutates state: Nothing or "" is replaced by "Off" before
                ' the test. A default instance that has been read once therefore no longer Equals
                ' an unread default instance. A non-empty value other than "On" is left as it is
                ' and reads as False.
                If myBoxCreatePermission Is Nothing OrElse myBoxCreatePermission.Length = 0 Then
                    myBoxCreatePermission = COMMON_OFF
                End If
                If myBoxCreatePermission.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter stores exactly "On" or "Off", which the getter compares with the
                ' ordinal String.Equals.
                If value = True Then
                    myBoxCreatePermission = COMMON_ON
                Else
                    myBoxCreatePermission = COMMON_OFF
                End If
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsSecurePrintLimited() As Boolean
            Get
                ' Same normalization as IsBoxCreatePermission: an empty SecurePrintLimited is
                ' rewritten to "Off" on read. Example: a fresh instance has "" here, the first get
                ' stores "Off" and returns False, and SecurePrintLimited then returns "Off".
                If mySecurePrintLimited Is Nothing OrElse mySecurePrintLimited.Length = 0 Then
                    mySecurePrintLimited = COMMON_OFF
                End If
                If mySecurePrintLimited.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' Writes "On" for True and "Off" for False, so a later get never takes the
                ' empty-value branch.
                If value = True Then
                    mySecurePrintLimited = COMMON_ON
                Else
                    mySecurePrintLimited = COMMON_OFF
                End If
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsCopyGuardEnable() As Boolean
            Get
                ' Same read-time rewrite of Nothing or empty to "Off", here for CopyGuardEnable.
                ' Only the exact text "On" gives True.
                If myCopyGuardEnable Is Nothing OrElse myCopyGuardEnable.Length = 0 Then
                    myCopyGuardEnable = COMMON_OFF
                End If
                If myCopyGuardEnable.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The setter normalizes CopyGuardEnable to one of the two COMMON constants.
                If value = True Then
                    myCopyGuardEnable = COMMON_ON
                Else
                    myCopyGuardEnable = COMMON_OFF
                End If
            End Set
        End Property
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsPasswordCopyEnable() As Boolean
            Get
                ' Same pattern again for PasswordCopyEnable: an empty field becomes "Off" on first
                ' read, and only "On" returns True.
                If myPasswordCopyEnable Is Nothing OrElse myPasswordCopyEnable.Length = 0 Then
                    myPasswordCopyEnable = COMMON_OFF
                End If
                If myPasswordCopyEnable.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                ' After any set, PasswordCopyEnable holds "On" or "Off", matching what the getter
                ' compares against.
                If value = True Then
                    myPasswordCopyEnable = COMMON_ON
                Else
                    myPasswordCopyEnable = COMMON_OFF
                End If
            End Set
        End Property
    End Class
End Namespace
