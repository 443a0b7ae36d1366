' Holds the device authentication settings, serialized to XML under the type name AuthDevice, and
' turns two stored strings into a single authentication type. DeviceAuthMethod chooses between
' card, biometric or no authentication; the card type inside CardAuthSetting only counts when the
' method is the card value. Each Is* function tests one constant, and AuthDataType runs them in a
' fixed order to pick an enum member. IsPrinterJobStoreMode is a Boolean view of the same field as
' PrinterJobStoreMode. Copy and Equals walk the four stored members and hand the two nested
' settings objects to their own methods.
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent
''' <summary>
''' XmlType sets the type name used in serialized XML. XmlSerializer skips the read-only
''' AuthDataType and the XmlIgnore property, so only the four read/write settings are written.
''' </summary>
<XmlType("AuthDevice")> Public Class CAuthDeviceSetting
    ''' <summary>
    ''' Values accepted in DeviceAuthMethod; every comparison against them below is exact, ordinal
    ''' and case-sensitive.
    ''' </summary>
    Public Const DeviceAuthMethod_CardAuth As String = "CardAuth"
    Public Const DeviceAuthMethod_BiometricAuth As String = "BiometricAuth"
    Public Const DeviceAuthMethod_None As String = "None"

    ''' <summary>
    ''' Values matched against CardAuthSetting.CardType; each maps to the AuthDataTypeEnum member of
    ''' the same name.
    ''' </summary>
    Public Const CardType_Felica As String = "Felica"
    Public Const CardType_Mifare As String = "Mifare"
    Public Const CardType_Hid As String = "Hid"
    Public Const CardType_MifarePid As String = "MifarePid"
    Public Const CardType_LegicPid As String = "LegicPid"
    Public Const CardType_Ssfc As String = "Ssfc"
    Public Const CardType_FcfGeneral As String = "FcfGeneral"
    Public Const CardType_FcfCampus As String = "FcfCampus"
    Public Const CardType_HidIClass As String = "HidIClass"

    '''<summary>
    '''情報をまとめた列挙型
    '''</summary>
    Public Enum AuthDataTypeEnum As Integer
        ''' <summary>
        ''' Biometric is 0 and the rest count up in declared order, so Felica is 1, HidIClass is 9
        ''' and None is 10.
        ''' </summary>
        Biometric = 0
        Felica
        Mifare
        Hid
        MifarePid
        LegicPid
        Ssfc
        FcfGeneral
        FcfCampus
        HidIClass
        None
    End Enum

    ''' <summary>
    ''' Starts empty, which every Is* check treats as no method, so a new instance reports
    ''' AuthDataTypeEnum.None.
    ''' </summary>
    Private myDeviceAuthMethod As String = ""
    Private myCardAuthSetting As New Parameter.CCardAuthSetting
    Private myBiometricAuthSetting As New Parameter.CBiometricAuthSetting
    ''' <summary>
    ''' Starts as "On", so IsPrinterJobStoreMode reads True on a new instance.
    ''' </summary>
    Private myPrinterJobStoreMode As String = "On"

    Public Property DeviceAuthMethod() As String
        Get
            Return myDeviceAuthMethod
        End Get
        Set(ByVal Value As String)
            myDeviceAuthMethod = Value
        End Set
    End Property

    '''<summary>
    '''取得または指定します。
    '''</summary>
    Public Property CardAuthSetting() As Parameter.CCardAuthSetting
        Get
            Return myCardAuthSetting
        End Get
        Set(ByVal Value As Parameter.CCardAuthSetting)
            myCardAuthSetting = Value
        End Set
    End Property

    '''<summary>
    '''取得または指定します。
    '''</summary>
    Public Property BiometricAuthSetting() As Parameter.CBiometricAuthSetting
        Get
            Return myBiometricAuthSetting
        End Get
        Set(ByVal Value As Parameter.CBiometricAuthSetting)
            myBiometricAuthSetting = Value
        End Set
    End Property

    '''<summary>
    '''生体認証プリント時の一時ボックス保存の設定を取得します。
    '''</summary>
    Public Property PrinterJobStoreMode() As String
        Get
            Return myPrinterJobStoreMode
        End Get
        Set(ByVal Value As String)
            myPrinterJobStoreMode = Value
        End Set
    End Property

    '''<summary>
    ''' オブジェクトの複製
    '''</summary>
    Public Function Copy() As CAuthDeviceSetting

        Dim objCopy As New CAuthDeviceSetting
        With objCopy
            .DeviceAuthMethod = Me.DeviceAuthMethod
            ' The nested settings are copied through their own Copy rather than by sharing the
            ' reference; both must be non-Nothing here or the call throws.
            .CardAuthSetting = Me.CardAuthSetting.Copy
            .BiometricAuthSetting = Me.BiometricAuthSetting.Copy
            .PrinterJobStoreMode = Me.PrinterJobStoreMode
        End With
        Copy = objCopy

    End Function

    '''<summary>
    ''' 同一性チェック
    '''</summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthDeviceSetting) As Boolean
        With objInfo
            ' Compares in declaration order and stops at the first difference; this instance's
            ' string members must not be Nothing, since Equals is called on them.
            If (Me.DeviceAuthMethod.Equals(.DeviceAuthMethod) = False) Then Return False
            If (Me.CardAuthSetting.Equals(.CardAuthSetting) = False) Then Return False
            If (Me.BiometricAuthSetting.Equals(.BiometricAuthSetting) = False) Then Return False
            If (Me.PrinterJobStoreMode.Equals(.PrinterJobStoreMode) = False) Then Return False
        End With

        Return True
    End Function

    ''' <summary>
    ''' XmlIgnore keeps this Boolean view out of the XML beside PrinterJobStoreMode. Only the exact
    ''' text "On" reads True, so "Off", "" and "on" all read False. Setting it writes back "On" or
    ''' "Off".
    ''' </summary>
    <XmlIgnore()> Public Property IsPrinterJobStoreMode() As Boolean
        Get
            If (myPrinterJobStoreMode = "On") Then Return True

            Return False
        End Get
        Set(ByVal Value As Boolean)
            If (Value = False) Then
                myPrinterJobStoreMode = "Off"
            Else
                myPrinterJobStoreMode = "On"
            End If
        End Set
    End Property

    ''' <summary>
    ''' 現在選択されている認証タイプを返します。
    ''' </summary>
    Public ReadOnly Property AuthDataType() As AuthDataTypeEnum
        Get
            ' The checks run in this order and the first True wins. Biometric and card cannot both
            ' hold because both compare the one DeviceAuthMethod string, and each card check uses
            ' a different constant. Example: DeviceAuthMethod "CardAuth" with CardType "Mifare"
            ' fails IsBiometric and IsFelica and returns Mifare. An unknown CardType, or the
            ' method "None", falls through to None.
            If (Me.IsBiometric) Then Return AuthDataTypeEnum.Biometric
            If (Me.IsFelica) Then Return AuthDataTypeEnum.Felica
            If (Me.IsMifare) Then Return AuthDataTypeEnum.Mifare
            If (Me.IsHid) Then Return AuthDataTypeEnum.Hid
            If (Me.IsMifarePid) Then Return AuthDataTypeEnum.MifarePid
            If (Me.IsLegicPid) Then Return AuthDataTypeEnum.LegicPid
            If (Me.IsSsfc) Then Return AuthDataTypeEnum.Ssfc
            If (Me.IsFcfGeneral) Then Return AuthDataTypeEnum.FcfGeneral
            If (Me.IsFcfCampus) Then Return AuthDataTypeEnum.FcfCampus
            If (Me.IsHidIClass) Then Return AuthDataTypeEnum.HidIClass
            Return AuthDataTypeEnum.None
        End Get
    End Property

    ''' <summary>
    ''' バイオメトリック認証が選択されているかを返します。
    ''' </summary>
    Public Function IsBiometric() As Boolean
        ' Nothing and empty are rejected first, and the constant is the receiver of Equals, so
        ' this comparison never calls into DeviceAuthMethod.
        If (DeviceAuthMethod Is Nothing OrElse DeviceAuthMethod.Equals("")) Then Return False
        Return DeviceAuthMethod_BiometricAuth.Equals(DeviceAuthMethod)
    End Function

    ''' <summary>
    ''' Felicaが選択されているかを返します。
    ''' </summary>
    Public Function IsFelica() As Boolean
        ' Every card check requires card authentication first, so a CardType left over while the
        ' method is biometric or None is ignored. Example: "BiometricAuth" with CardType "Felica"
        ' returns False here.
        If (Me.IsCard = False) Then Return False
        ' A Nothing CardAuthSetting or an empty CardType gives False instead of an exception.
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_Felica.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' Mifareが選択されているかを返します。
    ''' </summary>
    Public Function IsMifare() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_Mifare.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' Hidが選択されているかを返します。
    ''' </summary>
    Public Function IsHid() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_Hid.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' MifarePidが選択されているかを返します。
    ''' </summary>
    Public Function IsMifarePid() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_MifarePid.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' LegicPidが選択されているかを返します。
    ''' </summary>
    Public Function IsLegicPid() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_LegicPid.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' Ssfcが選択されているかを返します。
    ''' </summary>
    Public Function IsSsfc() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_Ssfc.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' FcfGeneralが選択されているかを返します。
    ''' </summary>
    Public Function IsFcfGeneral() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_FcfGeneral.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' FcfCampusが選択されているかを返します。
    ''' </summary>
    Public Function IsFcfCampus() As Boolean
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting Is Nothing) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_FcfCampus.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' HidIClassが選択されているかを返します。
    ''' </summary>
    Public Function IsHidIClass() As Boolean
        ' Same shape as the other card checks: the card method is required, then CardType must
        ' exactly match the HidIClass constant.
        If (Me.IsCard = False) Then Return False
        If (Me.CardAuthSetting.CardType Is Nothing OrElse Me.CardAuthSetting.CardType.Equals("")) Then Return False
        Return CardType_HidIClass.Equals(Me.CardAuthSetting.CardType)
    End Function

    ''' <summary>
    ''' カード認証が選択されているかを返します。
    ''' </summary>
    Public Function IsCard() As Boolean
        ' True only for the exact, case-sensitive text "CardAuth"; Nothing and empty return False
        ' first.
        If (DeviceAuthMethod Is Nothing OrElse DeviceAuthMethod.Equals("")) Then Return False
        Return DeviceAuthMethod_CardAuth.Equals(DeviceAuthMethod)
    End Function

    ''' <summary>
    ''' Select Case uses the string = comparison, which treats Nothing like an empty string, so
    ''' Nothing and "" fall to Case Else and return False rather than throwing.
    ''' </summary>
    Public Function IsCardAuth() As Boolean
        Select Case DeviceAuthMethod
            Case DeviceAuthMethod_CardAuth
                Return True
            Case Else
                Return False
        End Select
    End Function
End Class
End Namespace
