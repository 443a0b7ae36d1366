Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザー認証データ (CUserInfo.UserAuthData); AuthData is hex text.
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CUserAuthData

    ''' <summary>
    ''' All five fields start as empty strings, so two new instances compare equal and Equals can
    ''' call String.Equals on each without a null check.
    ''' </summary>
    Private myAuthNo As String = ""
    Private myDeviceAuthMethod As String = ""
    Private myCardType As String = ""
    Private myBiometricAuthDeviceType As String = ""
    Private myAuthData As String = ""

#Region "Property"

    ''' <summary>
    ''' Each property passes straight through to its field, with no trimming or validation.
    ''' </summary>
    Public Property AuthNo() As String
      Get
        Return myAuthNo
      End Get
      Set(ByVal Value As String)
        myAuthNo = Value
      End Set
    End Property

    Public Property DeviceAuthMethod() As String
      Get
        Return myDeviceAuthMethod
      End Get
      Set(ByVal Value As String)
        myDeviceAuthMethod = Value
      End Set
    End Property

    Public Property CardType() As String
      Get
        Return myCardType
      End Get
      Set(ByVal Value As String)
        myCardType = Value
      End Set
    End Property

    Public Property BiometricAuthDeviceType() As String
      Get
        Return myBiometricAuthDeviceType
      End Get
      Set(ByVal Value As String)
        myBiometricAuthDeviceType = Value
      End Set
    End Property

    Public Property AuthData() As String
      Get
        Return myAuthData
      End Get
      Set(ByVal Value As String)
        myAuthData = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the five strings one by one; strings are immutable, so later changes to either
    ''' instance do not reach the other.
    ''' </summary>
    Public Function Copy() As CUserAuthData
      Dim ret As New CUserAuthData
      With ret
        .AuthNo = Me.AuthNo
        .DeviceAuthMethod = Me.DeviceAuthMethod
        .CardType = Me.CardType
        .BiometricAuthDeviceType = Me.BiometricAuthDeviceType
        .AuthData = Me.AuthData
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Compares AuthNo, DeviceAuthMethod, CardType, BiometricAuthDeviceType and AuthData in that
    ''' order with ordinal, case-sensitive String.Equals, and returns False at the first mismatch,
    ''' so an AuthNo of 1 against 01 fails at the first test. Neither objInfo nor any field of this
    ''' instance may be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CUserAuthData) As Boolean
      With objInfo
        If Me.AuthNo.Equals(.AuthNo) = False Then Return False
        If Me.DeviceAuthMethod.Equals(.DeviceAuthMethod) = False Then Return False
        If Me.CardType.Equals(.CardType) = False Then Return False
        If Me.BiometricAuthDeviceType.Equals(.BiometricAuthDeviceType) = False Then Return False
        If Me.AuthData.Equals(.AuthData) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
