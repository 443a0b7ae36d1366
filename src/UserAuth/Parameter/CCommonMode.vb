Namespace UserAuth.Parameter

  ''' <summary>
  ''' 認証共通設定 (CAuthSetting.CommonMode).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CCommonMode

    ''' <summary>
    ''' All five settings start as "". Two new instances therefore compare equal, and Equals can
    ''' call String.Equals on each. None of them may hold Nothing when Equals runs.
    ''' </summary>
    Private myLimitAction As String = ""
    Private myNoAuthPrintOn As String = ""
    Private myNoAuthPullScanOn As String = ""
    Private myLogOutSetting As String = ""
    Private myLogoutDisplaySetting As String = ""

#Region "Property"

    Public Property LimitAction() As String
      Get
        Return myLimitAction
      End Get
      Set(ByVal Value As String)
        myLimitAction = Value
      End Set
    End Property

    Public Property NoAuthPrintOn() As String
      Get
        Return myNoAuthPrintOn
      End Get
      Set(ByVal Value As String)
        myNoAuthPrintOn = Value
      End Set
    End Property

    Public Property NoAuthPullScanOn() As String
      Get
        Return myNoAuthPullScanOn
      End Get
      Set(ByVal Value As String)
        myNoAuthPullScanOn = Value
      End Set
    End Property

    Public Property LogOutSetting() As String
      Get
        Return myLogOutSetting
      End Get
      Set(ByVal Value As String)
        myLogOutSetting = Value
      End Set
    End Property

    Public Property LogoutDisplaySetting() As String
      Get
        Return myLogoutDisplaySetting
      End Get
      Set(ByVal Value As String)
        myLogoutDisplaySetting = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    ''' <summary>
    ''' XmlSerializer, which reads the XmlType attribute above, needs this public parameterless
    ''' constructor to rebuild the object from XML.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the five strings one by one. Strings are immutable, so later changes to either
    ''' instance do not reach the other.
    ''' </summary>
    Public Function Copy() As CCommonMode
      Dim ret As New CCommonMode
      With ret
        .LimitAction = Me.LimitAction
        .NoAuthPrintOn = Me.NoAuthPrintOn
        .NoAuthPullScanOn = Me.NoAuthPullScanOn
        .LogOutSetting = Me.LogOutSetting
        .LogoutDisplaySetting = Me.LogoutDisplaySetting
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Checks the settings in declaration order and returns False at the first one that differs,
    ''' comparing ordinally and case-sensitively. objInfo must not be Nothing, because the With
    ''' block reads its properties directly.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CCommonMode) As Boolean
      With objInfo
        If Me.LimitAction.Equals(.LimitAction) = False Then Return False
        If Me.NoAuthPrintOn.Equals(.NoAuthPrintOn) = False Then Return False
        If Me.NoAuthPullScanOn.Equals(.NoAuthPullScanOn) = False Then Return False
        If Me.LogOutSetting.Equals(.LogOutSetting) = False Then Return False
        If Me.LogoutDisplaySetting.Equals(.LogoutDisplaySetting) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
