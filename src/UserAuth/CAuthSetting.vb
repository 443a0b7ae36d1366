' Holds a device's user-authentication setting as five sub-objects: common mode, authentication
' mode, track mode, public-user setting and user-and-track. Copy and Equals each delegate to the
' matching method of every part. XML-ignored properties classify the pair of strings
' AuthMode.AuthType and TrackMode.TrackType into a detailed mode, a simplified mode and a
' simplified track mode, and the simplified track mode is derived from the simplified mode.
' TrackWithAuthentication exposes one track variant as a "True"/"False" string. A shared
' constructor fills two ordered column-name lists. The shared header functions join those lists
' with tabs, and the instance record functions emit tab-separated rows in the same column order.
Option Explicit On
Option Strict On

Imports System.Collections.Specialized
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.UserAuth.Parameter

Namespace UserAuth
    ''' <summary>
    ''' ユーザー認証設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute("AuthSetting")> _
    Public Class CAuthSetting

        ''' <summary>ユーザー認証モード</summary>
        Public Enum EAuthMode
            ''' <summary>
            ''' Produced only by AuthenticateMode, which maps each accepted AuthType/TrackType pair
            ''' to one member; any pair it does not list yields ErrorMode.
            ''' </summary>
            None                           ' なし                     
            Device                         ' UserAuthentication:デバイス
            Server                         ' UserAuthentication:サーバー
            DeviceTrack                    ' UserAuthentication:デバイス,Track:ON/アカウント/パスワード
            DeviceTrackWith                ' UserAuthentication:デバイス,Track:ON/パスワード
            ServerTrack                    ' UserAuthentication:サーバー,Track:ON/アカウント/パスワード
            ServerTrackWith                ' UserAuthentication:サーバー,Track:ON/パスワード
            TrackAccount                   ' Track:ON/アカウント/パスワード (認証モードなし)
            TrackPasswordOnly              ' Track:ONパスワード (認証モードなし)
            MiddleServer                   ' 指定サーバーで認証(UserAuthentication:指定サーバー)
            ErrorMode                      ' エラーモード
        End Enum

        ''' <summary>
        ''' Produced by SimpleAuthenticateMode, which merges Device and Server authentication into
        ''' UserAuth and both account-based track types under them into UserAuthAndTrack.
        ''' </summary>
        Public Enum EAuthModeSimple
            None                           ' なし                     
            UserAuth                       ' UserAuthentication:デバイス
            UserAuthAndTrack               ' UserAuthentication:デバイス,Track:ON/アカウント/パスワード
            TrackAccount                   ' Track:ON/アカウント/パスワード (認証モードなし)
            TrackPasswordOnly              ' Track:ONパスワード (認証モードなし)
            MiddleServer                   ' 指定サーバーで認証(UserAuthentication:指定サーバー)
            ErrorMode                      ' エラーモード
        End Enum

        ''' <summary>
        ''' Returned by SimpleTrackMode, which derives it from SimpleAuthenticateMode rather than
        ''' from TrackType directly.
        ''' </summary>
        Public Enum ETrackModeSimple
            None
            Account
            Password
        End Enum

        ''' <summary>データの状態（追加、編集、変更なし）</summary>
        Private myEditFlag As EEditFlag = EEditFlag.Registered
        ''' <summary>
        ''' Copy carries this flag over, but Equals never compares it, so two settings that differ
        ''' only in edit state compare equal; IsError and IsEdited read the backing field.
        ''' </summary>
        Public Property EditFlag() As EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal Value As EEditFlag)
                myEditFlag = Value
            End Set
        End Property

        ''' <summary>
        ''' Each sub-object field starts as a new instance so that Copy, Equals and the derived
        ''' properties can dereference it at once; assigning Nothing through a setter makes those
        ''' calls throw NullReferenceException.
        ''' </summary>
        Private myCommonMode As New CCommonMode()
        Public Property CommonMode() As CCommonMode
            Get
                Return myCommonMode
            End Get
            Set(ByVal value As CCommonMode)
                myCommonMode = value
            End Set
        End Property

        Private myAuthMode As New CAuthMode()
        Public Property AuthMode() As CAuthMode
            Get
                Return myAuthMode
            End Get
            Set(ByVal value As CAuthMode)
                myAuthMode = value
            End Set
        End Property

        Private myTrackMode As New CTrackMode()
        Public Property TrackMode() As CTrackMode
            Get
                Return myTrackMode
            End Get
            Set(ByVal value As CTrackMode)
                myTrackMode = value
            End Set
        End Property

        Private myPublicUserSetting As New CAuthUserSetting()
        Public Property PublicUserSetting() As CAuthUserSetting
            Get
                Return myPublicUserSetting
            End Get
            Set(ByVal value As CAuthUserSetting)
                myPublicUserSetting = value
            End Set
        End Property

        Private myUserAndTrack As New CUserAndTrack()
        Public Property UserAndTrack() As CUserAndTrack
            Get
                Return myUserAndTrack
            End Get
            Set(ByVal value As CUserAndTrack)
                myUserAndTrack = value
            End Set
        End Property

        ''' <summary>
        ''' Builds a new instance, copies EditFlag by value and fills each of the five parts with
        ''' the result of that part's own Copy rather than sharing the same reference.
        ''' </summary>
        Public Function Copy() As CAuthSetting
            Dim retobj As New CAuthSetting
            With retobj
                .EditFlag = Me.EditFlag
                .CommonMode = Me.CommonMode.Copy()
                .AuthMode = Me.AuthMode.Copy()
                .TrackMode = Me.TrackMode.Copy()
                .PublicUserSetting = Me.PublicUserSetting.Copy()
                .UserAndTrack = Me.UserAndTrack.Copy()
            End With
            Return retobj
        End Function

        ''' <summary>
        ''' Compares the five parts in declaration order through their own Equals and returns at the
        ''' first mismatch; EditFlag is skipped. objInfo must not be Nothing, because the With block
        ''' dereferences it. As an Overloads taking CAuthSetting, it is chosen only when the
        ''' argument's static type is CAuthSetting; a call through Object uses the inherited Equals
        ''' instead.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAuthSetting) As Boolean
            With objInfo
                ' ＊メンバー数だけ比較するようにすること＊
                If Not CommonMode.Equals(.CommonMode) Then
                    Return False
                End If
                If Not AuthMode.Equals(.AuthMode) Then
                    Return False
                End If
                If Not TrackMode.Equals(.TrackMode) Then
                    Return False
                End If
                If Not PublicUserSetting.Equals(.PublicUserSetting) Then
                    Return False
                End If
                If Not UserAndTrack.Equals(.UserAndTrack) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>Common/Track With Authentication 設定</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property TrackWithAuthentication() As String
            Get
                ' "True" only when AuthType is anything but "None" and TrackType is
                ' "OnWithUserAuthentication"; for example, AuthType "Device" with TrackType
                ' "AccountPassword" gives "False".
                If Not AuthMode.AuthType.Equals("None") Then
                    If TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                        Return Boolean.TrueString
                    Else
                        Return Boolean.FalseString
                    End If
                Else
                    Return Boolean.FalseString
                End If
            End Get
            Set(ByVal Value As String)
                ' Writes are ignored while AuthType is "None", leaving TrackType untouched.
                If AuthMode.AuthType.Equals("None") Then
                    Return
                End If
                ' Track off or password-only is left as is; any other track type is overwritten
                ' with one of the two account-based types, so this setter only switches between
                ' "OnWithUserAuthentication" and "AccountPassword".
                If TrackMode.TrackType.Equals("None") OrElse TrackMode.TrackType.Equals("Password") Then
                    Return
                End If

                ' Convert.ToBoolean accepts "True"/"False" without regard to case or surrounding
                ' spaces, converts Nothing to False and throws FormatException for any other text,
                ' in which case TrackType is left unchanged.
                If Convert.ToBoolean(Value) Then
                    TrackMode.TrackType = "OnWithUserAuthentication"
                Else
                    TrackMode.TrackType = "AccountPassword"
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property IsTrackWithAuthentication() As Boolean
            Get
                ' The getter returns only Boolean.TrueString or Boolean.FalseString, so CBool
                ' always succeeds here.
                Return CBool(Me.TrackWithAuthentication)
            End Get
        End Property

        ''' <summary>認証モード取得用プロパティ</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property AuthenticateMode() As EAuthMode
            Get
                ' Two-level lookup: AuthType picks the branch and TrackType the variant.
                ' "Password" is accepted only under AuthType "None", and
                ' "OnWithUserAuthentication" only under "Device" or "Server". For example,
                ' "Device" + "Password" gives ErrorMode, and "None" + "OnWithUserAuthentication"
                ' also gives ErrorMode.
                Select Case AuthMode.AuthType
                    Case "None"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthMode.None
                            Case "AccountPassword"
                                Return EAuthMode.TrackAccount
                            Case "Password"
                                Return EAuthMode.TrackPasswordOnly
                            Case Else
                                Return EAuthMode.ErrorMode
                        End Select
                    Case "Device"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthMode.Device
                            Case "AccountPassword"
                                Return EAuthMode.DeviceTrack
                            Case "OnWithUserAuthentication"
                                Return EAuthMode.DeviceTrackWith
                            Case Else
                                Return EAuthMode.ErrorMode
                        End Select
                    Case "Server"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthMode.Server
                            Case "AccountPassword"
                                Return EAuthMode.ServerTrack
                            Case "OnWithUserAuthentication"
                                Return EAuthMode.ServerTrackWith
                            Case Else
                                Return EAuthMode.ErrorMode
                        End Select
                    ' "MiddleServer" ignores TrackType entirely, so any track value maps to
                    ' MiddleServer.
                    Case "MiddleServer"
                        Return EAuthMode.MiddleServer
                    Case Else
                        Return EAuthMode.ErrorMode
                End Select
            End Get
        End Property

        ''' <summary>トラックモード取得用プロパティ</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property SimpleTrackMode() As ETrackModeSimple
            Get
                ' Because this goes through the simplified mode, a password-only track under
                ' Device or Server authentication maps to ErrorMode and reports None. Both
                ' account-based track types under authentication report Account.
                Select Case Me.SimpleAuthenticateMode
                    Case EAuthModeSimple.ErrorMode
                        Return ETrackModeSimple.None
                    Case EAuthModeSimple.None
                        Return ETrackModeSimple.None
                    Case EAuthModeSimple.TrackAccount
                        Return ETrackModeSimple.Account
                    Case EAuthModeSimple.TrackPasswordOnly
                        Return ETrackModeSimple.Password
                    Case EAuthModeSimple.UserAuth
                        Return ETrackModeSimple.None
                    Case EAuthModeSimple.UserAuthAndTrack
                        Return ETrackModeSimple.Account
                End Select
                ' Reached for MiddleServer, which has no case above, so a middle-server setting
                ' always reports no track mode.
                Return ETrackModeSimple.None
            End Get
        End Property

        ''' <summary>認証モード取得用プロパティ</summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property SimpleAuthenticateMode() As EAuthModeSimple
            Get
                ' Same table as AuthenticateMode with Device and Server merged. For example,
                ' "Server" + "OnWithUserAuthentication" and "Device" + "AccountPassword" both give
                ' UserAuthAndTrack, while "Device" + "None" and "Server" + "None" both give
                ' UserAuth.
                Select Case AuthMode.AuthType
                    Case "None"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthModeSimple.None
                            Case "AccountPassword"
                                Return EAuthModeSimple.TrackAccount
                            Case "Password"
                                Return EAuthModeSimple.TrackPasswordOnly
                            Case Else
                                Return EAuthModeSimple.ErrorMode
                        End Select
                    Case "Device"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthModeSimple.UserAuth
                            Case "AccountPassword"
                                Return EAuthModeSimple.UserAuthAndTrack
                            Case "OnWithUserAuthentication"
                                Return EAuthModeSimple.UserAuthAndTrack
                            Case Else
                                Return EAuthModeSimple.ErrorMode
                        End Select
                    Case "Server"
                        Select Case TrackMode.TrackType
                            Case "None"
                                Return EAuthModeSimple.UserAuth
                            Case "AccountPassword"
                                Return EAuthModeSimple.UserAuthAndTrack
                            Case "OnWithUserAuthentication"
                                Return EAuthModeSimple.UserAuthAndTrack
                            Case Else
                                Return EAuthModeSimple.ErrorMode
                        End Select
                    Case "MiddleServer"
                        Return EAuthModeSimple.MiddleServer
                    Case Else
                        Return EAuthModeSimple.ErrorMode
                End Select
            End Get
        End Property

        ''' <summary>認証モード設定時に同じ認証モードかを調べる</summary>
        Public Function IsSameAuthMode(ByVal target As CAuthSetting) As Boolean
            ' Identical AuthType and TrackType strings always count as the same mode.
            If AuthMode.AuthType.Equals(target.AuthMode.AuthType) AndAlso _
               TrackMode.TrackType.Equals(target.TrackMode.TrackType) Then
                Return True
            End If
            ' Otherwise the settings still match when this one has an authentication type other
            ' than "None" or "MiddleServer" with an account-based track, and the target has any
            ' type but "None" with an account-based track. For example, "Device"+"AccountPassword"
            ' against "Server"+"OnWithUserAuthentication" returns True. The target may be
            ' "MiddleServer" here while this instance may not, so swapping the two settings can
            ' change the result. The non-short-circuit And evaluates both comparisons.
            If Not AuthMode.AuthType.Equals("None") And Not AuthMode.AuthType.Equals("MiddleServer") Then
                If TrackMode.TrackType.Equals("AccountPassword") OrElse TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                    If Not target.AuthMode.AuthType.Equals("None") Then
                        If target.TrackMode.TrackType.Equals("AccountPassword") OrElse _
                           target.TrackMode.TrackType.Equals("OnWithUserAuthentication") Then
                            Return True
                        End If
                    End If
                End If
            End If
            Return False
        End Function

        Public Function IsSameAuthModeForDetailWrite(ByVal target As CAuthSetting) As Boolean
            ' Coarser than IsSameAuthMode: equal simplified modes suffice. So "Device" and
            ' "Server" without track match, and any two combinations that both fall to ErrorMode
            ' also match.
            If SimpleAuthenticateMode = target.SimpleAuthenticateMode Then
                Return True
            End If
            Return False
        End Function

        ''' <summary>エラー判定を行う</summary>
        Public Function IsError() As Boolean
            ' Only the two error flags count; every other edit state, including Modified, returns
            ' False.
            Select Case myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>編集判定を行う</summary>
        Public Function IsEdited() As Boolean
            ' Only Modified counts as edited; Appended, Deleted, Registered and error flags all
            ' return False.
            Select Case myEditFlag
                Case EEditFlag.Modified
                    Return True
                Case Else
                    Return False
            End Select
        End Function

