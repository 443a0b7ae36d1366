' Holds one address-book entry: its serial number, name, search key, frequent-use flag,
' destination, fax settings, reference permissions and kind, serialized to XML under the element
' name "Abbr". Copy clones the entry and Equals compares two entries field by field.
' GetPackageHeader and GetPackageDataRecord turn the entry into a tab-separated package row whose
' columns must stay in step with each other. GetSmimePackageHeader and GetSmimePackageDataRecord
' do the same for the certificate row. EditFlag and the send-mode string drive the family of
' Is/WhatIs helpers that callers use to classify the entry.
Imports System.Xml.Serialization
Imports System.Collections.Specialized
Imports DRADEVIO.bt.psa.v4.DataObjectUtility
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address.Parameter

Namespace Address
''' <summary>
''' アドレス帳の短縮オブジェクトです
''' </summary>
''' <remarks></remarks>
<XmlType("Abbr")> Public Class CAbbr

#Region "Member"
    ''' <summary>
    ''' Kept as a string so a comma-separated list of serial numbers fits; DispAbbrNo only pads it
    ''' when the whole value is numeric.
    ''' </summary>
    Private myAbbrNo As String = "" '短縮シリアルNo(複数ある場合はカンマ区切り)
    Private myName As String = "" '名称
    Private mySearchKey As String = "" '検索キーワード
    ''' <summary>
    ''' Stored as text rather than Boolean, so IsWellUse parses it on read and writes back "True" or
    ''' "False"; Equals compares it case-insensitively.
    ''' </summary>
    Private myWellUse As String = "False" '良く使う登録キー(data上booleanだが設定ソフト上は文字なのでbooleanにはしない)
    ''' <summary>
    ''' Copied and compared, but it has no column in the package row.
    ''' </summary>
    Private myEnableCommunicationSetting As String = "" '通信中表示設定
    ''' <summary>
    ''' Created here so that SetDefault can reset it in place and Copy can call its Copy without a
    ''' null check.
    ''' </summary>
    Private mySendConfiguration As New CSendConfiguration() '送信先設定
    Private myFaxConfiguration As New CFaxConfiguration() 'FAX設定
    ''' <summary>
    ''' A new entry starts as NotRegistered, which IsEntry, IsEdited and IsError all treat as false,
    ''' so IsExist is false until the flag changes.
    ''' </summary>
    Private myEditFlag As EEditFlag = EEditFlag.NotRegistered ' データの状態
    Private myReferLicence As New CReferLicence '参照権限情報
    ''' <summary>
    ''' SetDefault restores this same "Public" value; it is a column of the package row and is
    ''' compared in Equals.
    ''' </summary>
    Private myAddressKind As String = "Public" '宛先種別

    ''' <summary>
    ''' Carries an earlier serial number beside AbbrNo; its property is marked XmlIgnore, so it is
    ''' not serialized, and Copy does not carry it over.
    ''' </summary>
    Private myOldAbbrNo As String = "" ' 短縮シリアルNo（保存用：非保存項目）
    ''' <summary>
    ''' DispAbbrNo pads to this width.
    ''' </summary>
    Public Const LENGTH_NUMBER As Integer = 4 '数字の最大桁数
#End Region

