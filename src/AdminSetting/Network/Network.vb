' Defines XML-serializable data objects for a device's network administration settings: S/MIME
' address certificates, S/MIME options, SNMP, SSDP, SSL certificate request fields and general
' TCP/IP settings. Each class keeps its values as strings in private fields with initializers and
' exposes them through public read/write properties, which is what XmlSerializer reads and writes.
' Some classes also hold nested setting objects. Every class offers a Copy that builds a new
' instance field by field, calling Copy on each nested object instead of passing its reference on,
' and an Equals overload that compares the same fields in the same order and stops at the first
' difference. Several classes add Boolean properties marked XmlIgnore that translate to and from
' the stored strings, so callers can test flags without touching the serialized text.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network

    ''' *******************************************************************************
    ''' <summary>
    ''' SMIME情報を定義するクラス
    ''' </summary>
    ''' *******************************************************************************
    <XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> _
    Public Class CSMime
        ''' <summary>
        ''' Holds the S/MIME certificate record for one address as four strings, each starting as an
        ''' empty string. Equals calls String.Equals on this instance's values, so it relies on none
        ''' of them being set to Nothing afterwards; a Nothing here raises NullReferenceException
        ''' there.
        ''' </summary>
        Private myAddressType As String = ""
        ''' <summary>
        ''' アドレスタイプ
        ''' </summary>
        Public Property AddressType() As String
            Get
                Return Me.myAddressType
            End Get
            Set(ByVal value As String)
                Me.myAddressType = value
            End Set
        End Property

        ''' <summary>
        ''' Address number is kept as text like the other fields and is not parsed or range-checked
        ''' anywhere in this class.
        ''' </summary>
        Private myAddressNo As String = ""
        ''' <summary>
        ''' アドレス番号
        ''' </summary>
        Public Property AddressNo() As String
            Get
                Return Me.myAddressNo
            End Get
            Set(ByVal value As String)
                Me.myAddressNo = value
            End Set
        End Property

        ''' <summary>
        ''' Certificate size is stored as text independently of CertData; nothing here keeps the two
        ''' consistent, so a caller that changes one must update the other.
        ''' </summary>
        Private myCertSize As String = ""
        ''' <summary>
        ''' 証明書サイズ
        ''' </summary>
        Public Property CertSize() As String
            Get
                Return Me.myCertSize
            End Get
            Set(ByVal value As String)
                Me.myCertSize = value
            End Set
        End Property

        Private myCertData As String = ""
        ''' <summary>
        ''' 証明書データ
        ''' </summary>
        Public Property CertData() As String
            Get
                Return Me.myCertData
            End Get
            Set(ByVal value As String)
                Me.myCertData = value
            End Set
        End Property

        ''' *******************************************************************************
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' *******************************************************************************
        Public Function Copy() As CSMime
            ' Strings are immutable, so assigning the same references gives a copy that cannot be
            ' changed through the source; CSMime has no nested objects, so no deeper copy is
            ' needed.
            Dim objInfo As New CSMime
            With objInfo
                .AddressType = Me.AddressType
                .AddressNo = Me.AddressNo
                .CertSize = Me.CertSize
                .CertData = Me.CertData
            End With
            Return objInfo
        End Function

        ''' *******************************************************************************
        ''' <summary>
        ''' 渡された変数が保持する値と自身の保持の値を比較する
        ''' </summary>
        ''' <returns>True：等しい、False：異なる</returns>
        ''' *******************************************************************************
        Public Overloads Function Equals(ByVal objInfo As CSMime) As Boolean
            ' Uses String.Equals, which is ordinal and case-sensitive, so "abc" and "ABC" differ,
            ' and returns False at the first mismatch in the order AddressType, AddressNo,
            ' CertSize, CertData. Because this is declared Overloads, not Overrides, a call made
            ' through an Object-typed reference reaches Object.Equals and compares references
            ' instead. A Nothing argument raises NullReferenceException when its first property is
            ' read.
            With Me
                If .AddressType.Equals(objInfo.AddressType) = False Then Return False
                If .AddressNo.Equals(objInfo.AddressNo) = False Then Return False
                If .CertSize.Equals(objInfo.CertSize) = False Then Return False
                If .CertData.Equals(objInfo.CertData) = False Then Return False
            End With
            Return True
        End Function

    End Class

    ''' *******************************************************************************
    ''' <summary>
    ''' SMime情報を定義する
    ''' </summary>
    ''' *******************************************************************************
    <XmlType(TypeName:="Smime")> _
    Public Class CSmimeSetting

#Region "変数・定数・プロパティ宣言"

        ''' <summary>
        ''' Accepted Signature values; the property setter does not check against them, so any
        ''' string is stored and serialized exactly as given.
        ''' </summary>
        Public Const Signature_NotSign As String = "NotSign"
        Public Const Signature_Sign As String = "Sign"
        Public Const Signature_SelectWhenSending As String = "SelectWhenSending"

        ''' <summary>
        ''' Accepted Encryption values, written to XML with exactly this spelling, so any comparison
        ''' against them must match case and underscores, for example "AES_128" rather than
        ''' "Aes128".
        ''' </summary>
        Public Const Encryption_RC2_40 As String = "RC2_40"
        Public Const Encryption_RC2_64 As String = "RC2_64"
        Public Const Encryption_RC2_128 As String = "RC2_128"
        Public Const Encryption_DES As String = "DES"
        Public Const Encryption_3DES As String = "3DES"
        Public Const Encryption_AES_128 As String = "AES_128"
        Public Const Encryption_AES_192 As String = "AES_192"
        Public Const Encryption_AES_256 As String = "AES_256"

        ''' <summary>
        ''' Condition and the other On/Off fields below start as "Off"; the Is* properties at the
        ''' end of the class decide on and off by testing only for the exact string "Off".
        ''' </summary>
        Private myCondition As String = "Off"
        ''' <summary>
        ''' S/MIME署名条件
        ''' </summary>
        Public Property Condition() As String
            Get
                Return Me.myCondition
            End Get
            Set(ByVal value As String)
                Me.myCondition = value
            End Set
        End Property

        Private myEnable As String = "Off"
        ''' <summary>
        ''' S/MIME送信
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal value As String)
                Me.myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' Signature defaults to NotSign and Encryption to 3DES, so a freshly constructed instance,
        ''' or one deserialized from XML that lacks these elements, carries these values.
        ''' </summary>
        Private mySignature As String = Signature_NotSign
        ''' <summary>
        ''' 署名
        ''' </summary>
        Public Property Signature() As String
            Get
                Return Me.mySignature
            End Get
            Set(ByVal value As String)
                Me.mySignature = value
            End Set
        End Property

        Private myEncryption As String = Encryption_3DES
        ''' <summary>
        ''' 暗号
        ''' </summary>
        Public Property Encryption() As String
            Get
                Return Me.myEncryption
            End Get
            Set(ByVal value As String)
                Me.myEncryption = value
            End Set
        End Property

        Private myUntrustedMail As String = "Off"
        ''' <summary>
        ''' 信頼されていない認証局の証明書を使用
        ''' </summary> 
        Public Property UntrustedMail() As String
            Get
                Return Me.myUntrustedMail
            End Get
            Set(ByVal value As String)
                Me.myUntrustedMail = value
            End Set
        End Property

        ''' <summary>
        ''' Starts as "Off"; IsAutomaticObtain reports this field directly, with no inversion of its
        ''' meaning.
        ''' </summary>
        Private myAutomaticObtain As String = "Off"
        ''' <summary>
        ''' 証明書の非自動取得
        ''' </summary>
        Public Property AutomaticObtain() As String
            Get
                Return Me.myAutomaticObtain
            End Get
            Set(ByVal value As String)
                Me.myAutomaticObtain = value
            End Set
        End Property
        Private myPrintInfomation As String = "Off"
        ''' <summary>
        ''' 検証結果の印刷
        ''' </summary>
        Public Property PrintInfomation() As String
            Get
                Return Me.myPrintInfomation
            End Get
            Set(ByVal value As String)
                Me.myPrintInfomation = value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so that Copy and Equals, which both dereference it, work on a brand-new
        ''' instance without a Nothing check.
        ''' </summary>
        Private myVerificationStrength As New CVerificationStrength
        ''' <summary>
        ''' 検証条件
        ''' </summary>
        Public Property VerificationStrength() As CVerificationStrength
            Get
                Return Me.myVerificationStrength
            End Get
            Set(ByVal value As CVerificationStrength)
                Me.myVerificationStrength = value
            End Set
        End Property

#End Region

        ''' *******************************************************************************
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' *******************************************************************************
        Public Function Copy() As CSmimeSetting
            ' String fields are assigned by reference, which is enough because strings are
            ' immutable. VerificationStrength goes through its own Copy, because assigning
            ' Me.VerificationStrength directly would let edits made through the clone change this
            ' instance.
            Dim objInfo As New CSmimeSetting
            With objInfo
                .Condition = Me.Condition
                .Enable = Me.Enable
                .Signature = Me.Signature
                .Encryption = Me.Encryption
                .UntrustedMail = Me.UntrustedMail
                .AutomaticObtain = Me.AutomaticObtain
                .PrintInfomation = Me.PrintInfomation
                ' Raises NullReferenceException if VerificationStrength has been set to Nothing,
                ' since Copy is called on it unconditionally.
                .VerificationStrength = Me.VerificationStrength.Copy
            End With
            Return objInfo
        End Function

        ''' *******************************************************************************
        ''' <summary>
        ''' 渡された変数が保持する値と自身の保持の値を比較する
        ''' </summary>
        ''' <returns>True：等しい、False：異なる</returns>
        ''' *******************************************************************************
        Public Overloads Function Equals(ByVal objInfo As CSmimeSetting) As Boolean
            ' Compares the seven string fields first and the nested VerificationStrength last,
            ' delegating to its Equals. The Boolean Is* views are not compared separately because
            ' they read the same backing fields.
            With Me
                If .Condition.Equals(objInfo.Condition) = False Then Return False
                If .Enable.Equals(objInfo.Enable) = False Then Return False
                If .Signature.Equals(objInfo.Signature) = False Then Return False
                If .Encryption.Equals(objInfo.Encryption) = False Then Return False
                If .UntrustedMail.Equals(objInfo.UntrustedMail) = False Then Return False
                If .AutomaticObtain.Equals(objInfo.AutomaticObtain) = False Then Return False
                If .PrintInfomation.Equals(objInfo.PrintInfomation) = False Then Return False
                ' Calls VerificationStrength.Equals through the variable's declared type, so
                ' whichever Equals overload that type declares for a CVerificationStrength
                ' argument decides the result.
                If .VerificationStrength.Equals(objInfo.VerificationStrength) = False Then Return False
            End With
            Return True
        End Function


