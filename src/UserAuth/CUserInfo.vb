' Holds one user's entry in a device user-authentication list, together with a collection of such
' entries. Each entry bundles the user settings, usage counters and card or biometric
' authentication data with an edit-state flag. Each entry can flatten itself into tab-separated
' rows whose column order is fixed by three shared name lists, filled once by the shared
' constructor. The matching Get...PackageHeader methods build header lines from those names, so a
' record method and its header must change together. The edit flag drives the Is... state queries,
' which the collection combines across all entries, and Copy and Equals work field by field
' through the contained objects' own Copy and Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.UserAuth.Parameter
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent


Namespace UserAuth

  ''' <summary>
  ''' ユーザー認証（ユーザー情報一覧）
  ''' </summary>
  <Xml.Serialization.XmlType(TypeName:="UserInfo")> _
  Public Class CUserInfo


    ''' <summary>
    ''' The three contained objects start as new default instances, so Copy, Equals and the record
    ''' methods can dereference them without null checks unless a setter stores Nothing.
    ''' </summary>
    Private myAuthUserSetting As New CAuthUserSetting()
    Private myAuthCounter As New CAuthCounter
    Private myUserAuthData As New CUserAuthData

    ''' <summary>
    ''' New entries start as NotRegistered, which none of IsEntry, IsEdited or IsError count, so
    ''' IsExist stays False until the flag is changed.
    ''' </summary>
    Private myEditFlag As EEditFlag = EEditFlag.NotRegistered
    ''' <summary>
    ''' Kept as the text "True" or "False" so it is serialized as a string; IsExecuteCounterClear
    ''' reads and writes it as a Boolean.
    ''' </summary>
    Private myExecuteCounterClear As String = CStr(False)

    ''' <summary>
    ''' Filled once by the shared constructor; the order of names in each list is the column order
    ''' that the matching record method must produce.
    ''' </summary>
    Private Shared m_PackageDataName As Specialized.StringCollection
    Private Shared m_AuthPackageDataName As Specialized.StringCollection
    Private Shared m_CounterPackageDataName As Specialized.StringCollection

#Region "Property"

    Public Property AuthUserSetting() As CAuthUserSetting
      Get
        Return myAuthUserSetting
      End Get
      Set(ByVal Value As CAuthUserSetting)
        Me.myAuthUserSetting = Value
      End Set
    End Property

    Public Property AuthCounter() As CAuthCounter
      Get
        Return myAuthCounter
      End Get
      Set(ByVal Value As CAuthCounter)
        myAuthCounter = Value
      End Set
    End Property

    Public Property UserAuthData() As CUserAuthData
      Get
        Return myUserAuthData
      End Get
      Set(ByVal Value As CUserAuthData)
        myUserAuthData = Value
      End Set
    End Property

    Public Property EditFlag() As EEditFlag
      Get
        Return myEditFlag
      End Get
      Set(ByVal Value As EEditFlag)
        myEditFlag = Value
      End Set
    End Property

    ''' <summary>
    ''' Serialized as text; any value set here must be convertible by CBool, or reading
    ''' IsExecuteCounterClear will throw.
    ''' </summary>
    Public Property ExecuteCounterClear() As String
      Get
        Return myExecuteCounterClear
      End Get
      Set(ByVal Value As String)
        myExecuteCounterClear = Value
      End Set
    End Property

#End Region '--------------------------------------------------------------- Property

#Region "Public Method"

    ''' <summary>
    ''' Builds a deep copy: the three contained objects are duplicated through their own Copy
    ''' methods, while the flag, counter-clear text and display flag are copied as values.
    ''' </summary>
    Public Function Copy() As CUserInfo
      Dim ret As New CUserInfo
      With ret
        .AuthUserSetting = Me.AuthUserSetting.Copy()
        .AuthCounter = Me.AuthCounter.Copy()
        .UserAuthData = Me.UserAuthData.Copy()
        .EditFlag = Me.EditFlag
        .ExecuteCounterClear = Me.ExecuteCounterClear
        .IsDisplayValue = Me.IsDisplayValue
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Compares settings, counters, authentication data and the counter-clear text only; EditFlag
    ''' and IsDisplayValue are not compared, so two entries that differ only in edit state are
    ''' equal.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CUserInfo) As Boolean
      With objInfo
        If Me.AuthUserSetting.Equals(.AuthUserSetting) = False Then Return False
        If Me.AuthCounter.Equals(.AuthCounter) = False Then Return False
        If Me.UserAuthData.Equals(.UserAuthData) = False Then Return False

        If Me.ExecuteCounterClear.Equals(.ExecuteCounterClear) = False Then Return False
      End With
      Return True
    End Function

    ''' <summary>
    ''' Resets settings and counters to their defaults and returns the entry to NotRegistered, with
    ''' counter clearing off and display on; UserAuthData is left as it is.
    ''' </summary>
    Public Sub SetDefault()

      Me.myAuthUserSetting.SetDefault()
      Me.myAuthCounter.SetDefault()
      Me.myEditFlag = EEditFlag.NotRegistered
      Me.myExecuteCounterClear = CStr(False)
      Me.myIsDisplay = True

    End Sub

    ''' <summary>
    ''' True for Registered and for every edited state, including Deleted; NotRegistered, the error
    ''' states and any other value give False.
    ''' </summary>
    Public Function IsEntry() As Boolean
      Select Case myEditFlag
        Case EEditFlag.Modified, _
        EEditFlag.Appended, _
        EEditFlag.Deleted, _
        EEditFlag.Registered
          Return True
        Case Else
          Return False
      End Select
    End Function

    ''' <summary>
    ''' Like IsEntry but without Registered, so an entry loaded and left unchanged reports False
    ''' here and True there.
    ''' </summary>
    Public Function IsEdited() As Boolean
      Select Case myEditFlag
        Case EEditFlag.Modified, _
        EEditFlag.Appended, _
        EEditFlag.Deleted
          Return True
        Case Else
          Return False
      End Select
    End Function

    ''' <summary>
    ''' Only OnError and OnErrorDuplicate count as errors.
    ''' </summary>
    Public Function IsError() As Boolean
      Select Case myEditFlag
        Case EEditFlag.OnError, _
        EEditFlag.OnErrorDuplicate
          Return True
        Case Else
          Return False
      End Select
    End Function

    Public Function IsExist() As Boolean
      ' Or evaluates both calls; because they test disjoint flag values, the result is True for
      ' any entered or error state.
      Return Me.IsEntry Or Me.IsError
    End Function

    Public Function IsDeleted() As Boolean
      Select Case myEditFlag
        Case EEditFlag.Deleted
          Return True
        Case Else
          Return False
      End Select
    End Function

