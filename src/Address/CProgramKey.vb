' Holds one program key: a numbered, named entry that bundles job, scan, print, send and fax
' configuration objects with a reference licence and an On/Off refer-authority text. It serializes
' to XML under the type name ProgramKey. The constructor creates every section and then applies
' SetDefault, so each nested object exists before its defaults run. Copy and Equals walk the same
' members and hand each section to that section's own Copy or Equals. An edit-state flag
' classifies the key as entered, edited or in error. For package export, a shared list of column
' names and a per-instance list of property paths are joined by position into tab-separated header
' and data lines, and a separate four-column layout exports the certificate data.
Option Explicit On 
Option Strict On
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine

Namespace Address
''' <summary>
''' XmlType sets the name the XML serializer uses for this type. Members marked XmlIgnore below are
''' left out, so only the raw string and section properties are written and read.
''' </summary>
<Xml.Serialization.XmlType("ProgramKey")> _
Public Class CProgramKey
    ''' <summary>
    ''' Key number kept as text; DispKeyNo pads it to LENGTH_NUMBER digits, but only when the text
    ''' reads as numeric.
    ''' </summary>
    Private myKeyNo As String
    Private myName As String
    ''' <summary>
    ''' Holds REFERAUTHORITY_ON or REFERAUTHORITY_OFF. The constructor sets it to On, and SetDefault
    ''' leaves it unchanged.
    ''' </summary>
    Private myReferAuthority As String
    ''' <summary>
    ''' Boolean kept in its string form ("True" after SetDefault) so that it serializes as text.
    ''' IsEnableScanSetting converts it back with CBool, which needs text that CBool can parse.
    ''' </summary>
    Private myEnableScanSetting As String
    ''' <summary>
    ''' Same string-backed Boolean scheme as the scan flag, exposed through
    ''' IsEnableCommunicationSetting.
    ''' </summary>
    Private myEnableCommunicationSetting As String
    ''' <summary>
    ''' Each configuration section is created in the constructor and is dereferenced by Copy, Equals
    ''' and SetDefault, so these fields are expected to hold objects, not Nothing.
    ''' </summary>
    Private myJobCommonConfiguration As CJobCommonConfiguration

    ''' <summary>
    ''' The send section's SendGroup and AddressInfo.SendMode strings drive WhatIsMySendGroup and
    ''' WhatIsMySendMode.
    ''' </summary>
    Private myScanConfiguration As CScanConfiguration
    Private myPrintConfiguration As CPrintConfiguration
    Private mySendConfiguration As CSendConfiguration

    ''' <summary>
    ''' Fax section; its NetworkFaxMode.Model string decides WhatIsMyTargetModel.
    ''' </summary>
    Private myFaxConfiguration As CFaxConfiguration
    ''' <summary>
    ''' Edit state read by IsEntry, IsEdited and IsError. It starts as NotRegistered, and
    ''' SetDefault(True) resets it, but SetDefault(False) does not.
    ''' </summary>
    Private myEditFlag As EEditFlag

    ''' <summary>
    ''' Reference licence section. It is created after SetDefault in the constructor and is never
    ''' reset by SetDefault, so later default resets keep its values.
    ''' </summary>
    Private myReferLicence As CReferLicence
    '-----------------------------------------------------
    Public Const REFERAUTHORITY_ON As String = "On"
    ''' <summary>
    ''' Text values stored in ReferAuthority. IsEnableReferAuthority tests for REFERAUTHORITY_ON
    ''' exactly, so any other text, such as "on" in lower case, reads as False.
    ''' </summary>
    Public Const REFERAUTHORITY_OFF As String = "Off"


    '-----------------------------------------------------
    Public Const LENGTH_NUMBER As Integer = 3

    ''' <summary>
    ''' Column names for the package export header. Position i names the value produced by the i-th
    ''' path in GetPackageDataRecord, so both lists must keep the same order and length.
    ''' </summary>
    Private Shared m_PackageDataName As New System.Collections.Specialized.StringCollection

    ''' <summary>
    ''' Runs once, before the class is first used, to fill the shared header list. The order of the
    ''' Add calls is the column order of the export.
    ''' </summary>
    Shared Sub New()
        m_PackageDataName.Add("ProgramKeyNo")
        m_PackageDataName.Add("Name")
        m_PackageDataName.Add("SendGroup")
        m_PackageDataName.Add("SendMode")
        ' These three columns pair with the three ReferLicence paths at the same positions in
        ' GetPackageDataRecord.
        m_PackageDataName.Add("UseReferLicence") '<UnitedModel Added 2014/5/9>
        m_PackageDataName.Add("ReferPossibleLevel") '<UnitedModel Added 2014/5/9>
        m_PackageDataName.Add("ReferGroupNo") '<UnitedModel Added 2014/5/9>
        ' Header names are not property names: "EMailTo" stands for
        ' SendConfiguration.AddressInfo.EmailMode.ToInfo, so columns are matched to values by
        ' position alone.
        m_PackageDataName.Add("EMailTo")
        m_PackageDataName.Add("FTPUser")
        ' A ChangePassFlg column precedes each password column for FTP, SMB and WebDav, mirroring
        ' the order of the data paths.
        m_PackageDataName.Add("FTPChangePassFlg")
        m_PackageDataName.Add("FTPPassword")
        m_PackageDataName.Add("FTPFolder")
        m_PackageDataName.Add("FTPAddress")
        m_PackageDataName.Add("FTPPortNo")
        m_PackageDataName.Add("FTPProxy")
        m_PackageDataName.Add("FTPAnonymous")
        m_PackageDataName.Add("FTPPassive")
        m_PackageDataName.Add("SMBHost")
        m_PackageDataName.Add("SMBUser")
        m_PackageDataName.Add("SMBChangePassFlg")
        m_PackageDataName.Add("SMBPassword")
        m_PackageDataName.Add("SMBFolder")
        m_PackageDataName.Add("BoxName")
        m_PackageDataName.Add("BoxID")
        m_PackageDataName.Add("FaxPhoneNumber")
        m_PackageDataName.Add("IfaxTo")
        ' Sits between the Ifax and IP-address fax columns, matching the SipFaxMode path at the
        ' same index in the data record.
        m_PackageDataName.Add("SipFaxPhoneNumber") ' Add for SPEC-TEMP Ver1.8
        m_PackageDataName.Add("IPAddressFaxHost")
        m_PackageDataName.Add("IPAddressFaxPortNo")
        m_PackageDataName.Add("AbbrNo")
        m_PackageDataName.Add("GroupAbbrNo")
        m_PackageDataName.Add("SmimeData")
        m_PackageDataName.Add("FaxCapability")
        m_PackageDataName.Add("FaxCommLineAuto")
        m_PackageDataName.Add("FaxCommLineLine")
        m_PackageDataName.Add("FaxOverseas")
        m_PackageDataName.Add("FaxECM")
        m_PackageDataName.Add("FaxV34Modem")
        m_PackageDataName.Add("FaxCheck")
        m_PackageDataName.Add("NetworkFaxModel")
        m_PackageDataName.Add("IfaxCapability")
        m_PackageDataName.Add("Resol200_100")
        m_PackageDataName.Add("Resol200_200")
        m_PackageDataName.Add("Resol400_400")
        m_PackageDataName.Add("Resol600_600")
        m_PackageDataName.Add("FaxOriginalWidth1")
        m_PackageDataName.Add("FaxOriginalWidth2")
        m_PackageDataName.Add("FaxOriginalWidth3")
        m_PackageDataName.Add("Compression_Mh")
        m_PackageDataName.Add("Compression_Mr")
        m_PackageDataName.Add("Compression_Mmr")
        m_PackageDataName.Add("EnableScanSetting")
        m_PackageDataName.Add("EnableCommunicationSetting")
        m_PackageDataName.Add("JobName")
        m_PackageDataName.Add("ColorInfoAuto")
        m_PackageDataName.Add("ColorInfoMode")
        m_PackageDataName.Add("AutoExpo")
        m_PackageDataName.Add("Brightness")
        m_PackageDataName.Add("Density")
        m_PackageDataName.Add("MonochromeDensity")
        m_PackageDataName.Add("BackGroundDensity")
        m_PackageDataName.Add("DuplexMode")
        m_PackageDataName.Add("CoverAndDuplex")
        m_PackageDataName.Add("DividedReading")
        m_PackageDataName.Add("Thick")
        m_PackageDataName.Add("NoImageAreaErase")
        m_PackageDataName.Add("FullRangeImage")
        m_PackageDataName.Add("DoneStamp")
        m_PackageDataName.Add("OriginalOrientation")
        m_PackageDataName.Add("OriginalImage")
        m_PackageDataName.Add("OriginalSize_Auto")
        m_PackageDataName.Add("OriginalSize_SizeCode")
        m_PackageDataName.Add("OriginalSize_Dimension_X")
        m_PackageDataName.Add("OriginalSize_Dimension_Y")
        m_PackageDataName.Add("OriginalSize_FeedDirection")
        m_PackageDataName.Add("SpecialOriginModeType")
        m_PackageDataName.Add("Resolution")
        m_PackageDataName.Add("FileFormat")
        m_PackageDataName.Add("PdfMergeType")
        m_PackageDataName.Add("OutputPageMode")
        m_PackageDataName.Add("Zoom_Auto")
        m_PackageDataName.Add("Zoom_X")
        m_PackageDataName.Add("Zoom_Y")
        m_PackageDataName.Add("OriginalErase_FrameErase")
        m_PackageDataName.Add("OriginalErase_Center")
        m_PackageDataName.Add("OriginalErase_Top")
        m_PackageDataName.Add("OriginalErase_Bottom")
        m_PackageDataName.Add("OriginalErase_Right")
        m_PackageDataName.Add("OriginalErase_Left")
        m_PackageDataName.Add("Bind_Auto")
        m_PackageDataName.Add("Bind_Direction")
        m_PackageDataName.Add("BookCopy_Enable")
        m_PackageDataName.Add("BookCopy_BookCopyType")
        m_PackageDataName.Add("BookCopy_Bind")
        m_PackageDataName.Add("Stamp_Enable")
        m_PackageDataName.Add("Stamp_Only1stPage")
        m_PackageDataName.Add("Stamp_TypeSelect")
        m_PackageDataName.Add("Stamp_Type")
        m_PackageDataName.Add("Stamp_DownloadFileID")
        m_PackageDataName.Add("Stamp_Position")
        m_PackageDataName.Add("Stamp_Horizontal_Enable")
        m_PackageDataName.Add("Stamp_Horizontal_Direction")
        m_PackageDataName.Add("Stamp_Horizontal_Value")
        m_PackageDataName.Add("Stamp_Vertical_Enable")
        m_PackageDataName.Add("Stamp_Vertical_Direction")
        m_PackageDataName.Add("Stamp_Vertical_Value")
        m_PackageDataName.Add("Stamp_CharacterSize")
        m_PackageDataName.Add("Stamp_Color")
        m_PackageDataName.Add("DateStamp_Enable")
        m_PackageDataName.Add("DateStamp_Only1stPage")
        m_PackageDataName.Add("DateStamp_DateType")
        m_PackageDataName.Add("DateStamp_TimeType")
        m_PackageDataName.Add("DateStamp_CharacterPoint")
        m_PackageDataName.Add("DateStamp_Position")
        m_PackageDataName.Add("DateStamp_Horizontal_Enable")
        m_PackageDataName.Add("DateStamp_Horizontal_Direction")
        m_PackageDataName.Add("DateStamp_Horizontal_Value")
        m_PackageDataName.Add("DateStamp_Vertical_Enable")
        m_PackageDataName.Add("DateStamp_Vertical_Direction")
        m_PackageDataName.Add("DateStamp_Vertical_Value")
        m_PackageDataName.Add("DateStamp_Color")
        m_PackageDataName.Add("PageStamp_Enable")
        m_PackageDataName.Add("PageStamp_Type")
        m_PackageDataName.Add("PageStamp_StartPage")
        m_PackageDataName.Add("PageStamp_StartChapter")
        m_PackageDataName.Add("PageStamp_Position")
        m_PackageDataName.Add("PageStamp_Horizontal_Enable")
        m_PackageDataName.Add("PageStamp_Horizontal_Direction")
        m_PackageDataName.Add("PageStamp_Horizontal_Value")
        m_PackageDataName.Add("PageStamp_Vertical_Enable")
        m_PackageDataName.Add("PageStamp_Vertical_Direction")
        m_PackageDataName.Add("PageStamp_Vertical_Value")
        m_PackageDataName.Add("PageStamp_Color")
        m_PackageDataName.Add("PageStamp_CharacterPoint")
        m_PackageDataName.Add("HeaderFooterStamp_Enable")
        m_PackageDataName.Add("HeaderFooterStamp_HeaderFooterID")
        m_PackageDataName.Add("Notification")
        m_PackageDataName.Add("EmailModeTo")
        m_PackageDataName.Add("EmailInfoSubjectNo")
        m_PackageDataName.Add("EmailInfoContentsNo")
        m_PackageDataName.Add("Fcode")
        m_PackageDataName.Add("TxSUB")
        ' The fax-send columns from Fcode through TimeAccessValue_Minute line up with the
        ' FaxConfiguration.FaxSendMode paths in the same order.
        m_PackageDataName.Add("PasswordSend") '<V0.3 Added ---
        m_PackageDataName.Add("TxPWD")
        m_PackageDataName.Add("Timer_Enable")
        m_PackageDataName.Add("TimeAccessValue_Hour")
        m_PackageDataName.Add("TimeAccessValue_Minute")
        ' WebDav columns come after the fax timer columns, while the other destination columns sit
        ' near the start. The data paths follow this same split order.
        m_PackageDataName.Add("WebDavUser")
        m_PackageDataName.Add("WebDavChangePassFlg")
        m_PackageDataName.Add("WebDavPassword")   ' <V0.3 Added ---
        m_PackageDataName.Add("WebDavFolder")   ' <V0.3 Added ---
        m_PackageDataName.Add("WebDavAddress")   ' <V0.3 Added ---
        m_PackageDataName.Add("WebDavPortNo")   ' <V0.3 Added ---
        m_PackageDataName.Add("WebDavProxy")   '<V0.5 Added ---
        m_PackageDataName.Add("WebDavSsl")   ' <V0.3 Added ---
        ' Appending new columns at the end leaves every earlier column index unchanged. A column
        ' added here needs its path appended at the end of the record list as well.
        m_PackageDataName.Add("Compression_JpegColor")
        m_PackageDataName.Add("Compression_JpegGray")
        m_PackageDataName.Add("GroundAdjustmentMode")
        m_PackageDataName.Add("PageUnit")
        m_PackageDataName.Add("DateStamp_CharacterType")
        m_PackageDataName.Add("PageStamp_CharacterType")
        ' Last column; GetPackageHeader writes it without a trailing tab.
        m_PackageDataName.Add("Sharpness")
    End Sub
    '-------------------------------------------
    Public Property KeyNo() As String
        Get
            ' Plain stored text with no validation. A non-numeric key is accepted here, and
            ' DispKeyNo then shows it as empty.
            Return myKeyNo
        End Get
        Set(ByVal value As String)
            myKeyNo = value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return myName
        End Get
        Set(ByVal value As String)
            myName = value
        End Set
    End Property

    '---UnitedModel Added 2014/5/9---
    Public Property ReferAuthority() As String
        Get
            ' Raw On/Off text used for XML; IsEnableReferAuthority gives the Boolean view of the
            ' same field.
            Return myReferAuthority
        End Get
        Set(ByVal value As String)
            myReferAuthority = value
        End Set
    End Property

    Public Property EnableScanSetting() As String
        Get
            Return myEnableScanSetting
        End Get
        Set(ByVal value As String)
            ' Any text is accepted here, but IsEnableScanSetting and Equals expect a Boolean
            ' string such as "True" or "false".
            myEnableScanSetting = value
        End Set
    End Property

    Public Property EnableCommunicationSetting() As String
        Get
            Return myEnableCommunicationSetting
        End Get
        Set(ByVal value As String)
            myEnableCommunicationSetting = value
        End Set
    End Property

    Public Property JobCommonConfiguration() As CJobCommonConfiguration
        Get
            Return myJobCommonConfiguration
        End Get
        Set(ByVal value As CJobCommonConfiguration)
            myJobCommonConfiguration = value
        End Set
    End Property

    Public Property ScanConfiguration() As CScanConfiguration
        Get
            Return myScanConfiguration
        End Get
        Set(ByVal value As CScanConfiguration)
            myScanConfiguration = value
        End Set
    End Property
    Public Property PrintConfiguration() As CPrintConfiguration
        Get
            Return myPrintConfiguration
        End Get
        Set(ByVal value As CPrintConfiguration)
            myPrintConfiguration = value
        End Set
    End Property
    Public Property SendConfiguration() As CSendConfiguration
        Get
            Return mySendConfiguration
        End Get
        Set(ByVal value As CSendConfiguration)
            mySendConfiguration = value
        End Set
    End Property
    Public Property FaxConfiguration() As CFaxConfiguration
        Get
            Return myFaxConfiguration
        End Get
        Set(ByVal value As CFaxConfiguration)
            myFaxConfiguration = value
        End Set
    End Property
    Public Property EditFlag() As EEditFlag
        Get
            Return myEditFlag
        End Get
        Set(ByVal value As EEditFlag)
            myEditFlag = value
        End Set
    End Property
    Public Property ReferLicence() As CReferLicence
        Get
            Return myReferLicence
        End Get
        Set(ByVal value As CReferLicence)
            myReferLicence = value
        End Set
    End Property

    '================================================================
    ' Method Name      : Public Sub New()
    ' Overview         : コンストラクタ
    Public Sub New()
        ' SetDefault(False) does not touch the key number or the edit flag, so the constructor
        ' initializes them itself.
        Me.myKeyNo = ""
        Me.myName = ""
        Me.myEnableScanSetting = ""
        Me.myEnableCommunicationSetting = ""

        ' All sections must exist before SetDefault runs, because SetDefault calls SetDefault on
        ' each of them.
        Me.myJobCommonConfiguration = New CJobCommonConfiguration
        Me.myScanConfiguration = New CScanConfiguration
        Me.myPrintConfiguration = New CPrintConfiguration
        Me.mySendConfiguration = New CSendConfiguration
        Me.myFaxConfiguration = New CFaxConfiguration
        Me.myEditFlag = EEditFlag.NotRegistered

        ' Applies defaults: Name becomes empty and both enable flags become "True", replacing the
        ' empty strings set above.
        Me.SetDefault(False)

        ' Created after SetDefault, which never touches this section, so it keeps whatever its own
        ' constructor sets.
        Me.myReferLicence = New CReferLicence
        '<UnitedModel Added 2014/5/9>
        Me.myReferAuthority = CProgramKey.REFERAUTHORITY_ON
    End Sub

    '================================================================
    ' Method Name      : Function Copy() As CProgramKey
    ' Overview         : プロパティコピー
    Public Function Copy() As CProgramKey
        ' Builds a fresh key through the constructor and then overwrites the fields below. Each
        ' section comes from that section's own Copy method rather than being assigned directly.
        Dim ret As New CProgramKey

        With ret
            .KeyNo = Me.KeyNo
            .Name = Me.Name
            '---2014/6/11
            .EditFlag = Me.EditFlag
            .EnableScanSetting = Me.EnableScanSetting
            .EnableCommunicationSetting = Me.EnableCommunicationSetting

            .JobCommonConfiguration = Me.JobCommonConfiguration.Copy
            .ScanConfiguration = Me.ScanConfiguration.Copy
            .PrintConfiguration = Me.PrintConfiguration.Copy
            .SendConfiguration = Me.SendConfiguration.Copy
            .FaxConfiguration = Me.FaxConfiguration.Copy
            .ReferLicence = Me.ReferLicence.Copy
            ' The new key's constructor already set this to On, so this assignment is what carries
            ' an Off value over to the copy.
            .ReferAuthority = Me.ReferAuthority
        End With
        Return ret
    End Function

    ''================================================================
    '' Method Name      : 
    '' overview         : プロパティ比較
    Public Function Equals(ByVal objInfo As CProgramKey) As Boolean
        ' Overloads rather than overrides Object.Equals, so it is chosen only when the argument is
        ' typed as CProgramKey. It returns False at the first differing member and True only when
        ' all match. The edit flag is not compared.
        With objInfo
            ' Key number and name are compared case-sensitively, so "A" and "a" differ.
            If Not Me.KeyNo.Equals(.KeyNo) Then Return False
            If Not Me.Name.Equals(.Name) Then Return False
            ' Enable flags are lowered before comparing, so "True" from SetDefault equals "true"
            ' from any other source.
            If Not Me.EnableScanSetting.ToLower.Equals(
                .EnableScanSetting.ToLower) Then Return False
            If Not Me.EnableCommunicationSetting.ToLower.Equals(
                .EnableCommunicationSetting.ToLower) Then Return False
            ' Section comparison is handed to each section's Equals, over the same sections that
            ' Copy duplicates.
            If Not Me.JobCommonConfiguration.Equals(.JobCommonConfiguration) Then Return False
            If Not Me.ScanConfiguration.Equals(.ScanConfiguration) Then Return False
            If Not Me.PrintConfiguration.Equals(.PrintConfiguration) Then Return False
            If Not Me.SendConfiguration.Equals(.SendConfiguration) Then Return False
            If Not Me.FaxConfiguration.Equals(.FaxConfiguration) Then Return False
            If Not Me.ReferLicence.Equals(.ReferLicence) Then Return False
            ' String.Equals is case-sensitive here, consistent with the exact "On" test in
            ' IsEnableReferAuthority.
            If Not Me.ReferAuthority.Equals(.ReferAuthority) Then Return False
        End With
        Return True
    End Function

    '####################################################################################################
    '## プロパティ説明
    '## 　デフォルト値の設定
    '##
    '## 引数  _DoInit As Boolean 一般プロパティを初期化する場合はTrue
    Public Sub SetDefault(ByVal _DoInit As Boolean)
        ' When _DoInit is True, the identity fields (key number and edit flag) are also cleared,
        ' returning the key to the unregistered state. When it is False they are kept, so a
        ' registered key can be reset to default settings in place.
        If _DoInit Then
            Me.myKeyNo = ""
            '---2014/3/27
            Me.myEditFlag = EEditFlag.NotRegistered
        End If

        Me.myName = ""
        ' CStr(True) gives "True", the text that CBool in IsEnableScanSetting turns back into
        ' True.
        Me.myEnableScanSetting = CStr(True)
        Me.myEnableCommunicationSetting = CStr(True)
        ' Only these five sections are reset; ReferLicence and ReferAuthority keep their values.
        Me.myJobCommonConfiguration.SetDefault()
        Me.myScanConfiguration.SetDefault()
        Me.mySendConfiguration.SetDefault()
        Me.myFaxConfiguration.SetDefault()
        Me.myPrintConfiguration.SetDefault()
    End Sub

    '####################################################################################################
    '## プロパティ説明(表示用)
    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property DispKeyNo() As String
        Get
            ' Example: "7" becomes "007" and "45" becomes "045". "1234" stays "1234" because
            ' PadLeft never shortens. Non-numeric text, including an empty key, returns an empty
            ' string.
            If IsNumeric(Me.myKeyNo) Then
                Return Me.myKeyNo.PadLeft(LENGTH_NUMBER, "0"c)
            End If
            Return ""
        End Get
    End Property

    '#####################################################################################################
    '## 
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnableCommunicationSetting() As Boolean
        Get
            ' CBool accepts "True" or "False" in any letter case. An empty string, which
            ' SetDefault never leaves but the raw setter can, makes CBool throw
            ' InvalidCastException.
            Return CBool(Me.myEnableCommunicationSetting)
        End Get
        Set(ByVal value As Boolean)
            ' Writes "True" or "False", keeping the string field in the form that Equals and the
            ' getter expect.
            Me.myEnableCommunicationSetting = CStr(value)
        End Set
    End Property

    '#####################################################################################################
    '## 
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnableScanSetting() As Boolean
        Get
            ' Same conversion rules as IsEnableCommunicationSetting.
            Return CBool(Me.myEnableScanSetting)
        End Get
        Set(ByVal value As Boolean)
            Me.myEnableScanSetting = CStr(value)
        End Set
    End Property

    '================================================================
    ' Method Name      : IsEntry() As Boolean
    ' Overview         : データの有無チェック
    Public Function IsEntry() As Boolean
        ' Registered, Appended and Modified count as an entry; NotRegistered, Deleted, OnError and
        ' OnErrorDuplicate do not.
        Select Case Me.myEditFlag
            Case EEditFlag.Modified,
                 EEditFlag.Appended,
                 EEditFlag.Registered
                Return True
            Case Else
        End Select
        ' Case Else is empty, so every value not listed falls through to this False.
        Return False

    End Function

    '================================================================
    ' Method Name      : IsEdited() As Boolean
    ' Overview         : 編集済みチェック
    Public Function IsEdited() As Boolean
        ' Differs from IsEntry: Deleted counts as edited but not as an entry, and Registered
        ' counts as an entry but not as edited.
        Select Case Me.myEditFlag
            Case EEditFlag.Modified,
                 EEditFlag.Appended,
                 EEditFlag.Deleted
                Return True
            Case Else
        End Select
        Return False

    End Function

    '================================================================
    ' Method Name      : IsError() As Boolean
    ' Overview         : エラーチェック
    Public Function IsError() As Boolean
        ' Only the two error states return True, and neither of them is counted by IsEntry or
        ' IsEdited.
        Select Case Me.myEditFlag
            Case EEditFlag.OnError,
                 EEditFlag.OnErrorDuplicate
                Return True
            Case Else
        End Select
        Return False

    End Function

    Public Function IsExist() As Boolean
        ' True for entered keys and keys in error; NotRegistered and Deleted keys are treated as
        ' absent. Or evaluates both calls, and each only reads the flag.
        Return (
          Me.IsEntry Or
          Me.IsError
        )
    End Function
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsEnableReferAuthority() As Boolean
        Get
            ' Exact, case-sensitive match against "On" under the default binary text comparison;
            ' "Off" or any other text gives False.
            If Me.myReferAuthority = REFERAUTHORITY_ON Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Always writes one of the two constants, so a value set through this property
            ' round-trips through the getter.
            If value = True Then
                Me.myReferAuthority = REFERAUTHORITY_ON
            Else
                Me.myReferAuthority = REFERAUTHORITY_OFF
            End If
        End Set
    End Property

    '#######################################################################################
    '##プロパティ
    '====================================================================================================
    '## 　SendMode取得
    '## 
    '## 引数:なし
    '## 戻値: 
    '## 　  SendMode
    '## 備考:
    Public Function WhatIsMySendMode() As SendModeType
        ' Maps the send-mode text to the enum by exact, case-sensitive match: "Ftp" gives Ftp,
        ' while "FTP" matches no case.
        Select Case Me.mySendConfiguration.AddressInfo.SendMode
            Case "Email"
                Return SendModeType.Email
            Case "Ftp"
                Return SendModeType.Ftp
            Case "Smb"
                Return SendModeType.Smb
            Case "Fax"
                Return SendModeType.Fax
            Case "Box"
                Return SendModeType.Box
            Case "Ifax"
                Return SendModeType.Ifax
            Case "Abbr"
                Return SendModeType.Abbr
            Case "GroupAbbr"
                Return SendModeType.GroupAbbr
            Case "UniversalSend"
                Return SendModeType.UniversalSend
            Case "None"
                Return SendModeType.None
            ' An empty string means no destination has been set and maps to NotRegistered, kept
            ' apart from the explicit "None".
            Case ""
                Return SendModeType.NotRegistered
                '---UnitedModel Added 2014/5/14
            Case "SipFax"
                Return SendModeType.SipFax
            Case "IPAddressFax"
                Return SendModeType.IPAddressFax
                ' Add for SPEC-TEMP Ver1.8 --------
            Case "WebDav"
                Return SendModeType.WebDav
                ' Add for SPEC-TEMP Ver1.8 --------
        End Select
    End Function

    '====================================================================================================
    '## 　WhatIsMySendGroup
    '## 
    '## 引数:無し
    '## 戻値: 
    '## 　  SendGroup('Scan'→Scan '/ Fax'→Fax '/ other→DoNotCare)
    '## 備考:
    Public Function WhatIsMySendGroup() As SendGroupType
        ' Exact, case-sensitive match: only "Scan" and "Fax" are recognized, and anything else,
        ' including an empty string or "scan", becomes DoNotCare.
        Select Case Me.mySendConfiguration.SendGroup
            Case "Scan"
                Return SendGroupType.Scan
            Case "Fax"
                Return SendGroupType.Fax
            Case Else
                Return SendGroupType.DoNotCare
        End Select
    End Function

    '#######################################################################################
    '##プロパティ
    '====================================================================================================
    '## 　IsSendGroupScan
    '## 
    '## 引数:無し
    '## 戻値: 
    '## 　  Scanならば True/それ以外は False
    '## 備考:
    Public Function IsSendGroupScan() As Boolean
        ' Goes through WhatIsMySendGroup and so shares its matching rules; Fax and DoNotCare both
        ' give False.
        If Me.WhatIsMySendGroup = SendGroupType.Scan Then
            Return True
        End If
        Return False
    End Function

    '#######################################################################################
    '##プロパティ
    '====================================================================================================
    '## 　IsSendGroupFax
    '## 
    '## 引数:無し
    '## 戻値: 
    '## 　  FAXならば True/それ以外は False
    '## 備考:
    Public Function IsSendGroupFax() As Boolean
        ' Mirror of IsSendGroupScan for the Fax group, with the same exact-match rules.
        If Me.WhatIsMySendGroup = SendGroupType.Fax Then
            Return True
        End If
        Return False
    End Function

    '#######################################################################################
    '##プロパティ
    '====================================================================================================
    '## 　WhatIsMyTargetModel
    '## 
    '## 引数:無し
    '## 戻値: 
    '## 　  TargetModeType (Color:'Color'/Monochrome:'Monochrome')
    '## 備考:
    Public Function WhatIsMyTargetModel() As TargetModelType
        ' Reads the network fax model text from the fax section and matches "Monochrome" and
        ' "Color" exactly.
        Select Case Me.myFaxConfiguration.NetworkFaxMode.Model
            Case "Monochrome"
                Return TargetModelType.Monochrome
            Case "Color"
                Return TargetModelType.Color
        End Select
    End Function

    '************************************************************
    '** 機能   : パッケージファイルエクスポート用ヘッダ文字列生成
    '** 引数   : なし
    '** 戻り値 : String
    '** 備考   :
    '************************************************************
    Public Shared Function GetPackageHeader() As String
        ' Joins the shared column names with tabs. The loop writes every name but the last
        ' followed by a tab, then appends the last alone, so the line has no trailing tab: names
        ' A, B, C give A<tab>B<tab>C. The shared constructor fills the collection, so it is not
        ' empty here.
        Dim ret As New System.Text.StringBuilder()
        For i As Integer = 0 To m_PackageDataName.Count - 2
            ret.Append(m_PackageDataName(i) & ControlChars.Tab)
        Next
        ret.Append(m_PackageDataName(m_PackageDataName.Count - 1))

        Return ret.ToString()
    End Function

    ''' <summary>
    ''' Produces one export data line whose columns follow m_PackageDataName by position.
    ''' </summary>
    Public Function GetPackageDataRecord() As String
        Dim ret As New System.Text.StringBuilder()
        Dim propertyPath As String
        ' Dot-separated property paths starting from this object, in the same order as the header
        ' names. Index 0 "KeyNo" pairs with "ProgramKeyNo", and index 2
        ' "SendConfiguration.SendGroup" pairs with "SendGroup". Inserting or removing a path
        ' without the matching header change shifts every later column.
        Dim propertyList As String() = { _
            "KeyNo", _
            "Name", _
            "SendConfiguration.SendGroup", _
            "SendConfiguration.AddressInfo.SendMode", _
            "ReferLicence.UseReferLicence", _
            "ReferLicence.ReferPossibleLevel", _
            "ReferLicence.ReferGroupNo", _
            "SendConfiguration.AddressInfo.EmailMode.ToInfo", _
            "SendConfiguration.AddressInfo.FtpServerMode.User", _
            "SendConfiguration.AddressInfo.FtpServerMode.ChangePassFlg", _
            "SendConfiguration.AddressInfo.FtpServerMode.Password", _
            "SendConfiguration.AddressInfo.FtpServerMode.Folder", _
            "SendConfiguration.AddressInfo.FtpServerMode.Address", _
            "SendConfiguration.AddressInfo.FtpServerMode.PortNo", _
            "SendConfiguration.AddressInfo.FtpServerMode.Proxy", _
            "SendConfiguration.AddressInfo.FtpServerMode.Anonymous", _
            "SendConfiguration.AddressInfo.FtpServerMode.Passive", _
            "SendConfiguration.AddressInfo.SmbMode.Host", _
            "SendConfiguration.AddressInfo.SmbMode.User", _
            "SendConfiguration.AddressInfo.SmbMode.ChangePassFlg", _
            "SendConfiguration.AddressInfo.SmbMode.Password", _
            "SendConfiguration.AddressInfo.SmbMode.Folder", _
            "SendConfiguration.AddressInfo.BoxMode.Name", _
            "SendConfiguration.AddressInfo.BoxMode.BoxID", _
            "SendConfiguration.AddressInfo.FaxMode.PhoneNumber", _
            "SendConfiguration.AddressInfo.IfaxMode.ToInfo", _
            "SendConfiguration.AddressInfo.SipFaxMode.PhoneNumber" _
            , _
            "SendConfiguration.AddressInfo.IPAddressFaxMode.Host", _
            "SendConfiguration.AddressInfo.IPAddressFaxMode.PortNo", _
            "SendConfiguration.AddressInfo.AbbrNo", _
            "SendConfiguration.AddressInfo.GroupAbbrNo", _
            "SendConfiguration.AddressInfo.SmimeData", _
            "FaxConfiguration.FaxCommonMode.FaxCapability", _
            "FaxConfiguration.FaxCommonMode.CommLine.AutoInfo", _
            "FaxConfiguration.FaxCommonMode.CommLine.CommLine", _
            "FaxConfiguration.FaxCommonMode.Overseas", _
            "FaxConfiguration.FaxCommonMode.Ecm", _
            "FaxConfiguration.FaxCommonMode.V34Modem", _
            "FaxConfiguration.FaxCommonMode.Check", _
            "FaxConfiguration.NetworkFaxMode.Model", _
            "FaxConfiguration.IfaxMode.Capability.IfaxCapability", _
            "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_100", _
            "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol200_200", _
            "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol400_400", _
            "FaxConfiguration.IfaxMode.Capability.ResolutionCapability.Resol600_600", _
            "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth1", _
            "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth2", _
            "FaxConfiguration.IfaxMode.Capability.PaperCapability.FaxOriginalWidth3", _
            "FaxConfiguration.IfaxMode.Capability.Compression.Mh", _
            "FaxConfiguration.IfaxMode.Capability.Compression.Mr", _
            "FaxConfiguration.IfaxMode.Capability.Compression.Mmr", _
            "EnableScanSetting", _
            "EnableCommunicationSetting", _
            "JobCommonConfiguration.JobInfo.JobName", _
            "JobCommonConfiguration.ColorInfo.AutoInfo", _
            "JobCommonConfiguration.ColorInfo.Mode", _
            "JobCommonConfiguration.ImageAdjust.AutoExpo", _
            "JobCommonConfiguration.ImageAdjust.Brightness", _
            "JobCommonConfiguration.ImageAdjust.Density", _
            "JobCommonConfiguration.ImageAdjust.MonochromeDensity", _
            "JobCommonConfiguration.ImageAdjust.BackGroundDensity", _
            "ScanConfiguration.DuplexMode", _
            "ScanConfiguration.CoverAndDuplex", _
            "ScanConfiguration.DividedReading", _
            "ScanConfiguration.Thick", _
            "ScanConfiguration.NoImageAreaErase", _
            "ScanConfiguration.FullRangeImage", _
            "ScanConfiguration.DoneStamp", _
            "ScanConfiguration.OriginalOrientation.Direction", _
            "ScanConfiguration.OriginalImage.Type", _
            "ScanConfiguration.OriginalSize.AutoInfo", _
            "ScanConfiguration.OriginalSize.SizeCode", _
            "ScanConfiguration.OriginalSize.Dimension.X", _
            "ScanConfiguration.OriginalSize.Dimension.Y", _
            "ScanConfiguration.OriginalSize.FeedDirection", _
            "ScanConfiguration.SpecialOriginModeType", _
            "ScanConfiguration.Resolution.Type", _
            "ScanConfiguration.FileFormat", _
            "ScanConfiguration.PdfMergeType", _
            "ScanConfiguration.OutputPageMode", _
            "ScanConfiguration.Zoom.AutoInfo", _
            "ScanConfiguration.Zoom.XYZoom.X", _
            "ScanConfiguration.Zoom.XYZoom.Y", _
            "ScanConfiguration.OriginalErase.FrameErase", _
            "ScanConfiguration.OriginalErase.Center", _
            "ScanConfiguration.OriginalErase.Top", _
            "ScanConfiguration.OriginalErase.Bottom", _
            "ScanConfiguration.OriginalErase.Right", _
            "ScanConfiguration.OriginalErase.Left", _
            "ScanConfiguration.Bind.AutoInfo", _
            "ScanConfiguration.Bind.Direction", _
            "ScanConfiguration.BookCopy.Enable", _
            "ScanConfiguration.BookCopy.BookCopyType", _
            "ScanConfiguration.BookCopy.Bind", _
            "PrintConfiguration.TextPrintInfo.Stamp.Enable", _
            "PrintConfiguration.TextPrintInfo.Stamp.Only1stPage", _
            "PrintConfiguration.TextPrintInfo.Stamp.TypeSelect", _
            "PrintConfiguration.TextPrintInfo.Stamp.Type", _
            "PrintConfiguration.TextPrintInfo.Stamp.DownloadFileID", _
            "PrintConfiguration.TextPrintInfo.Stamp.Position", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Enable", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Direction", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Value", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Enable", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Direction", _
            "PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Vertical.Value", _
            "PrintConfiguration.TextPrintInfo.Stamp.CharacterSize", _
            "PrintConfiguration.TextPrintInfo.Stamp.Color", _
            "PrintConfiguration.TextPrintInfo.DateStamp.Enable", _
            "PrintConfiguration.TextPrintInfo.DateStamp.Only1stPage", _
            "PrintConfiguration.TextPrintInfo.DateStamp.DateType", _
            "PrintConfiguration.TextPrintInfo.DateStamp.TimeType", _
            "PrintConfiguration.TextPrintInfo.DateStamp.CharacterPoint", _
            "PrintConfiguration.TextPrintInfo.DateStamp.Position", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Enable", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Direction", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Horizontal.Value", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Enable", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Direction", _
            "PrintConfiguration.TextPrintInfo.DateStamp.PositionAdjust.Vertical.Value", _
            "PrintConfiguration.TextPrintInfo.DateStamp.Color", _
            "PrintConfiguration.TextPrintInfo.PageStamp.Enable", _
            "PrintConfiguration.TextPrintInfo.PageStamp.Type", _
            "PrintConfiguration.TextPrintInfo.PageStamp.StartPage", _
            "PrintConfiguration.TextPrintInfo.PageStamp.StartChapter", _
            "PrintConfiguration.TextPrintInfo.PageStamp.Position", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Enable", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Direction", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Value", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Enable", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Direction", _
            "PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Vertical.Value", _
            "PrintConfiguration.TextPrintInfo.PageStamp.Color", _
            "PrintConfiguration.TextPrintInfo.PageStamp.CharacterPoint", _
            "PrintConfiguration.TextPrintInfo.HeaderFooterStamp.Enable", _
            "PrintConfiguration.TextPrintInfo.HeaderFooterStamp.HeaderFooterID", _
            "SendConfiguration.NotificationMode.Notification", _
            "SendConfiguration.NotificationMode.EmailMode.ToInfo", _
            "SendConfiguration.EmailInfo.SubjectNo", _
            "SendConfiguration.EmailInfo.ContentsNo", _
            "FaxConfiguration.FaxSendMode.FCode", _
            "FaxConfiguration.FaxSendMode.TxSUB", _
            "FaxConfiguration.FaxSendMode.PasswordSend", _
            "FaxConfiguration.FaxSendMode.TxPWD", _
            "FaxConfiguration.FaxSendMode.Timer.Enable", _
            "FaxConfiguration.FaxSendMode.Timer.TimeAccessValue.Hour", _
            "FaxConfiguration.FaxSendMode.Timer.TimeAccessValue.Minute", _
            "SendConfiguration.AddressInfo.WebDavMode.User", _
            "SendConfiguration.AddressInfo.WebDavMode.ChangePassFlg", _
            "SendConfiguration.AddressInfo.WebDavMode.Password", _
            "SendConfiguration.AddressInfo.WebDavMode.Folder", _
            "SendConfiguration.AddressInfo.WebDavMode.Address", _
            "SendConfiguration.AddressInfo.WebDavMode.PortNo", _
            "SendConfiguration.AddressInfo.WebDavMode.Proxy", _
            "SendConfiguration.AddressInfo.WebDavMode.Ssl", _
            "FaxConfiguration.IfaxMode.Capability.Compression.JpegColor", _
            "FaxConfiguration.IfaxMode.Capability.Compression.JpegGray", _
            "JobCommonConfiguration.ImageAdjust.GroundAdjustmentMode", _
            "ScanConfiguration.PageUnit", _
            "PrintConfiguration.TextPrintInfo.DateStamp.CharacterType", _
            "PrintConfiguration.TextPrintInfo.PageStamp.CharacterType", _
            "JobCommonConfiguration.ImageAdjust.Sharpness" _
            }

        'CodeProjectから抜粋
        For i As Integer = 0 To propertyList.Length - 1
            propertyPath = propertyList(i)
            ' Each path is resolved against this object by CDataUtility.GetValueByPath, and the
            ' result is appended as returned, with no quoting or escaping added here.
            ret.Append(DataObjectUtility.CDataUtility.GetValueByPath(Me, propertyPath))

            ' A tab separates columns, but none follows the last, matching GetPackageHeader; three
            ' paths give v0<tab>v1<tab>v2.
            If i <> propertyList.Length - 1 Then
                ret.Append(ControlChars.Tab)
            End If
        Next

        Return ret.ToString()

    End Function

    ''' <summary>
    ''' Header for the certificate export; its four columns match the four fields that
    ''' GetSmimePackageDataRecord writes.
    ''' </summary>
    Public Shared Function GetSmimePackageHeader() As String
        Return "AddressType" & ControlChars.Tab & _
                "AddressNo" & ControlChars.Tab & _
                "CertSize" & ControlChars.Tab & _
                "CertData"
    End Function
    '================================================================
    ' Method Name      : SmimeDataをタブ区切り形式で返す
    '                     Program  1  1,031 302C5B50494E007A87
    ' Overview         : 
    Public Function GetSmimePackageDataRecord() As String
        ' Builds one line: the literal "Program", the key number, the certificate size and the
        ' converted certificate data.
        Dim ret As String
        Dim size As Integer = 0
        ' cert and the property tested below hold the same value, so the test decides whether
        ' cert.Length can be read.
        Dim cert As String = Me.SendConfiguration.AddressInfo.CertificationData
        If Not (Me.SendConfiguration.AddressInfo.CertificationData Is Nothing) Then
            ' The certificate text holds two hex characters per byte, so the size is half its
            ' length: 8 characters give 4. The / operator yields a Double, and Convert.ToInt32
            ' rounds halves to even, so 7 characters give 4 and 5 give 2. When the data is
            ' Nothing, the size stays 0.
            size = Convert.ToInt32(cert.Length / 2)
        End If

        ' The size is written as a plain integer, and the hex text goes to
        ' ConvertHexDataToMimeData for the last column, even when it is Nothing.
        ret = "Program" & ControlChars.Tab & Me.KeyNo & ControlChars.Tab & size & ControlChars.Tab &
              DataObjectUtility.CDataUtility.ConvertHexDataToMimeData(cert)

        Return ret

    End Function

End Class

End Namespace