#Region "プロパティ互換用プロパティ"

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' S/MIMEを行うか取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsCondition() As Boolean
            Get
                ' Any value other than exactly "Off" counts as on: Condition = "On" or Condition =
                ' "" both give IsCondition = True. XmlIgnore keeps this Boolean view out of the
                ' XML, so the document carries only the Condition string, and both properties
                ' share one field.
                If Me.myCondition = "Off" Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                ' Writes only "On" or "Off", so setting through this property replaces whatever
                ' text was there; Condition then reads back as exactly one of those two strings.
                If value Then
                    Me.myCondition = "On"
                Else
                    Me.myCondition = "Off"
                End If
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' Mail送信するか取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' Same rule as IsCondition: True for any Enable text except exactly "Off",
                ' including an empty string.
                If Me.myEnable = "Off" Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                ' Setter normalizes Enable to "On" or "Off"; the Boolean view and the serialized
                ' string can never disagree after this call.
                If value Then
                    Me.myEnable = "On"
                Else
                    Me.myEnable = "Off"
                End If
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' 信頼されていない認証機関の証明書を使用するか取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsUntrustedMail() As Boolean
            Get
                ' True for any UntrustedMail value except exactly "Off"; the field defaults to
                ' "Off", so a new instance reports False.
                If Me.myUntrustedMail = "Off" Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Me.myUntrustedMail = "On"
                Else
                    Me.myUntrustedMail = "Off"
                End If
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' 証明書の自動取得を止めるか取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsAutomaticObtain() As Boolean
            Get
                ' Returns the stored flag as is: True whenever AutomaticObtain is anything but
                ' "Off", with no inversion applied here despite the summary's wording about
                ' stopping retrieval.
                If Me.myAutomaticObtain = "Off" Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                ' Setting True stores "On" in AutomaticObtain, which is the text that is then
                ' serialized.
                If value Then
                    Me.myAutomaticObtain = "On"
                Else
                    Me.myAutomaticObtain = "Off"
                End If
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' 検証結果の印刷を行うか取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsPrintInfomation() As Boolean
            Get
                ' True for any PrintInfomation value except exactly "Off"; the default "Off" gives
                ' False.
                If Me.myPrintInfomation = "Off" Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                ' Writes "On" or "Off" into PrintInfomation, the field XmlSerializer emits, since
                ' this Boolean view is ignored.
                If value Then
                    Me.myPrintInfomation = "On"
                Else
                    Me.myPrintInfomation = "Off"
                End If
            End Set
        End Property