#Region "Public Property"
    ''' <summary>
    ''' 短縮シリアルNo(複数ある場合はカンマ区切り)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property AbbrNo() As String
        Get
            Return Me.myAbbrNo
        End Get
        Set(ByVal value As String)
            Me.myAbbrNo = value
        End Set
    End Property
    ''' <summary>
    ''' 名称
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Name() As String
        Get
            Return Me.myName
        End Get
        Set(ByVal value As String)
            Me.myName = value
        End Set
    End Property
    ''' <summary>
    ''' 検索キーワード
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SearchKey() As String
        Get
            Return Me.mySearchKey
        End Get
        Set(ByVal value As String)
            Me.mySearchKey = value
        End Set
    End Property
    ''' <summary>
    ''' 良く使う登録キー(data上booleanだが設定ソフト上は文字なのでbooleanにはしない)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property WellUse() As String
        Get
            Return Me.myWellUse
        End Get
        Set(ByVal value As String)
            Me.myWellUse = value
        End Set
    End Property
    ''' <summary>
    ''' 通信中表示設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableCommunicationSetting() As String
        Get
            Return Me.myEnableCommunicationSetting
        End Get
        Set(ByVal value As String)
            Me.myEnableCommunicationSetting = value
        End Set
    End Property
    ''' <summary>
    ''' 送信先設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SendConfiguration() As CSendConfiguration
        Get
            Return Me.mySendConfiguration
        End Get
        Set(ByVal value As CSendConfiguration)
            Me.mySendConfiguration = value
        End Set
    End Property
    ''' <summary>
    ''' Fax設定
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FaxConfiguration() As CFaxConfiguration
        Get
            Return Me.myFaxConfiguration
        End Get
        Set(ByVal value As CFaxConfiguration)
            Me.myFaxConfiguration = value
        End Set
    End Property
    ''' <summary>
    ''' データの状態
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EditFlag() As EEditFlag
        Get
            Return Me.myEditFlag
        End Get
        Set(ByVal value As EEditFlag)
            Me.myEditFlag = value
        End Set
    End Property
    ''' <summary>
    ''' 参照権限情報
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ReferLicence() As CReferLicence
        Get
            Return Me.myReferLicence
        End Get
        Set(ByVal value As CReferLicence)
            Me.myReferLicence = value
        End Set
    End Property
#End Region

#Region " Dataオブジェクトを複製する。"
    ''' <summary>
    ''' Dataオブジェクトを複製する。
    ''' </summary>
    ''' <remarks>
    ''' Dataオブジェクトを複製する。
    ''' </remarks>
    Public Function Copy() As CAbbr
        ' The new instance starts with field defaults, so only the properties set below reach the
        ' copy; OldAbbrNo and the two link flags keep "" and False.
        Dim infNew As New CAbbr
        With infNew
            .AbbrNo = Me.AbbrNo
            .EditFlag = Me.EditFlag
            .Name = Me.Name
            .SearchKey = Me.SearchKey
            .WellUse = Me.WellUse
            .EnableCommunicationSetting = Me.EnableCommunicationSetting
            ' The child objects are cloned through their own Copy methods rather than shared, so
            ' changing the copy's send, fax or permission settings leaves this entry untouched.
            .SendConfiguration = Me.SendConfiguration.Copy()
            .FaxConfiguration = Me.FaxConfiguration.Copy()
            .ReferLicence = Me.ReferLicence.Copy()
            .AddressKind = Me.AddressKind
        End With
        Return infNew
    End Function
#End Region
#Region " Dataオブジェクトを比較する。"
    ''' <summary>
    ''' Dataオブジェクトを比較する。
    ''' </summary>
    ''' <param name="objInfo">比較するオブジェクト</param>
    ''' <returns>True ： 一致
    ''' False ： 不一致 </returns>
    ''' <remarks>
    ''' Dataオブジェクトを比較する。
    ''' </remarks>
    Public Function Equals(ByVal objInfo As CAbbr) As Boolean
        ' EditFlag, OldAbbrNo and the link flags are not compared, so two entries that differ only
        ' in edit state still count as equal; the checks stop at the first mismatch.
        With objInfo

            '短縮シリアルNo(複数ある場合はカンマ区切り)
            If Me.AbbrNo.Equals(.AbbrNo) = False Then Return False
            '名称
            If Me.Name.Equals(.Name) = False Then Return False
            '検索キーワード
            If Me.SearchKey.Equals(.SearchKey) = False Then Return False
            '良く使う登録キー(data上booleanだが設定ソフト上は文字なのでbooleanにはしない)
            If Me.WellUse.ToUpper.Equals(.WellUse.ToUpper) = False Then Return False
            '通信中表示設定
            If Me.EnableCommunicationSetting.Equals(.EnableCommunicationSetting) = False Then Return False
            '送信先設定
            If Me.SendConfiguration.Equals(.SendConfiguration) = False Then Return False
            'Fax設定
            If Me.FaxConfiguration.Equals(.FaxConfiguration) = False Then Return False
            '参照権限情報
            If Me.ReferLicence.Equals(.ReferLicence) = False Then Return False
            '宛先種別
            If Me.AddressKind.Equals(.AddressKind) = False Then Return False

        End With

        Return True
    End Function
#End Region


#Region "Function GetKeyString() As String "
    ''' <summary>
    ''' キー情報による文字列取得
    ''' </summary>
    ''' <returns>キー情報による文字列取得</returns>
    ''' <remarks>
    ''' キー情報による文字列取得
    ''' </remarks>
    Public Function GetKeyString() As String

        ' The key is Name, SearchKey and WellUse, each followed by CRLF, then the address info's
        ' own key string. For example "A", "Other", "False" give "A\r\nOther\r\nFalse\r\n" plus
        ' that string.
        Dim sb As New System.Text.StringBuilder

        ' 名称
        sb.Append(Me.Name)
        sb.Append(vbCrLf)
        ' 検索キー
        sb.Append(Me.SearchKey)
        sb.Append(vbCrLf)
        ' 良く使う登録キー
        sb.Append(Me.WellUse)
        sb.Append(vbCrLf)
        sb.Append(Me.SendConfiguration.AddressInfo.GetKeyString)

        Return sb.ToString
    End Function