#Region "#### PACKAGE関連追加分(2008.04.09) ####"

        ' PACKAGEインポート/エクスポート時固定ヘッダー出力用
        Private Shared m_PackageDataName As StringCollection = New StringCollection
        ' PACKAGEインポート/エクスポート時サーバー情報以外のデータ項目名
        Private Shared m_PackageDataExServerName As StringCollection = New StringCollection

        ''' <summary>
        ''' PACKAGEエクスポート時ヘッダー項目リスト作成処理
        ''' </summary>
        Shared Sub New()
            '----- PACKAGE書き込み処理(固定項目(サーバー関連以外))-----
            m_PackageDataName.Add("LimitAction")            ' 制限時の動作               AuthSetting
            ' The order of these additions is the header column order and must stay aligned with
            ' the append order in GetPackageDataRecord. The list holds 25 names, matching that
            ' record's 25 fields.
            m_PackageDataName.Add("NoAuthPrintOn")          ' 未認証印刷許可             AuthSetting
            m_PackageDataName.Add("NoAuthPullScanOn")       ' 未認証スキャン受信許可           AuthSetting
            m_PackageDataName.Add("LogOutSetting")          ' ログアウト設定             AuthSetting
            m_PackageDataName.Add("LogOutDisplaySetting")   ' ログアウトディスプレイ表示設定       AuthSetting
            m_PackageDataName.Add("AuthType")               ' ユーザー認証モード           AuthSetting
            m_PackageDataName.Add("ListOn")                 ' 認証対象表示設定           AuthSetting
            m_PackageDataName.Add("AssignedAuthUser")       ' 認証ユーザー               AuthSetting
            m_PackageDataName.Add("PublicUser")             ' パブリックユーザー許可           AuthSetting
            m_PackageDataName.Add("PublicUserDefaultLogin") ' パブリックユーザーでの操作開始の有効設定  AuthSetting
            m_PackageDataName.Add("BoxAdmin")               ' BoxAdmin操作を許可          AuthSetting
            m_PackageDataName.Add("Copy")                   ' コピー機能                 AuthSetting
            m_PackageDataName.Add("Scan")                   ' スキャン機能               AuthSetting
            m_PackageDataName.Add("PrintSend")              ' プリント/Sendファンクション       AuthSetting
            m_PackageDataName.Add("Fax")                    ' Faxファンクション             AuthSetting
            m_PackageDataName.Add("Box")                    ' Boxファンクション             AuthSetting
            m_PackageDataName.Add("Print")                  ' プリントファンクション           AuthSetting
            m_PackageDataName.Add("ScanToUsb")              ' USBメモリー内にスキャン         AuthSetting
            m_PackageDataName.Add("AddressManualInput")     ' 手動アドレス入力機能          AuthSetting
            m_PackageDataName.Add("WebBrowser")             ' Webブラウザー機能           AuthSetting
            m_PackageDataName.Add("EnableHomeAddress")      ' ログインユーザーの宛先を使う       AuthSetting
            m_PackageDataName.Add("SendAddressLimit")       ' 宛先制限                   AuthSetting
            m_PackageDataName.Add("TrackType")              ' TrackType             TrackMode
            m_PackageDataName.Add("ColorManage")            ' カラーマネージメント            UserAndTrack
            m_PackageDataName.Add("ReusableTime")           ' 再認証間隔                 ServerSetting/ActiveDirectoryTicket

            '----- PACKAGE書き込み処理(各サーバーに関わる項目)-----
            m_PackageDataExServerName.Add("DefaultServer")              ' プライマリサーバー         ServerSetting
            ' The server list holds 16 names, matching the 16 tab-separated fields
            ' GetPackageDataExServerRecord writes for each server. The DefaultServer column
            ' carries "True"/"False", and AuthServerIndex carries the entry's Index.
            m_PackageDataExServerName.Add("AuthServerIndex")            ' サーバーインデックス
            m_PackageDataExServerName.Add("AuthServerName")             ' サーバー名               AuthenticationServerInfo
            m_PackageDataExServerName.Add("AuthServerType")             ' サーバータイプ           AuthenticationServerInfo
            m_PackageDataExServerName.Add("ActiveDirectoryDomain")      ' マイクロソフトドメイン   ActiveDirectory
            m_PackageDataExServerName.Add("NtlmDomain")                 ' Ntlmドメイン             Ntlm
            m_PackageDataExServerName.Add("NdsTree")                    ' NdsTree            Nds
            m_PackageDataExServerName.Add("NdsContext")                 ' NdsContext         Nds
            m_PackageDataExServerName.Add("LdapServerAddress")          ' サーバーアドレス         LdapInfo
            m_PackageDataExServerName.Add("LdapSslOn")                  ' デフォルトSSL設定          LdapInfo
            m_PackageDataExServerName.Add("LdapPortNo")                 ' ポート番号               LdapInfo
            m_PackageDataExServerName.Add("LdapSslPortNo")              ' SSLポート番号            LdapInfo
            m_PackageDataExServerName.Add("LdapAuthMethod")             ' 認証方法                 LdapInfo
            m_PackageDataExServerName.Add("LdapTimeOut")                ' サーチタイムアウト         LdapInfo
            m_PackageDataExServerName.Add("LdapSearchBase")             ' サーチベース             LdapInfo
            m_PackageDataExServerName.Add("LdapSearchAttribute")        ' サーチアトリビュート       LdapInfo
        End Sub

        ''' <summary>
        ''' PACKAGE情報ヘッダーセット処理（サーバー情報以外）
        ''' </summary>
        ''' <returns>固定ヘッダー行情報（サーバー情報以外）</returns>
        Public Shared Function GetPackageHeader() As String
            ' Appends every name but the last with a trailing tab, then the last alone, so names
            ' A, B, C give "A<TAB>B<TAB>C". The shared constructor must have filled the list,
            ' since with zero entries Item(-1) throws.
            Dim headerLine As New System.Text.StringBuilder
            Dim intCnt As Integer
            For intCnt = 0 To m_PackageDataName.Count - 2
                headerLine.Append(m_PackageDataName(intCnt) & vbTab)
            Next
            headerLine.Append(m_PackageDataName.Item(m_PackageDataName.Count - 1))
            Return headerLine.ToString
        End Function

        ''' <summary>
        ''' PACKAGE情報ヘッダーセット処理（サーバー情報）
        ''' </summary>
        ''' <returns>固定ヘッダー行情報（サーバー情報）</returns>
        Public Shared Function GetPackageExServerHeader() As String
            ' Same tab-joining as GetPackageHeader, applied to the 16 server column names.
            Dim headerLine As New System.Text.StringBuilder
            Dim intCnt As Integer
            For intCnt = 0 To m_PackageDataExServerName.Count - 2
                headerLine.Append(m_PackageDataExServerName(intCnt) & vbTab)
            Next
            headerLine.Append(m_PackageDataExServerName.Item(m_PackageDataExServerName.Count - 1))
            Return headerLine.ToString
        End Function

        ''' <summary>
        ''' データ情報文字列編集処理（サーバー情報以外）
        ''' </summary>
        ''' <returns>CSVで書き込みするデータの1行分（サーバー情報以外）</returns>
        Public Function GetPackageDataRecord() As String
            'データの編集
            Dim strLine As New System.Text.StringBuilder()

            ' Values are appended in the same order as m_PackageDataName, each followed by a tab
            ' except the last, so the row lines up column for column with GetPackageHeader. String
            ' concatenation with & turns a Nothing string into an empty field.
            strLine.Append(Me.CommonMode.LimitAction & vbTab)              '(1)	制限時の動作 
            strLine.Append(Me.CommonMode.NoAuthPrintOn & vbTab)            '(2)	未認証印刷許可 
            strLine.Append(Me.CommonMode.NoAuthPullScanOn & vbTab)         '(3)	未認証スキャン受信許可 
            strLine.Append(Me.CommonMode.LogOutSetting & vbTab)            '(4)	ログアウト設定 
            strLine.Append(Me.CommonMode.LogoutDisplaySetting & vbTab)     '(5)	ログアウトディスプレイ表示設定 
            strLine.Append(Me.AuthMode.AuthType & vbTab)                   '(6)	ユーザー認証モード 
            strLine.Append(Me.AuthMode.ListOn & vbTab)                     '(7)	認証対象表示設定 
            ' An unset, empty or "0" assigned-user value is written as "1"; any other text is
            ' written unchanged.
            If Me.AuthMode.AssignedAuthUser Is Nothing OrElse _
                Me.AuthMode.AssignedAuthUser.Length = 0 OrElse _
                Me.AuthMode.AssignedAuthUser = "0" Then
                strLine.Append("1" & vbTab)                                '(8)	認証ユーザー 
            Else
                strLine.Append(Me.AuthMode.AssignedAuthUser & vbTab)       '(8)	認証ユーザー 
            End If
            ' Without authentication, the public-user column is forced to "False" whatever
            ' PublicUser holds; with any other AuthType, PublicUser is written as is.
            If AuthMode.AuthType = "None" Then                             '(9)	パブリックユーザー許可 
                strLine.Append(Boolean.FalseString & vbTab)
            Else
                strLine.Append(Me.AuthMode.PublicUser & vbTab)
            End If
            strLine.Append(Me.AuthMode.PublicUserDefaultLogin & vbTab)     '(10)	パブリックユーザーでの操作開始の有効設定 
            strLine.Append(Me.AuthMode.BoxAdmin & vbTab)                   '(11)	BoxAdmin操作を許可 
            ' The nine function-limit columns, from copy through web browser, all come from the
            ' public user's FunctionLimit.
            Dim objFunctionLimit As CFunctionLimit = Me.PublicUserSetting.FunctionLimit
            strLine.Append(objFunctionLimit.EnableCopy & vbTab)            '(12)	コピー機能 
            strLine.Append(objFunctionLimit.EnableScan & vbTab)            '(13)	スキャン機能 
            strLine.Append(objFunctionLimit.EnablePrintSend & vbTab)       '(14)	プリント/Sendファンクション 
            strLine.Append(objFunctionLimit.EnableFaxSend & vbTab)         '(15)	Faxファンクション 
            strLine.Append(objFunctionLimit.EnableBox & vbTab)             '(16)	Boxファンクション 
            strLine.Append(objFunctionLimit.EnablePrint & vbTab)           '(17)	プリントファンクション 
            strLine.Append(objFunctionLimit.EnableScanToUsb & vbTab)       '(18)	USBメモリー内にスキャン 
            strLine.Append(objFunctionLimit.EnableAddressManualInput & vbTab)   '(19)	手動アドレス入力機能 
            strLine.Append(objFunctionLimit.EnableWebBrowser & vbTab)      '(20)	Webブラウザー機能 
            objFunctionLimit = Nothing
            strLine.Append(Me.AuthMode.EnableHomeAddress & vbTab)          '(21)	ログインユーザーの宛先を使う 
            strLine.Append(Me.AuthMode.SendAddressLimit & vbTab)           '(22)	宛先制限 

            strLine.Append(Me.TrackMode.TrackType & vbTab)                 '(23)	TrackType 
            strLine.Append(Me.UserAndTrack.ColorManage & vbTab)            '(24)	カラーマネージメント 
            ' Last column, written without a trailing tab; an unset or empty re-authentication
            ' interval is written as "60".
            If Me.AuthMode.ServerSetting.ActiveDirectoryTicket.ReusableTime Is Nothing OrElse _
                 Me.AuthMode.ServerSetting.ActiveDirectoryTicket.ReusableTime.Length = 0 Then
                strLine.Append("60")
            Else
                strLine.Append(Me.AuthMode.ServerSetting.ActiveDirectoryTicket.ReusableTime)   '(25)	再認証間隔 
            End If

            Return strLine.ToString
        End Function

        ''' <summary>
        ''' データ情報文字列編集処理（サーバー情報）
        ''' </summary>
        ''' <returns>CSVで書き込みするデータの1行分（サーバー情報）</returns>
        Public Function GetPackageDataExServerRecord() As String
            'データの編集
            Dim strLine As New System.Text.StringBuilder()
            ' Builds one line per server entry, with line breaks only between lines, so there is
            ' no trailing newline. Only Deleted, Appended and Modified entries produce a line, so
            ' a list with no changed entries gives an empty string.
            Dim strDefaultServer As String = Me.AuthMode.ServerSetting.DefaultServer
            Dim strDefault As String = Boolean.FalseString
            With Me.AuthMode.ServerSetting
                ' Covers every entry but the last, which the block after the loop formats
                ' identically. With an empty list the range 0 To -2 runs no iterations.
                For intCount As Integer = 0 To .AuthenticationServerInfoList.Count - 2
                    ' A deleted entry keeps only its Index in the second column. The first column
                    ' and the 14 after Index stay empty, giving 15 tabs so the row still has 16
                    ' columns.
                    If .AuthenticationServerInfoList(intCount).EditFlag = CEnumDefine.EEditFlag.Deleted Then
                        If strLine.ToString.Length > 0 Then strLine.AppendLine()
                        strLine.Append(vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).Index & vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append("")
                    ElseIf .AuthenticationServerInfoList(intCount).EditFlag = CEnumDefine.EEditFlag.Appended OrElse _
                           .AuthenticationServerInfoList(intCount).EditFlag = CEnumDefine.EEditFlag.Modified Then
                        ' String.Equals(Object) is true only when Index is a String with the same
                        ' text. For example, with DefaultServer "2", only the entry whose Index is
                        ' "2" is marked "True".
                        If strDefaultServer.Equals(.AuthenticationServerInfoList(intCount).Index) Then
                            strDefault = Boolean.TrueString
                        Else
                            strDefault = Boolean.FalseString
                        End If
                        ' A separator goes in only when earlier lines exist, so the first emitted
                        ' line has no leading break.
                        If strLine.ToString.Length > 0 Then strLine.AppendLine()
                        strLine.Append(strDefault & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).Index & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).ServerName & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).ServerType & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).ActiveDirectoryInfo.ActiveDirectoryDomain & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).NtlmInfo.NtlmDomain & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).NdsInfo.NdsTree & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).NdsInfo.NdsContext & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.ServerAddress & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.SslOn & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.PortNo & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.SslPortNo & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.AuthenticationMethod & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.TimeOut & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.SearchBase & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(intCount).LdapServerInfo.SearchAttribute)
                    End If
                Next
                ' The Count check keeps an empty list from indexing position -1. The last entry
                ' then gets the same deleted or changed formatting as the loop entries.
                If .AuthenticationServerInfoList.Count > 0 Then
                    If .AuthenticationServerInfoList.Item(.AuthenticationServerInfoList.Count - 1).EditFlag = CEnumDefine.EEditFlag.Deleted Then
                        If strLine.ToString.Length > 0 Then strLine.AppendLine()
                        strLine.Append(vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).Index & vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append(vbTab)
                        strLine.Append("")
                    ElseIf .AuthenticationServerInfoList.Item(.AuthenticationServerInfoList.Count - 1).EditFlag = CEnumDefine.EEditFlag.Appended OrElse _
                           .AuthenticationServerInfoList.Item(.AuthenticationServerInfoList.Count - 1).EditFlag = CEnumDefine.EEditFlag.Modified Then
                        ' Same default-server marking as inside the loop, applied to the last
                        ' entry.
                        If strDefaultServer.Equals(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).Index) Then
                            strDefault = Boolean.TrueString
                        Else
                            strDefault = Boolean.FalseString
                        End If
                        If strLine.ToString.Length > 0 Then strLine.AppendLine()
                        strLine.Append(strDefault & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).Index & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).ServerName & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).ServerType & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).ActiveDirectoryInfo.ActiveDirectoryDomain & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).NtlmInfo.NtlmDomain & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).NdsInfo.NdsTree & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).NdsInfo.NdsContext & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.ServerAddress & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.SslOn & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.PortNo & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.SslPortNo & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.AuthenticationMethod & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.TimeOut & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.SearchBase & vbTab)
                        strLine.Append(.AuthenticationServerInfoList(.AuthenticationServerInfoList.Count - 1).LdapServerInfo.SearchAttribute)
                    End If
                End If
            End With
            Return strLine.ToString
        End Function
#End Region

    End Class

End Namespace