#End Region

    End Class


    ''' *****************************************************************************
    ''' <summary>
    ''' Snmp設定
    ''' </summary>
    ''' *****************************************************************************
    <XmlType(TypeName:="Snmp")> _
    Public Class CSnmp

#Region "変数・定数・プロパティ宣言"

        ''' <summary>
        ''' Upper bounds for the community and user lists: 2 communities and 3 users. Nothing in
        ''' this class enforces them, so code that fills CommunityList or UserList must check counts
        ''' itself.
        ''' </summary>
        Public Const CommunityList_Max As Integer = 2
        Public Const UserList_Max As Integer = 3

        ''' <summary>
        ''' Read and write security levels use the same three strings, so the read and write
        ''' constants compare equal, for example ReadUserSecurityLevel_None equals
        ''' WriteUserSecurityLevel_None.
        ''' </summary>
        Public Const ReadUserSecurityLevel_None As String = "None"
        Public Const ReadUserSecurityLevel_AuthPassword As String = "AuthPassword"
        Public Const ReadUserSecurityLevel_AuthPrivPassword As String = "AuthPrivPassword"

        Public Const WriteUserSecurityLevel_None As String = "None"
        Public Const WriteUserSecurityLevel_AuthPassword As String = "AuthPassword"
        Public Const WriteUserSecurityLevel_AuthPrivPassword As String = "AuthPrivPassword"

        ''' <summary>
        ''' Accepted authentication and encryption spellings are "Md5", "Sha_1", "Des" and "Aes128".
        ''' The matching fields start empty, which equals none of these until a value is set.
        ''' </summary>
        Public Const Snmpv3AuthType_MD5 As String = "Md5"
        Public Const Snmpv3AuthType_SHA1 As String = "Sha_1"

        Public Const Snmpv3Encryption_DES As String = "Des"
        Public Const Snmpv3Encryption_AES128bit As String = "Aes128"

        ''' <summary>
        ''' These flags hold "True"/"False" text, not "On"/"Off", because the Is* properties below
        ''' convert them with CBool and CStr. Storing "On" here would make the matching Is* getter
        ''' raise InvalidCastException.
        ''' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' 有効/無効を取得する
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Default "False"; read by IsEnableSnmpV1V2 through CBool, so only text that CBool can
        ''' parse is usable here.
        ''' </summary>
        Private myEnableSnmpV1V2 As String = "False"
        ''' <summary>
        ''' V1/V2の使用の有効/無効を取得する
        ''' </summary>
        Public Property EnableSnmpV1V2() As String
            Get
                Return Me.myEnableSnmpV1V2
            End Get
            Set(ByVal Value As String)
                Me.myEnableSnmpV1V2 = Value
            End Set
        End Property

        Private myEnableSnmpV3 As String = "False"
        ''' <summary>
        ''' V3の使用の有効/無効を取得する
        ''' </summary>
        Public Property EnableSnmpV3() As String
            Get
                Return Me.myEnableSnmpV3
            End Get
            Set(ByVal Value As String)
                Me.myEnableSnmpV3 = Value
            End Set
        End Property

        Private myEnableSnmpV1 As String = "False"
        ''' <summary>
        ''' V1の使用の有効/無効を取得する
        ''' </summary>
        Public Property EnableSnmpV1() As String
            Get
                Return Me.myEnableSnmpV1
            End Get
            Set(ByVal Value As String)
                Me.myEnableSnmpV1 = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the other flags in this class, this one starts as "True", so a new instance
        ''' reports IsWriteCommunityPermission = True.
        ''' </summary>
        Private myWriteCommunityPermission As String = "True"
        ''' <summary>
        ''' セットコミュニティによるスキャン
        ''' </summary>
        Public Property WriteCommunityPermission() As String
            Get
                Return Me.myWriteCommunityPermission
            End Get
            Set(ByVal Value As String)
                Me.myWriteCommunityPermission = Value
            End Set
        End Property

        Private myEnableDiscoveryUser As String = "False"
        ''' <summary>
        ''' デバイス情報取得時の認証
        ''' </summary>
        Public Property EnableDiscoveryUser() As String
            Get
                Return Me.myEnableDiscoveryUser
            End Get
            Set(ByVal Value As String)
                Me.myEnableDiscoveryUser = Value
            End Set
        End Property

        ''' <summary>
        ''' Read and write levels both default to "None", the first of the three level constants.
        ''' </summary>
        Private myReadUserSecurityLevel As String = "None"
        ''' <summary>
        ''' 読み取りセキュリティレベル
        ''' </summary>
        Public Property ReadUserSecurityLevel() As String
            Get
                Return Me.myReadUserSecurityLevel
            End Get
            Set(ByVal Value As String)
                Me.myReadUserSecurityLevel = Value
            End Set
        End Property

        Private myWriteUserSecurityLevel As String = "None"
        ''' <summary>
        ''' 書き込みセキュリティレベル
        ''' </summary>
        Public Property WriteUserSecurityLevel() As String
            Get
                Return Me.myWriteUserSecurityLevel
            End Get
            Set(ByVal Value As String)
                Me.myWriteUserSecurityLevel = Value
            End Set
        End Property

        ''' <summary>
        ''' Starts empty rather than as one of the Snmpv3AuthType constants; Equals still compares
        ''' it, so "" and "Md5" count as different settings.
        ''' </summary>
        Private mySnmpv3AuthType As String = ""
        ''' <summary>
        ''' 認証方式
        ''' </summary>
        Public Property Snmpv3AuthType() As String
            Get
                Return Me.mySnmpv3AuthType
            End Get
            Set(ByVal Value As String)
                Me.mySnmpv3AuthType = Value
            End Set
        End Property

        Private mySnmpv3Encryption As String = ""
        ''' <summary>
        ''' 暗号化アルゴリズム
        ''' </summary>
        Public Property Snmpv3Encryption() As String
            Get
                Return Me.mySnmpv3Encryption
            End Get
            Set(ByVal Value As String)
                Me.mySnmpv3Encryption = Value
            End Set
        End Property

        ''' <summary>
        ''' Port number kept as text, empty by default and not validated or converted here.
        ''' </summary>
        Private myUdpPortNo As String = ""
        ''' <summary>
        ''' UDPのポート番号
        ''' </summary>
        Public Property UdpPortNo() As String
            Get
                Return Me.myUdpPortNo
            End Get
            Set(ByVal Value As String)
                Me.myUdpPortNo = Value
            End Set
        End Property

        ''' <summary>
        ''' Context name is an ordinary string compared ordinally in Equals; it starts empty.
        ''' </summary>
        Private myContextName As String = ""
        ''' <summary>
        ''' Contextを取得する
        ''' </summary>
        Public Property ContextName() As String
            Get
                Return Me.myContextName
            End Get
            Set(ByVal Value As String)
                Me.myContextName = Value
            End Set
        End Property

        ''' <summary>
        ''' The nested community list, user list and trap settings are created eagerly so Copy and
        ''' Equals can dereference them on any new instance.
        ''' </summary>
        Private myCommunityList As New CCommunityList
        ''' <summary>
        ''' セットコミュニティリスト
        ''' </summary>
        Public Property CommunityList() As CCommunityList
            Get
                Return Me.myCommunityList
            End Get
            Set(ByVal Value As CCommunityList)
                Me.myCommunityList = Value
            End Set
        End Property

        Private myUserList As New CUserList
        ''' <summary>
        ''' v3ユーザーリスト
        ''' </summary>
        Public Property UserList() As CUserList
            Get
                Return Me.myUserList
            End Get
            Set(ByVal Value As CUserList)
                Me.myUserList = Value
            End Set
        End Property

        Private mySnmpTrap As New CSnmpTrap
        ''' <summary>
        ''' SnmpTrap
        ''' </summary>
        Public Property SnmpTrap() As CSnmpTrap
            Get
                Return Me.mySnmpTrap
            End Get
            Set(ByVal Value As CSnmpTrap)
                Me.mySnmpTrap = Value
            End Set
        End Property

#End Region


        ''' *******************************************************************************
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' *******************************************************************************
        Public Function Copy() As CSnmp
            ' Assigns the twelve string fields by reference and copies the three nested objects,
            ' CommunityList, UserList and SnmpTrap, through their own Copy methods.
            Dim objInfo As New CSnmp
            With objInfo
                .Enable = Me.Enable
                .EnableSnmpV1V2 = Me.EnableSnmpV1V2
                .EnableSnmpV3 = Me.EnableSnmpV3
                .EnableSnmpV1 = Me.EnableSnmpV1
                .WriteCommunityPermission = Me.WriteCommunityPermission
                .EnableDiscoveryUser = Me.EnableDiscoveryUser
                .ReadUserSecurityLevel = Me.ReadUserSecurityLevel
                .WriteUserSecurityLevel = Me.WriteUserSecurityLevel
                .Snmpv3AuthType = Me.Snmpv3AuthType
                .Snmpv3Encryption = Me.Snmpv3Encryption
                .UdpPortNo = Me.UdpPortNo
                .ContextName = Me.ContextName
                ' Each nested Copy call raises NullReferenceException if that property was set to
                ' Nothing, because none is checked first.
                .CommunityList = Me.CommunityList.Copy
                .UserList = Me.UserList.Copy
                .SnmpTrap = Me.SnmpTrap.Copy
            End With
            Return objInfo
        End Function

        ''' ********************************************************************************
        ''' <summary>
        ''' 値が等しいか判定する
        ''' </summary>
        ''' <param name="objInfo">判定する情報</param>
        ''' <returns>判定結果</returns>
        ''' ********************************************************************************
        Public Overloads Function Equals(ByVal objInfo As CSnmp) As Boolean
            ' Same ordinal, first-mismatch rule as the other classes, over twelve strings and then
            ' three nested objects.
            With Me
                If .Enable.Equals(objInfo.Enable) = False Then Return False
                If .EnableSnmpV1V2.Equals(objInfo.EnableSnmpV1V2) = False Then Return False
                If .EnableSnmpV3.Equals(objInfo.EnableSnmpV3) = False Then Return False
                If .EnableSnmpV1.Equals(objInfo.EnableSnmpV1) = False Then Return False
                If .WriteCommunityPermission.Equals(objInfo.WriteCommunityPermission) = False Then Return False
                If .EnableDiscoveryUser.Equals(objInfo.EnableDiscoveryUser) = False Then Return False
                If .ReadUserSecurityLevel.Equals(objInfo.ReadUserSecurityLevel) = False Then Return False
                If .WriteUserSecurityLevel.Equals(objInfo.WriteUserSecurityLevel) = False Then Return False
                If .Snmpv3AuthType.Equals(objInfo.Snmpv3AuthType) = False Then Return False
                If .Snmpv3Encryption.Equals(objInfo.Snmpv3Encryption) = False Then Return False
                If .UdpPortNo.Equals(objInfo.UdpPortNo) = False Then Return False
                If .ContextName.Equals(objInfo.ContextName) = False Then Return False
                ' List comparison is delegated to CCommunityList.Equals and CUserList.Equals, so
                ' whether entry order or count matters is decided by those types.
                If .CommunityList.Equals(objInfo.CommunityList) = False Then Return False
                If .UserList.Equals(objInfo.UserList) = False Then Return False
                If .SnmpTrap.Equals(objInfo.SnmpTrap) = False Then Return False
            End With
            Return True
        End Function

#Region "プロパティ互換用プロパティ"

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' 有効/無効を取得する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnable() As Boolean
            Get
                ' CBool parses the stored text: "True" gives True and "False" gives False, while
                ' an empty string or text such as "On" raises InvalidCastException. Because the
                ' field defaults to "False", a new instance returns False.
                Return CBool(Me.myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr of a Boolean yields "True" or "False", which CBool reads back, so a value
                ' set through this property round-trips through Enable and the XML.
                Me.myEnable = CStr(Value)
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' V1/V2の使用の有効/無効を取得する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnableSnmpV1V2() As Boolean
            Get
                ' Converts EnableSnmpV1V2 with CBool, so the same parsing and exception rules as
                ' IsEnable apply.
                Return CBool(Me.myEnableSnmpV1V2)
            End Get
            Set(ByVal Value As Boolean)
                Me.myEnableSnmpV1V2 = CStr(Value)
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' V3の使用の有効/無効を取得する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnableSnmpV3() As Boolean
            Get
                ' Reads EnableSnmpV3 through CBool; the default "False" gives False.
                Return CBool(Me.myEnableSnmpV3)
            End Get
            Set(ByVal Value As Boolean)
                Me.myEnableSnmpV3 = CStr(Value)
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' V1の使用の有効/無効を取得する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnableSnmpV1() As Boolean
            Get
                ' Reads EnableSnmpV1 through CBool; text that CBool cannot parse raises
                ' InvalidCastException here rather than returning False.
                Return CBool(Me.myEnableSnmpV1)
            End Get
            Set(ByVal Value As Boolean)
                Me.myEnableSnmpV1 = CStr(Value)
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' セットコミュニティによるスキャン
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsWriteCommunityPermission() As Boolean
            Get
                ' Default "True" makes this return True on a new instance.
                Return CBool(Me.myWriteCommunityPermission)
            End Get
            Set(ByVal Value As Boolean)
                Me.myWriteCommunityPermission = CStr(Value)
            End Set
        End Property

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' デバイス情報取得時の認証
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsEnableDiscoveryUser() As Boolean
            Get
                ' Reads EnableDiscoveryUser through CBool; default "False".
                Return CBool(Me.myEnableDiscoveryUser)
            End Get
            Set(ByVal Value As Boolean)
                ' Stores "True" or "False" via CStr, keeping the field parseable by the getter
                ' above.
                Me.myEnableDiscoveryUser = CStr(Value)
            End Set
        End Property

#End Region

    End Class

    ''' <summary>
    ''' SSDP設定
    ''' </summary>
    <XmlType(TypeName:="SsdpSetting")> _
    Public Class CSsdpSetting