#End Region


#Region "Static Function GetPackageHeader() As String "
    ''' <summary>
    ''' パッケージファイルのヘッダー取得
    ''' </summary>
    ''' <returns>パッケージファイルのヘッダー取得</returns>
    ''' <remarks>
    ''' パッケージファイルのヘッダー取得
    ''' </remarks>
    Shared m_PackageDataName As New System.Collections.Specialized.StringCollection '省略したいのでShared
    ''' <summary>
    ''' Runs once, before the shared list is first used, so every call to GetPackageHeader sees the
    ''' full set of column names.
    ''' </summary>
    Shared Sub New()
        ' The order of these names must match arPath in GetPackageDataRecord one for one: column i
        ' of the header labels value i of each record, and both lists hold 63 entries.
        m_PackageDataName.Add("AbbrNo")     '"AbbrNo"
        m_PackageDataName.Add("Name")       '"Name"
        m_PackageDataName.Add("SearchKey")  '"SearchKey"
        m_PackageDataName.Add("WellUse")    '"WellUse"
        m_PackageDataName.Add("SendMode")    '"SendMode"
        m_PackageDataName.Add("UseReferLicence")    '"UseReferLicence"
        m_PackageDataName.Add("ReferPossibleLevel")    '"ReferPossibleLevel"
        m_PackageDataName.Add("ReferGroupNo")    '"ReferGroupNo"
        ' From here on the header names differ from the last segment of the matching path, for
        ' example "EMailTo" for EmailMode.ToInfo, so a new column needs a name here and a path
        ' there in the same position.
        m_PackageDataName.Add("EMailTo")    '"ToInfo"
        m_PackageDataName.Add("FTPUser")    '"User"
        m_PackageDataName.Add("FTPChangePassFlg")    '"ChangePassFlg"
        m_PackageDataName.Add("FTPPassword")    '"Password"
        m_PackageDataName.Add("FTPFolder")    'Folder"
        m_PackageDataName.Add("FTPAddress") '"Address"
        m_PackageDataName.Add("FTPPortNo")    '"PortNo"
        m_PackageDataName.Add("FTPProxy")    '"Proxy"
        m_PackageDataName.Add("FTPAnonymous")    '"Anonymous"
        m_PackageDataName.Add("FTPPassive")    '"Passive"
        m_PackageDataName.Add("SMBHost")    '"Host"
        m_PackageDataName.Add("SMBUser")    '"User"
        m_PackageDataName.Add("SMBChangePassFlg")    '"ChangePassFlg"
        m_PackageDataName.Add("SMBPassword")    '"Password"
        m_PackageDataName.Add("SMBFolder")    'Folder"
        m_PackageDataName.Add("BoxName")    '"Name"
        m_PackageDataName.Add("BoxID")    '"BoxID"
        m_PackageDataName.Add("FaxPhoneNumber")    '"PhoneNumber"
        m_PackageDataName.Add("IfaxTo")    '"ToInfo"
        m_PackageDataName.Add("SipFaxPhoneNumber") '"SipFaxPhoneNumber"
        m_PackageDataName.Add("IPAddressFaxHost") '"IPAddressFaxHost"
        m_PackageDataName.Add("IPAddressFaxPortNo") '"IPAddressFaxPortNo"
        m_PackageDataName.Add("SmimeData") '"SmimeData"
        m_PackageDataName.Add("FaxCapability") '"FaxCapability"
        m_PackageDataName.Add("FaxCommLineAuto") '"AutoInfo"
        m_PackageDataName.Add("FaxCommLineLine") '"CommLine"
        m_PackageDataName.Add("FaxOverseas") '"Overseas"
        m_PackageDataName.Add("FaxECM") '"Ecm"
        m_PackageDataName.Add("FaxV34Modem") '"V34Modem"
        m_PackageDataName.Add("FaxCheck") '"Check"
        m_PackageDataName.Add("NetworkFaxModel") '"Model"
        m_PackageDataName.Add("IfaxCapability") '"IfaxCapability"
        m_PackageDataName.Add("Resol200_100") '"Resol200_100"
        m_PackageDataName.Add("Resol200_200") '"Resol200_200"
        m_PackageDataName.Add("Resol400_400") '"Resol400_400"
        m_PackageDataName.Add("Resol600_600") '"Resol600_600"
        m_PackageDataName.Add("FaxOriginalWidth1") '"FaxOriginalWidth1"
        m_PackageDataName.Add("FaxOriginalWidth2") '"FaxOriginalWidth2"
        m_PackageDataName.Add("FaxOriginalWidth3") '"FaxOriginalWidth3"
        m_PackageDataName.Add("Compression_Mh") '"Mh"
        m_PackageDataName.Add("Compression_Mr") '"Mr"
        m_PackageDataName.Add("Compression_Mmr") '"Mmr"
        m_PackageDataName.Add("WebDavUser")  '"User"
        m_PackageDataName.Add("WebDavChangePassFlg")  '"ChangePassFlg"
        m_PackageDataName.Add("WebDavPassword")  '"Password"
        m_PackageDataName.Add("WebDavFolder")  'Folder"
        m_PackageDataName.Add("WebDavAddress")  '"Address"
        m_PackageDataName.Add("WebDavPortNo")  '"PortNo"
        m_PackageDataName.Add("WebDavProxy")  '"Proxy"
        m_PackageDataName.Add("WebDavSsl")  '"Ssl"
        ' These last columns follow WebDav in both lists; appending to both ends keeps existing
        ' column positions unchanged.
        m_PackageDataName.Add("AddressKind")  '"AddressKind"
        m_PackageDataName.Add("ImageType")  '"SendConfiguration.AddressInfo.ImageType"
        m_PackageDataName.Add("IconID")  '"SendConfiguration.AddressInfo.IconID"
        m_PackageDataName.Add("Compression_JpegColor") '"JpegColor"
        m_PackageDataName.Add("Compression_JpegGray") '"JpegGray"
    End Sub

    ''' <summary>
    ''' Joins the shared column names with tabs and puts no tab after the last one; the list is
    ''' filled by the shared constructor, so it is never empty here.
    ''' </summary>
    Public Shared Function GetPackageHeader() As String

        Dim sb As New System.Text.StringBuilder
        Dim index As Integer

        ' The loop stops one short of the end so the last name can be appended without a trailing
        ' tab; with three names this gives "A\tB\tC".
        For index = 0 To m_PackageDataName.Count - 2
            sb.Append(m_PackageDataName(index) & vbTab) ' カラム名
        Next index
        sb.Append(m_PackageDataName(m_PackageDataName.Count - 1)) ' 最後のカラム名

        Return sb.ToString
    End Function
#End Region

#Region "Function GetSmimePackageHeader() As String"
    ''' <summary>
    ''' パッケージファイルのヘッダー取得
    ''' </summary>
    ''' <returns>パッケージファイルのヘッダー取得</returns>
    ''' <remarks>
    ''' パッケージファイルのヘッダー取得
    ''' </remarks>
    Public Shared Function GetSmimePackageHeader() As String

        '住所録は、証明書は１件なので、Type,No,Size,Dataだけ
        Dim sb As String = "AddressType" & vbTab & "AddressNo" & vbTab & "CertSize" & vbTab & "CertData"

        ' The certificate row is a fixed four-column layout that GetSmimePackageDataRecord fills
        ' in the same order: a type label, the serial number, the size and the data.
        Return sb
    End Function