#End Region '-------------------------------------------------------- Public Method

#Region "Public Property"

    ''' <summary>
    ''' Excluded from XML so only the string form is written; CBool throws InvalidCastException if
    ''' the stored text is neither a Boolean nor a number.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property IsExecuteCounterClear() As Boolean
      Get
        Return CBool(myExecuteCounterClear)
      End Get
      Set(ByVal value As Boolean)
        myExecuteCounterClear = CStr(value)
      End Set
    End Property

    ''' <summary>
    ''' Excluded from XML, so after deserialization this reads True from the field initializer; Copy
    ''' carries it but Equals ignores it.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property IsDisplayValue() As Boolean
      Get
        Return myIsDisplay
      End Get
      Set(ByVal value As Boolean)
        myIsDisplay = value
      End Set
    End Property

    Dim myIsDisplay As Boolean = True

#End Region '-------------------------------------------------------- Public Property

#Region "Public Method"

    ''' <summary>
    ''' Runs once before the first use of any shared member, so the header methods always see all
    ''' three lists filled: 34 user-setting names, 6 authentication-data names and 5 counter names.
    ''' </summary>
    Shared Sub New()
      m_PackageDataName = New Specialized.StringCollection

      'AuthUserSetting
      m_PackageDataName.Add("AuthNo")
      m_PackageDataName.Add("UserType")
      m_PackageDataName.Add("Address")
      m_PackageDataName.Add("UserName")
      m_PackageDataName.Add("ChangePassFlg")
      m_PackageDataName.Add("Password")
      m_PackageDataName.Add("ServerName")
      m_PackageDataName.Add("TrackID")
      m_PackageDataName.Add("TrackName")
      m_PackageDataName.Add("EnablePrint")
      m_PackageDataName.Add("EnablePrintSend")
      m_PackageDataName.Add("EnableScan")
      m_PackageDataName.Add("EnableCopy")
      m_PackageDataName.Add("EnableFaxSend")
      m_PackageDataName.Add("EnableBox")
      m_PackageDataName.Add("BoxNumberLimitOn")
      m_PackageDataName.Add("BoxNumberLimit")
      m_PackageDataName.Add("TotalPrintLimitOn")
      m_PackageDataName.Add("TotalPrintLimit")
      m_PackageDataName.Add("BwPrintLimitOn")
      m_PackageDataName.Add("BwPrintPrint")
      m_PackageDataName.Add("BwPrintLimit")
      m_PackageDataName.Add("ColorPrintLimitOn")
      m_PackageDataName.Add("ColorPrintPrint")
      m_PackageDataName.Add("ColorPrintLimit")
      m_PackageDataName.Add("ColorSend")
      m_PackageDataName.Add("EnableReferLevel")
      m_PackageDataName.Add("ReferLevel")
      m_PackageDataName.Add("EnableReferGroup")
      m_PackageDataName.Add("ReferGroupNoList")
      m_PackageDataName.Add("EnableScanToUsb")
      m_PackageDataName.Add("EnableAddressManualInput")
      m_PackageDataName.Add("IconID")
      m_PackageDataName.Add("EnablePrintColorJobLimit")

      m_AuthPackageDataName = New Specialized.StringCollection

      'UserAuthData
      m_AuthPackageDataName.Add("UserNo")
      m_AuthPackageDataName.Add("DeviceAuthMethod")
      m_AuthPackageDataName.Add("CardType")
      m_AuthPackageDataName.Add("AuthDataSize")
      m_AuthPackageDataName.Add("AuthData")
      m_AuthPackageDataName.Add("BiometricAuthDeviceType")

      m_CounterPackageDataName = New Specialized.StringCollection

      'AuthCounter
      m_CounterPackageDataName.Add("AuthNo")
      m_CounterPackageDataName.Add("UserType")
      m_CounterPackageDataName.Add("TotalPrintCount")
      m_CounterPackageDataName.Add("BwPrintCount")
      m_CounterPackageDataName.Add("ColorPrintCount")

    End Sub

    ''' <summary>
    ''' パッケージデータヘッダー行（項目名）を取得する
    ''' </summary>
    ''' <returns>パッケージデータヘッダー行（連結された文字列)</returns>
    Public Shared Function GetPackageHeader() As String

      ' Every name but the last is followed by a tab, so 34 names give 33 separators and no
      ' trailing tab; the list is never empty here, so Count - 1 is a valid index.
      Dim sBuild As New Text.StringBuilder
      For index As Integer = 0 To m_PackageDataName.Count - 2
        sBuild.Append(m_PackageDataName(index) & ControlChars.Tab)
      Next
      sBuild.Append(m_PackageDataName(m_PackageDataName.Count - 1))

      Return sBuild.ToString

    End Function

    ''' <summary>
    ''' パッケージデータヘッダー行（認証データ）を取得する
    ''' </summary>
    ''' <returns>パッケージデータヘッダー行（連結された文字列)</returns>
    Public Shared Function GetAuthDataPackageHeader() As String

      ' Same join as GetPackageHeader, applied to the six authentication-data names.
      Dim sBuild As New Text.StringBuilder
      For index As Integer = 0 To m_AuthPackageDataName.Count - 2
        sBuild.Append(m_AuthPackageDataName(index) & ControlChars.Tab)
      Next
      sBuild.Append(m_AuthPackageDataName(m_AuthPackageDataName.Count - 1))

      Return sBuild.ToString

    End Function

    ''' <summary>
    ''' パッケージデータヘッダー行（カウンター）を取得する
    ''' </summary>
    ''' <returns>パッケージデータヘッダー行（連結された文字列)</returns>
    Public Shared Function GetCounterPackageHeader() As String

      ' Same join over the counter names, giving AuthNo, UserType, TotalPrintCount, BwPrintCount
      ' and ColorPrintCount separated by tabs: the header for GetCounterPackageDataRecord.
      Dim sBuild As New Text.StringBuilder
      For index As Integer = 0 To m_CounterPackageDataName.Count - 2
        sBuild.Append(m_CounterPackageDataName(index) & ControlChars.Tab)
      Next
      sBuild.Append(m_CounterPackageDataName(m_CounterPackageDataName.Count - 1))

      Return sBuild.ToString

    End Function

    ''' <summary>
    ''' パッケージデータ格納行と比較可能な文字列を取得する
    ''' </summary>
    ''' <returns>パッケージデータ格納行と比較可能な文字列</returns>
    Public Function GetPackageDataRecord() As String

      ' Emits 34 tab-separated values in exactly the order of the names in m_PackageDataName, with
      ' no tab after the last; adding or moving a value here needs the same change in the shared
      ' constructor.
      Dim sBuild As New Text.StringBuilder

      'AuthUserSetting
      sBuild.Append(Me.AuthUserSetting.AuthNo & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.UserType & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.Address & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.UserName & _
                    ControlChars.Tab)
      ' The ChangePassFlg column is derived rather than stored: True when a password is present,
      ' False when Password is Nothing.
      If Me.AuthUserSetting.Password Is Nothing _
      Then ' パスワード変更可にされていない
        sBuild.Append(Boolean.FalseString & _
                      ControlChars.Tab)
      Else ' パスワード変更可にされている
        sBuild.Append(Boolean.TrueString & _
                      ControlChars.Tab)
      End If
      ' Concatenating Nothing with a tab yields just the tab, so an absent password becomes an
      ' empty column.
      sBuild.Append(Me.AuthUserSetting.Password & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ServerName & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.TrackID & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.TrackName & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnablePrint & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnablePrintSend & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableScan & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableCopy & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableFaxSend & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableBox & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.BoxNumberLimit.IsLimitOn & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.BoxNumberLimit.Limit & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.TotalPrint.LimitOn & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.TotalPrint.Limit & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.BwPrint.LimitOn & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.BwPrint.Print & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.BwPrint.Limit & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ColorPrint.LimitOn & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ColorPrint.Print & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ColorPrint.Limit & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ColorSend.Send & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ReferLicence.ReferLevelSetting.EnableReferLevel & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ReferLicence.ReferLevelSetting.ReferLevel & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.ReferLicence.ReferGroupSetting.EnableReferGroup & _
                    ControlChars.Tab)
      ' Group numbers are joined with colons inside the single ReferGroupNoList column, so groups
      ' 3, 5 and 7 give "3:5:7"; the last number is appended separately so that no trailing colon
      ' is left.
      Dim ReferGroupNoList As New Text.StringBuilder
      Dim GroupListCount As Integer = Me.AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList.Count
      For index As Integer = 0 To GroupListCount - 2
        ReferGroupNoList.Append(Me.AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(index).ReferGroupNo & ":")
      Next
      ' Guards the empty list, where GroupListCount - 1 would be -1; no groups give an empty
      ' column, but the tab after it is still written.
      If GroupListCount > 0 Then
        ReferGroupNoList.Append(Me.AuthUserSetting.ReferLicence.ReferGroupSetting.ReferGroupList(GroupListCount - 1).ReferGroupNo)
      End If
      sBuild.Append(ReferGroupNoList.ToString)
      sBuild.Append(ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableScanToUsb & _
              ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnableAddressManualInput & _
              ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.IconID & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.FunctionLimit.EnablePrintColorJobLimit)

      Return sBuild.ToString
    End Function

    ''' <summary>
    ''' パッケージデータ格納行と比較可能な文字列(カウンター)を取得する
    ''' </summary>
    ''' <returns>パッケージデータ格納行と比較可能な文字列</returns>
    Public Function GetCounterPackageDataRecord() As String

      ' Produces the five columns of the counter header: number and user type from the settings,
      ' then the Total, Bw and FullColor counts.
      Dim sBuild As New Text.StringBuilder

      'AuthUserSetting
      sBuild.Append(Me.AuthUserSetting.AuthNo & _
                    ControlChars.Tab)
      sBuild.Append(Me.AuthUserSetting.UserType & _
                    ControlChars.Tab)

      '認証カウンター
      Dim Total As String = ""
      Dim Bw As String = ""
      Dim FullColor As String = ""
      ' Scans the counter list for the three types by exact name; a type met twice before all
      ' three are found keeps the later value.
      For totalindex As Integer = 0 To AuthCounter.TotalCounterList.Count - 1
        If AuthCounter.TotalCounterList(totalindex).CounterType = "Total" Then
          Total = AuthCounter.TotalCounterList(totalindex).Count
        End If
        If AuthCounter.TotalCounterList(totalindex).CounterType = "Bw" Then
          Bw = AuthCounter.TotalCounterList(totalindex).Count
        End If
        If AuthCounter.TotalCounterList(totalindex).CounterType = "FullColor" Then
          FullColor = AuthCounter.TotalCounterList(totalindex).Count
        End If
        ' Stops as soon as all three have non-empty counts; an empty count does not count as
        ' found.
        If Total.Length > 0 AndAlso Bw.Length > 0 AndAlso FullColor.Length > 0 Then
          Exit For
        End If
      Next
      sBuild.Append(Total & ControlChars.Tab)
      sBuild.Append(Bw & ControlChars.Tab)
      sBuild.Append(FullColor)

      Return sBuild.ToString
    End Function

    ''' <summary>
    ''' パッケージデータ格納行と比較可能な文字列(認証データ情報)を取得する
    ''' </summary>
    ''' <returns>パッケージデータ格納行と比較可能な文字列</returns>
    Public Function GetAuthDataPackageDataRecord() As String

      ' Emits six tab-separated values in the order of the authentication-data header: number,
      ' method, card type, byte count, converted data and biometric device type.
      Dim sBuild As New Text.StringBuilder

      'UserAuthData
      Dim count As Integer = 0
      If Not (Me.UserAuthData.AuthData Is Nothing) Then
        ' AuthData is treated as hex text with two characters per byte, so 16 characters give a
        ' count of 8; Convert.ToInt32 rounds half to even, so an odd length such as 5 gives 2.
        ' When AuthData is Nothing the count stays 0.
        count = System.Convert.ToInt32(Me.UserAuthData.AuthData.Length / 2.0)
      End If
      sBuild.Append(Me.UserAuthData.AuthNo & _
                    ControlChars.Tab)
      sBuild.Append(Me.UserAuthData.DeviceAuthMethod & _
                    ControlChars.Tab)
      sBuild.Append(Me.UserAuthData.CardType & _
                    ControlChars.Tab)
      sBuild.Append(count & _
                    ControlChars.Tab)
      sBuild.Append(DataObjectUtility.CDataUtility.ConvertHexDataToMimeData(Me.UserAuthData.AuthData))
      sBuild.Append(ControlChars.Tab)
      sBuild.Append(Me.UserAuthData.BiometricAuthDeviceType)

      Return sBuild.ToString
    End Function

    ''' <summary>
    ''' 本クラスのインスタンスに認証データが存在するかを調べ、有無を返す
    ''' </summary>
    ''' <param name="deviceAuthType">デバイス認証タイプ</param>
    ''' <returns>認証データの有無を表すBoolean</returns>
    Public Function HasAuthData(ByVal deviceAuthType As CAuthDeviceSetting.AuthDataTypeEnum) As Boolean
      ' Returns False without checking sizes when there is no data object, when the data is
      ' missing or empty, or when the device type is None.
      If Me.UserAuthData Is Nothing Then
        Return False
      ElseIf Me.UserAuthData.AuthData Is Nothing OrElse Me.UserAuthData.AuthData.Length = 0 Then
        Return False
      End If

      If deviceAuthType = CAuthDeviceSetting.AuthDataTypeEnum.None Then
        Return False
      End If

      ' Byte count from the hex text length, as in GetAuthDataPackageDataRecord; each case then
      ' requires an exact size, so 16 hex characters give 8, which passes for Felica only.
      Dim DataSize As Integer = System.Convert.ToInt32(Me.UserAuthData.AuthData.Length / 2.0)
      Select Case deviceAuthType
        Case CAuthDeviceSetting.AuthDataTypeEnum.Biometric
          ' The biometric size depends on the device type text: "Au101" and any other type need 94
          ' * 4 = 376 bytes, while "Au102" needs 134 * 4 = 536.
          If Me.UserAuthData.BiometricAuthDeviceType = "Au101" Then
            If DataSize <> 94 * 4 Then
              Return False
            End If
          ElseIf Me.UserAuthData.BiometricAuthDeviceType = "Au102" Then
            If DataSize <> 134 * 4 Then
              Return False
            End If
          ElseIf DataSize <> 94 * 4 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.Felica
          If DataSize <> 8 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.Mifare
          If DataSize <> 4 Then
            Return False
          End If

        ' Hid, HidIClass, MifarePid and LegicPid all need exactly 16 bytes.
        Case CAuthDeviceSetting.AuthDataTypeEnum.Hid
          If DataSize <> 16 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.HidIClass
          If DataSize <> 16 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.MifarePid
          If DataSize <> 16 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.LegicPid
          If DataSize <> 16 Then
            Return False
          End If

        ' Ssfc, FcfGeneral and FcfCampus all need exactly 272 bytes.
        Case CAuthDeviceSetting.AuthDataTypeEnum.Ssfc
          If DataSize <> 272 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.FcfGeneral
          If DataSize <> 272 Then
            Return False
          End If

        Case CAuthDeviceSetting.AuthDataTypeEnum.FcfCampus
          If DataSize <> 272 Then
            Return False
          End If

      End Select

      ' Enum values without a case reach this line with any non-empty data and are accepted.
      Return True

    End Function

#End Region '-------------------------------------------------------- Public Method

  End Class

  ''' <summary>
  ''' ユーザー認証（ユーザー情報一覧）定義コレクション
  ''' </summary>
  <Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.UserAuth")> _
  Public Class CUserInfoCollection
    Inherits CollectionBase
    Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable

#Region "Public Property"

    ''' <summary>
    ''' 指定されたインデックスにある要素を取得または設定します。
    ''' </summary>
    ''' <value>インデックス</value>
    ''' <returns>list</returns>
    Default Public Property Item(ByVal index As Integer) As CUserInfo
      Get
        ' Indexes out of range throw ArgumentOutOfRangeException from the underlying list.
        Return CType(MyBase.List(index), CUserInfo)
      End Get
      Set(ByVal Value As CUserInfo)
        MyBase.List(index) = Value
      End Set
    End Property

#End Region '-------------------------------------------------------- Public Property

#Region "Public Method"

    ''' <summary>
    ''' CUserInfoオブジェクトを追加する
    ''' </summary>
    ''' <param name="value">CUserInfoオブジェクト</param>
    ''' <returns>追加位置のインデックス</returns>
    Public Function Add(ByVal value As CUserInfo) As Integer
      ' Returns the position of the new entry, which is always the end of the list.
      Return MyBase.List.Add(value)
    End Function

    ''' <summary>
    ''' 引数で渡されたオブジェクトがリスト内にあれば、そのインデックスを返す
    ''' </summary>
    ''' <param name="value">インデックスを調べるオブジェクト</param>
    ''' <returns>見つかったインデックス。見つからない場合は-1</returns>
    Public Function IndexOf(ByVal value As CUserInfo) As Integer
      ' IndexOf, Remove and Contains rely on the list's own equality; the Equals that takes a
      ' CUserInfo does not override Object.Equals, so these match only the same instance.
      Return MyBase.List.IndexOf(value)
    End Function

    ''' <summary>
    ''' CUserInfoオブジェクトをcollection内の specified インデックス位置に挿入する。
    ''' </summary>
    ''' <param name="index">挿入するインデックス</param>
    ''' <param name="value">CUserInfoオブジェクト</param>
    Public Sub Insert(ByVal index As Integer, ByVal value As CUserInfo)
      MyBase.List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' CUserInfoオブジェクトをcollection内から削除する
    ''' </summary>
    ''' <param name="value">CUserInfoオブジェクト</param>
    Public Sub Remove(ByVal value As CUserInfo)
      MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' CUserInfoオブジェクトがcollectionに含まれているかを判断する
    ''' </summary>
    ''' <param name="value">CUserInfoオブジェクト</param>
    ''' <returns>含まれている場合はTrue、それ以外はFalse</returns>
    Public Function Contains(ByVal value As CUserInfo) As Boolean
      Return MyBase.List.Contains(value)
    End Function

    ''' <summary>
    ''' データをコピーする
    ''' </summary>
    ''' <returns>コピーされたデータ</returns>
    Public Function Copy() As CUserInfoCollection
      ' Deep copy: each entry is duplicated with CUserInfo.Copy, so changes to the copy leave this
      ' collection unchanged.
      Dim CopyData As New CUserInfoCollection()
      For index As Integer = 0 To Me.Count - 1
        CopyData.Add(Item(index).Copy())
      Next
      Return CopyData
    End Function

    ''' <summary>
    ''' データを比較する
    ''' </summary>
    ''' <param name="objInfo">比較するデータ</param>
    ''' <returns>同一の場合"True"異なる場合"False"</returns>
    Public Function Equals(ByVal objInfo As CUserInfoCollection) As Boolean
      ' Equal only when both hold the same number of entries and the entries at each position
      ' compare equal; order matters, so the same users in another order are not equal.
      If objInfo Is Nothing Then Return False
      If objInfo.Count <> Me.Count Then Return False
      For index As Integer = 0 To Me.Count - 1
        If objInfo.Item(index).Equals(Me.Item(index)) = False Then _
          Return False

      Next
      Return True
    End Function