#Region "変数・定数・プロパティ宣言"

        ''' <summary>
        ''' Starts empty, which IsEnableSsdp treats as off; EnableSsdp is serialized as an empty
        ''' element until a value is assigned.
        ''' </summary>
        Private myEnableSsdp As String = ""
        ''' <summary>
        ''' TTL kept as text with default "1"; it is not range-checked or converted here.
        ''' </summary>
        Private myMulticastTtlValue As String = "1"

        ''' <summary>
        ''' Private On/Off spellings used only by IsEnableSsdp, for both reading and writing.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' SSDPの使用有無を取得する
        ''' </summary>
        Public Property EnableSsdp() As String
            Get
                Return Me.myEnableSsdp
            End Get
            Set(value As String)
                Me.myEnableSsdp = value
            End Set
        End Property

        ''' <summary>
        ''' マルチキャストTTL値を取得する
        ''' </summary>
        Public Property MulticastTtlValue() As String
            Get
                Return Me.myMulticastTtlValue
            End Get
            Set(value As String)
                Me.myMulticastTtlValue = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' オブジェクトの初期化
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' コピー作成
        ''' </summary>
        Public Function Copy() As CSsdpSetting
            ' Both members are strings, so plain assignment gives a copy that cannot be changed
            ' through the source.
            Dim objInfo As New CSsdpSetting
            With objInfo
                .EnableSsdp = Me.EnableSsdp
                .MulticastTtlValue = Me.MulticastTtlValue
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' 比較処理
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSsdpSetting) As Boolean
            ' Calls String.Equals on this instance's values, so EnableSsdp must not be Nothing
            ' here, even though IsEnableSsdp tolerates Nothing.
            With Me
                If .EnableSsdp.Equals(objInfo.EnableSsdp) = False Then Return False
                If .MulticastTtlValue.Equals(objInfo.MulticastTtlValue) = False Then Return False
            End With
            Return True
        End Function