#End Region

#Region "Function GetSmimePackageDataRecord() As String"
    ''' <summary>
    ''' パッケージファイルのSMIMEデータ取得
    ''' </summary>
    ''' <returns>パッケージファイルのSMIMEデータ取得</returns>
    ''' <remarks>
    ''' パッケージファイルのSMIMEデータ取得
    ''' </remarks>
    Public Function GetSmimePackageDataRecord() As String
        ' The size stays 0 when the certificate data is Nothing.
        Dim dataSize As Integer = 0
        Dim sb As String

        ' 証明書データを取得 → HexをMimeに変換
        Dim certHexData As String = Me.SendConfiguration.AddressInfo.CertificationData
        If (Me.SendConfiguration.AddressInfo.CertificationData IsNot Nothing) Then
            ' The hex text has two characters per byte, so the byte count is half its length; for
            ' example 10 hex characters give a size of 5.
            dataSize = Convert.ToInt32(certHexData.Length / 2)
        End If

        ' The first column is always the literal "Abbr", then AbbrNo, the byte count and the
        ' certificate converted from hex by CDataUtility, joined with tabs to match
        ' GetSmimePackageHeader.
        sb = "Abbr" & vbTab & _
    Me.AbbrNo & vbTab & _
    dataSize & vbTab & _
    CDataUtility.ConvertHexDataToMimeData(certHexData)

        Return sb
    End Function
#End Region

#Region "Function GetPackageDataRecord() As String "
    ''' <summary>
    ''' パッケージファイルのデータ取得
    ''' </summary>
    ''' <returns>パッケージファイルのデータ取得</returns>
    ''' <remarks>
    ''' パッケージファイルのデータ取得
    ''' </remarks>
    Public Function GetPackageDataRecord() As String
        ' Builds one tab-separated record whose values line up with the column names of
        ' GetPackageHeader.
        Dim sb As New System.Text.StringBuilder
        Dim Path As String
        ' Each path is a dotted chain of property names starting from this entry, for example
        ' SendConfiguration.AddressInfo.SendMode; the position of a path decides its column.
        Dim arPath() As String = New String() { _
                                                "AbbrNo", _
                                                "Name", _
                                                "SearchKey", _
                                                "WellUse", _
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
                                                "SendConfiguration.AddressInfo.SipFaxMode.PhoneNumber", _
                                                "SendConfiguration.AddressInfo.IPAddressFaxMode.Host", _
                                                "SendConfiguration.AddressInfo.IPAddressFaxMode.PortNo", _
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
                                                "SendConfiguration.AddressInfo.WebDavMode.User", _
                                                "SendConfiguration.AddressInfo.WebDavMode.ChangePassFlg", _
                                                "SendConfiguration.AddressInfo.WebDavMode.Password", _
                                                "SendConfiguration.AddressInfo.WebDavMode.Folder", _
                                                "SendConfiguration.AddressInfo.WebDavMode.Address", _
                                                "SendConfiguration.AddressInfo.WebDavMode.PortNo", _
                                                "SendConfiguration.AddressInfo.WebDavMode.Proxy", _
                                                "SendConfiguration.AddressInfo.WebDavMode.Ssl", _
                                                "AddressKind", _
                                                "SendConfiguration.AddressInfo.ImageType", _
                                                "SendConfiguration.AddressInfo.IconID", _
                                                "FaxConfiguration.IfaxMode.Capability.Compression.JpegColor", _
                                                "FaxConfiguration.IfaxMode.Capability.Compression.JpegGray" _
                                            }

        Dim index As Integer

        ' Each path is looked up through CDataUtility.GetValueByPath and the result appended, so a
        ' renamed property breaks only the path that names it, not the shape of the row.
        For index = 0 To arPath.Length - 1
            Path = arPath(index)
            sb.Append(CDataUtility.GetValueByPath(Me, Path))
            ' A tab goes between values but not after the last one, matching the header so that
            ' both split into the same number of columns.
            If index <> arPath.Length - 1 Then
                sb.Append(vbTab)
            End If
        Next

        Return sb.ToString
    End Function