#End Region '-------------------------------------------------------- Public Method

    ''' <summary>
    ''' 個人認証ユーザーを取得する
    ''' </summary>
    ''' <param name="AuthNo">個人認証ユーザーNo</param>
    ''' <returns>個人認証ユーザー</returns>
    Public ReadOnly Property ItemByAuthNo(ByVal AuthNo As Integer) As CUserInfo
      Get
        ' Linear search that returns the first entry whose AuthNo text is numeric and converts to
        ' the given number, so "007" matches 7; entries with a non-numeric AuthNo are skipped, and
        ' Nothing is returned when none match.
        For i As Integer = 0 To Me.Count - 1
          If IsNumeric(Me.Item(i).AuthUserSetting.AuthNo) _
             AndAlso System.Convert.ToInt32(Me.Item(i).AuthUserSetting.AuthNo) = AuthNo Then
            Return Me.Item(i)
          End If
        Next

        Return Nothing
      End Get
    End Property

    ''' <summary>
    ''' [manualなし] USFで使用
    ''' </summary>
    Public Function GetEntryCount() As Integer
      ' Counts only Registered entries, unlike CUserInfo.IsEntry, which also accepts the edited
      ' states.
      Dim ret As Integer = 0

      For i As Integer = 0 To Me.Count - 1
        If Me(i).EditFlag = EEditFlag.Registered Then
          ret = ret + 1
        End If
      Next

      Return ret
    End Function

    ''' <summary>
    ''' [manualなし] USFで使用
    ''' </summary>
    Public Function IsError() As Boolean
      ' True as soon as any entry is in an error state; an empty collection gives False.
      For i As Integer = 0 To Me.Count - 1
        If Me.Item(i).IsError Then
          Return True
        End If
      Next
      Return False
    End Function

    ''' <summary>
    ''' [manualなし] USFで使用
    ''' </summary>
    Public Function IsEdited() As Boolean
      ' True as soon as any entry is modified, appended or deleted; an empty collection gives
      ' False.
      For i As Integer = 0 To Me.Count - 1
        If Me.Item(i).IsEdited Then
          Return True
        End If
      Next
      Return False
    End Function

    ''' <summary>
    ''' 指定されたカード認証データが、現在登録されているカード認証データと重複するか否かを返す
    ''' </summary>
    ''' <param name="listIdx">除外するデータのインデックス</param>
    ''' <param name="CardAuthID">カード認証データ</param>
    ''' <returns>カード認証データの重複有無を表すBoolean</returns>
    Public Function IsCardIdDuplicate(ByVal listIdx As Integer, ByVal CardAuthID As String) As Boolean
      Dim i As Integer

      ' Compares the candidate with the AuthData of every other non-deleted entry by string
      ' equality; listIdx excludes the entry being edited, and an index such as -1 that matches no
      ' entry checks against all of them.
      For i = 0 To Count - 1
        If Not (i = listIdx) AndAlso _
           Not (Item(i).IsDeleted) Then
          If Item(i).UserAuthData.AuthData = CardAuthID Then
            Return True
          End If
        End If
      Next

      Return False
    End Function

#Region "Implements ICopyPastable"

    Public Function VersionKey() As String Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.VersionKey
      ' Fixed key naming this data-object set for copy and paste.
      Return "DataObjectV511s"
    End Function

    Public Function Clone() As Object Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.Clone
      ' Returns a deep copy through Copy, so pasted data shares no entries with this collection.
      Return Me.Copy
    End Function

    Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.GetObjectData
      ' Only records the type on the serialization info; no entry data is added.
      info.SetType(GetType(CUserInfoCollection))
    End Sub

    Public Function DataCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.DataCount
      Return Me.Count
    End Function

#End Region

  End Class

End Namespace