#Region "プロパティ互換用プロパティ"

        ''' <summary>
        ''' SSDPの使用有無を取得する
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnableSsdp() As Boolean
            Get
                ' Guards Nothing and empty before calling Equals, so a value cleared to Nothing or
                ' left at its empty default reads as False instead of throwing.
                If Me.myEnableSsdp Is Nothing OrElse Me.myEnableSsdp.Length = 0 Then
                    Return False
                End If

                ' Only the exact ordinal string "On" gives True; "Off", "on" or any other text
                ' gives False. This is the reverse of CSmimeSetting, where everything except "Off"
                ' counts as on.
                If Me.myEnableSsdp.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Writes COMMON_ON or COMMON_OFF, so after this call EnableSsdp is never empty and
                ' the getter's empty-string branch no longer applies.
                If value = True Then
                    Me.myEnableSsdp = COMMON_ON
                Else
                    Me.myEnableSsdp = COMMON_OFF
                End If
            End Set
        End Property

#End Region

    End Class

    ''' *******************************************************************************
    ''' <summary>
    ''' SSL情報を定義する
    ''' </summary>
    ''' *******************************************************************************
    <XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> _
    Public Class CSsl

#Region "変数・定数・プロパティ宣言"

        ''' <summary>
        ''' Enable is kept as "True"/"False" text with no Boolean view in this class; the default is
        ''' "False".
        ''' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' 設定情報
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' Certificate subject fields from Organization through Country all start empty and are
        ''' copied and compared as plain strings.
        ''' </summary>
        Private myOrganization As String = ""
        ''' <summary>
        ''' Organization
        ''' </summary>
        Public Property Organization() As String
            Get
                Return Me.myOrganization
            End Get
            Set(ByVal Value As String)
                Me.myOrganization = Value
            End Set
        End Property

        Private myPost As String = ""
        ''' <summary>
        ''' Post
        ''' </summary>
        Public Property Post() As String
            Get
                Return Me.myPost
            End Get
            Set(ByVal Value As String)
                Me.myPost = Value
            End Set
        End Property

        Private myLocality As String = ""
        ''' <summary>
        ''' Locality
        ''' </summary>
        Public Property Locality() As String
            Get
                Return Me.myLocality
            End Get
            Set(ByVal Value As String)
                Me.myLocality = Value
            End Set
        End Property

        Private myState As String = ""
        ''' <summary>
        ''' State
        ''' </summary>
        Public Property State() As String
            Get
                Return Me.myState
            End Get
            Set(ByVal Value As String)
                Me.myState = Value
            End Set
        End Property

        Private myCountry As String = ""
        ''' <summary>
        ''' Country
        ''' </summary>
        Public Property Country() As String
            Get
                Return Me.myCountry
            End Get
            Set(ByVal Value As String)
                Me.myCountry = Value
            End Set
        End Property

        ''' <summary>
        ''' Validity is the only nested object in CSsl; it is created eagerly so Copy and Equals can
        ''' dereference it.
        ''' </summary>
        Private myValidity As New CValidity
        ''' <summary>
        ''' Validity
        ''' </summary>
        Public Property Validity() As CValidity
            Get
                Return Me.myValidity
            End Get
            Set(ByVal Value As CValidity)
                Me.myValidity = Value
            End Set
        End Property

        ''' <summary>
        ''' Encryption strength is stored as text with no accepted values defined in this class; it
        ''' starts empty.
        ''' </summary>
        Private myEncryptionStrength As String = ""
        ''' <summary>
        ''' EncryptionStrength
        ''' </summary>
        Public Property EncryptionStrength() As String
            Get
                Return Me.myEncryptionStrength
            End Get
            Set(ByVal Value As String)
                Me.myEncryptionStrength = Value
            End Set
        End Property

        Private myRequestString As String = ""
        ''' <summary>
        ''' RequestString
        ''' </summary>
        Public Property RequestString() As String
            Get
                Return Me.myRequestString
            End Get
            Set(ByVal Value As String)
                Me.myRequestString = Value
            End Set
        End Property

#End Region

        ''' *******************************************************************************
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' *******************************************************************************
        Public Function Copy() As CSsl
            ' Eight string fields are assigned by reference, and Validity is copied through its
            ' own Copy.
            Dim objInfo As New CSsl
            With objInfo
                .Enable = Me.Enable
                .Organization = Me.Organization
                .Post = Me.Post
                .Locality = Me.Locality
                .State = Me.State
                .Country = Me.Country
                ' Using Validity.Copy instead of the reference keeps later edits to the clone's
                ' validity out of this instance; a Nothing Validity raises NullReferenceException
                ' here.
                .Validity = Me.Validity.Copy
                .EncryptionStrength = Me.EncryptionStrength
                .RequestString = Me.RequestString
            End With
            Return objInfo
        End Function

        ''' *******************************************************************************
        ''' <summary>
        ''' 渡された変数が保持する値と自身の保持の値を比較する
        ''' </summary>
        ''' <returns>True：等しい、False：異なる</returns>
        ''' *******************************************************************************
        Public Overloads Function Equals(ByVal objInfo As CSsl) As Boolean
            ' Checks the fields in declaration order and returns False at the first ordinal
            ' difference, including in RequestString, which is compared in full.
            With Me
                If .Enable.Equals(objInfo.Enable) = False Then Return False
                If .Organization.Equals(objInfo.Organization) = False Then Return False
                If .Post.Equals(objInfo.Post) = False Then Return False
                If .Locality.Equals(objInfo.Locality) = False Then Return False
                If .State.Equals(objInfo.State) = False Then Return False
                If .Country.Equals(objInfo.Country) = False Then Return False
                ' Delegates to Validity's Equals for the nested object; the overload chosen is the
                ' one CValidity declares for its own type.
                If .Validity.Equals(objInfo.Validity) = False Then Return False
                If .EncryptionStrength.Equals(objInfo.EncryptionStrength) = False Then Return False
                If .RequestString.Equals(objInfo.RequestString) = False Then Return False
            End With
            Return True
        End Function

    End Class

    ''' *****************************************************************************
    ''' <summary>
    ''' TCP/IP一般設定
    ''' </summary>
    ''' *****************************************************************************
    <XmlType(TypeName:="TcpipGeneral")> _
    Public Class CTcpipGeneral

#Region "定数・変数・プロパティ"

        ''' <summary>IPv6の有効/無効状態ON</summary>
        Private Const Ipv6Enable_On As String = "On"
        ''' <summary>IPv6の有効/無効状態OFF</summary>
        Private Const Ipv6Enable_Off As String = "Off"

        ''' <summary>
        ''' Enable defaults to "False" like the CSnmp flags, while Ipv6Enable below uses "On"/"Off",
        ''' so the two flags in this class follow different spellings.
        ''' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' 有効/無効を取得する
        ''' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' The IPv4 address, DNS, IPv6 address and IP security objects are all created eagerly so
        ''' Copy and Equals can dereference them.
        ''' </summary>
        Private myAddress As New CTCPAddress
        ''' <summary>
        ''' IPv4 アドレスを取得/設定する
        ''' </summary>
        Public Property Address() As CTCPAddress
            Get
                Return Me.myAddress
            End Get
            Set(ByVal Value As CTCPAddress)
                Me.myAddress = Value
            End Set
        End Property

        Private myDns As New CDns
        ''' <summary>
        ''' DNS
        ''' </summary>
        Public Property Dns() As CDns
            Get
                Return Me.myDns
            End Get
            Set(value As CDns)
                Me.myDns = value
            End Set
        End Property

        ''' <summary>
        ''' IPv6 starts enabled, stored as the private constant "On".
        ''' </summary>
        Private myIpv6Enable As String = Ipv6Enable_On
        ''' <summary>
        ''' IPv6の有効/無効状態を取得/設定する
        ''' </summary>
        Public Property Ipv6Enable() As String
            Get
                Return Me.myIpv6Enable
            End Get
            Set(ByVal Value As String)
                Me.myIpv6Enable = Value
            End Set
        End Property

        Private myIpv6Address As New CIpv6Address
        ''' <summary>
        ''' IPv6 アドレスを取得/設定する
        ''' </summary>
        Public Property Ipv6Address() As CIpv6Address
            Get
                Return Me.myIpv6Address
            End Get
            Set(ByVal Value As CIpv6Address)
                Me.myIpv6Address = Value
            End Set
        End Property

        Private myIpsec As New CIpsec
        ''' <summary>
        ''' IPセキュリティを取得/設定する
        ''' </summary>
        Public Property Ipsec() As CIpsec
            Get
                Return Me.myIpsec
            End Get
            Set(ByVal Value As CIpsec)
                Me.myIpsec = Value
            End Set
        End Property