#End Region

#Region "Sub SetDefault(ByVal _DoInit As Boolean)"
    ''' <summary>
    ''' デフォルト設定
    ''' </summary>
    ''' <param name="_DoInit">初期化するかどうか</param>
    ''' <remarks>
    ''' デフォルト設定
    ''' </remarks>
    Public Sub SetDefault(ByVal _DoInit As Boolean)
        ' With _DoInit False the serial number and edit state survive, so an entry can be cleared
        ' of its contents while keeping its identity and status; with True it goes back to
        ' NotRegistered.
        If _DoInit Then
            Me.myAbbrNo     = "" '短縮シリアルNo(複数ある場合はカンマ区切り)
            Me.myEditFlag   = EEditFlag.NotRegistered ' データの状態
        End If

        Me.myName = "" '名称
        ' The default search key here is "Other", while a freshly constructed entry starts with
        ' "".
        Me.mySearchKey = "Other" '検索キーワード
        Me.myWellUse = "False" '良く使う登録キー(data上booleanだが設定ソフト上は文字なのでbooleanにはしない)
        Me.myEnableCommunicationSetting = "" '通信中表示設定
        ' The child objects are reset in place instead of being replaced, so any caller holding a
        ' reference to them sees the reset.
        Me.mySendConfiguration.SetDefault() '送信先設定
        Me.myFaxConfiguration.SetDefault() 'FAX設定
        Me.myReferLicence.SetDefault() '参照権限設定
        Me.myAddressKind = "Public" '宛先種別

        ' OldAbbrNo is cleared whatever the value of _DoInit.
        Me.OldAbbrNo = "" ' 短縮シリアルNo（保存用：非保存項目）

    End Sub
#End Region

#Region "Public Property OldAbbrNo As String "
    ''' <summary> 短縮シリアルNo（保存用：非保存項目）を取得・設定します。</summary>
    <XmlIgnore()> _
    Public Property OldAbbrNo() As String
        Get
            Return Me.myOldAbbrNo
        End Get
        Set(ByVal Value As String)
            Me.myOldAbbrNo = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' 表示用の短縮番号を取得します
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <XmlIgnore()> _
    Public ReadOnly Property DispAbbrNo() As String
        Get
            ' A numeric value is padded to four digits, so "7" becomes "0007"; a longer value is
            ' not cut, so "12345" stays as it is. A value that is not numeric, including "", gives
            ' "".
            If IsNumeric(Me.myAbbrNo) Then
                Return Me.myAbbrNo.PadLeft(LENGTH_NUMBER, "0"c)
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' A Boolean view over the WellUse text, kept out of the XML so that only the string form is
    ''' serialized.
    ''' </summary>
    <XmlIgnore()> _
    Public Property IsWellUse() As Boolean
        Get
            ' Nothing or "" counts as False before CBool runs, so an unset value reads as not
            ' often used.
            If Me.myWellUse Is Nothing OrElse "".Equals(Me.myWellUse) Then
                Return False
            Else
                ' CBool accepts "True" or "False" in any case and numeric text, with zero meaning
                ' False; any other text makes it throw InvalidCastException.
                Return CBool(Me.myWellUse)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' CStr of a Boolean gives "True" or "False", so a value written here always parses on
            ' the next read.
            Me.myWellUse = CStr(Value)
        End Set
    End Property

    ''' <summary>
    ''' True for entries that hold registered data: Modified, Appended or Registered. Deleted and
    ''' the error states do not count.
    ''' </summary>
    Public Function IsEntry() As Boolean
        Select Case Me.myEditFlag
            Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Registered
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' True for entries with pending changes: Modified, Appended or Deleted. Registered is not
    ''' counted, so an unchanged saved entry is not edited.
    ''' </summary>
    Public Function IsEdited() As Boolean
        Select Case Me.myEditFlag
            Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' True only for OnError and OnErrorDuplicate.
    ''' </summary>
    Public Function IsError() As Boolean
        Select Case Me.myEditFlag
            Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                Return True
            Case Else
                Return False
        End Select
    End Function
    ''' <summary>
    ''' An entry exists when it is registered or in error, so Deleted and NotRegistered give False;
    ''' Or evaluates both calls, which is harmless because neither has side effects.
    ''' </summary>
    Public Function IsExist() As Boolean
        Return Me.IsEntry() Or Me.IsError()
    End Function

    ''' <summary>
    ''' The three box variants, Box, BoxBody and BoxFiery, are grouped so that callers need not test
    ''' each one.
    ''' </summary>
    Public Function IsSendModeTypeBox() As Boolean
        Select Case Me.WhatIsMySendMode
            Case SendModeType.Box, _
            SendModeType.BoxBody, _
            SendModeType.BoxFiery
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Maps the send-mode text of the address info onto SendModeType. An empty string gives
    ''' NotRegistered, which is distinct from the text "None".
    ''' </summary>
    Public Function WhatIsMySendMode() As CEnumDefine.SendModeType
        Select Case Me.mySendConfiguration.AddressInfo.SendMode
            Case "Email"
                Return CEnumDefine.SendModeType.Email
            Case "Ftp"
                Return CEnumDefine.SendModeType.Ftp
            Case "Smb"
                Return CEnumDefine.SendModeType.Smb
            Case "Fax"
                Return CEnumDefine.SendModeType.Fax
            Case "Box"
                Return CEnumDefine.SendModeType.Box
            Case "Ifax"
                Return CEnumDefine.SendModeType.Ifax
            Case "Abbr"
                Return CEnumDefine.SendModeType.Abbr
            Case "GroupAbbr"
                Return CEnumDefine.SendModeType.GroupAbbr
            Case "UniversalSend"
                Return CEnumDefine.SendModeType.UniversalSend
            Case "None"
                Return CEnumDefine.SendModeType.None
            Case ""
                Return CEnumDefine.SendModeType.NotRegistered
            Case "BoxBody"
                Return CEnumDefine.SendModeType.BoxBody
            Case "BoxFiery"
                Return CEnumDefine.SendModeType.BoxFiery
            Case "SipFax"
                Return CEnumDefine.SendModeType.SipFax
            Case "IPAddressFax"
                Return CEnumDefine.SendModeType.IPAddressFax
            Case "WebDav"
                Return CEnumDefine.SendModeType.WebDav
        End Select
    End Function

    ''' <summary>
    ''' Reads the SendGroup of the send configuration, not the send mode; any value other than
    ''' "Scan" or "Fax", including "", gives DoNotCare.
    ''' </summary>
    Public Function WhatIsMySendGroup() As CEnumDefine.SendGroupType
        Select Case Me.mySendConfiguration.SendGroup
            Case "Scan"
                Return CEnumDefine.SendGroupType.Scan
            Case "Fax"
                Return CEnumDefine.SendGroupType.Fax
            Case Else
                Return CEnumDefine.SendGroupType.DoNotCare
        End Select
    End Function

    ''' <summary>
    ''' True only when WhatIsMySendGroup gives Scan; DoNotCare gives False here and in
    ''' IsSendGroupFax.
    ''' </summary>
    Public Function IsSendGroupScan() As Boolean
        If WhatIsMySendGroup() = CEnumDefine.SendGroupType.Scan Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function IsSendGroupFax() As Boolean
        If WhatIsMySendGroup() = CEnumDefine.SendGroupType.Fax Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the model text of the network fax settings and maps "Monochrome" and "Color" onto
    ''' TargetModelType.
    ''' </summary>
    Public Function WhatIsMyTargetModel() As CEnumDefine.TargetModelType
        Select Case Me.myFaxConfiguration.NetworkFaxMode.Model
            Case "Monochrome"
                Return CEnumDefine.TargetModelType.Monochrome
            Case "Color"
                Return CEnumDefine.TargetModelType.Color
        End Select
    End Function
#Region "AddressKind"
    ''' <summary> 宛先種別を取得・設定します。</summary>
    Public Property AddressKind() As String
        Get
            Return Me.myAddressKind
        End Get
        Set(ByVal Value As String)
            Me.myAddressKind = Value
        End Set
    End Property
#End Region

#Region "public property IsLinkedToTsi() "
    ''' <summary>
    ''' Runtime-only flag: it is marked XmlIgnore, and Copy, Equals and SetDefault leave it alone,
    ''' so it has to be set again on copies.
    ''' </summary>
    Private m_IsLinkedToTsi As Boolean
    ''' <summary> TSIに関連付けされているかどうか</summary>
    <XmlIgnore()> _
    Public Property IsLinkedToTsi() As Boolean
        Get
            Return Me.m_IsLinkedToTsi
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsLinkedToTsi = Value
        End Set
    End Property
#End Region
#Region "public property IsLinkedToForward() "
    ''' <summary>
    ''' Like the TSI flag, this is not serialized, copied, compared or reset by SetDefault.
    ''' </summary>
    Private m_IsLinkedToForward As Boolean
    ''' <summary> 自動転送先に関連付けされているかどうか</summary>
    <XmlIgnore()> _
    Public Property IsLinkedToForward() As Boolean
        Get
            Return Me.m_IsLinkedToForward
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsLinkedToForward = Value
        End Set
    End Property
#End Region

End Class
End Namespace