#End Region

        ''' *******************************************************************************
        ''' <summary>
        ''' コピーを作成する
        ''' </summary>
        ''' *******************************************************************************
        Public Function Copy() As CTcpipGeneral
            ' Enable and Ipv6Enable are assigned as strings; the four nested objects each go
            ' through their own Copy so the clone holds separate instances.
            Dim objInfo As New CTcpipGeneral
            With objInfo
                .Enable = Me.Enable
                ' Each nested Copy here raises NullReferenceException if that property was set to
                ' Nothing.
                .Address = Me.Address.Copy
                .Dns = Me.Dns.Copy
                .Ipv6Enable = Me.Ipv6Enable
                .Ipv6Address = Me.Ipv6Address.Copy
                .Ipsec = Me.Ipsec.Copy
            End With
            Return objInfo
        End Function

        ''' ********************************************************************************
        ''' <summary>
        ''' 値が等しいか判定する
        ''' </summary>
        ''' <param name="objInfo">判定する情報</param>
        ''' <returns>判定結果</returns>
        ''' ********************************************************************************
        Public Overloads Function Equals(ByVal objInfo As CTcpipGeneral) As Boolean
            ' Compares the two strings and four nested objects in declaration order, returning
            ' False at the first mismatch.
            With Me
                If .Enable.Equals(objInfo.Enable) = False Then Return False
                If .Address.Equals(objInfo.Address) = False Then Return False
                If .Dns.Equals(objInfo.Dns) = False Then Return False
                If .Ipv6Enable.Equals(objInfo.Ipv6Enable) = False Then Return False
                If .Ipv6Address.Equals(objInfo.Ipv6Address) = False Then Return False
                If .Ipsec.Equals(objInfo.Ipsec) = False Then Return False
            End With
            Return True
        End Function

#Region "プロパティ互換用プロパティ"

        ''' -------------------------------------------------------------------
        ''' <summary>
        ''' IPv6の有効/無効状態を取得/設定する
        ''' </summary>
        ''' -------------------------------------------------------------------
        <XmlIgnore()> Public Property IsIpv6Enable() As Boolean
            Get
                ' True only when the stored text equals "On"; "", "Off" or any other spelling
                ' written directly through Ipv6Enable reads as disabled.
                If myIpv6Enable = Ipv6Enable_On Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Writes Ipv6Enable_On or Ipv6Enable_Off, so the string serialized for Ipv6Enable
                ' is always one that the getter maps back to the same Boolean.
                If Value = True Then
                    Me.myIpv6Enable = Ipv6Enable_On
                Else
                    Me.myIpv6Enable = Ipv6Enable_Off
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
