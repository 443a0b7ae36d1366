Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザー認証モード (CAuthSetting.AuthMode).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CAuthMode

    ''' <summary>
    ''' All eight settings are text starting at "", so their allowed values are decided by the code
    ''' that reads them, not here.
    ''' </summary>
    Private myAssignedAuthUser As String = ""
    Private myAuthType As String = ""
    Private myListOn As String = ""
    Private myPublicUser As String = ""
    Private myPublicUserDefaultLogin As String = ""
    Private myBoxAdmin As String = ""
    Private myEnableHomeAddress As String = ""
    Private mySendAddressLimit As String = ""
    ''' <summary>
    ''' Built with the instance so Copy and Equals can call into ServerSetting without a Nothing
    ''' check; assigning Nothing through the setter makes both methods throw.
    ''' </summary>
    Private myServerSetting As New CServerSetting

#Region "Property"

    Public Property AssignedAuthUser() As String
      Get
        Return myAssignedAuthUser
      End Get
      Set(ByVal Value As String)
        myAssignedAuthUser = Value
      End Set
    End Property

    Public Property AuthType() As String
      Get
        Return myAuthType
      End Get
      Set(ByVal Value As String)
        myAuthType = Value
      End Set
    End Property

    Public Property ListOn() As String
      Get
        Return myListOn
      End Get
      Set(ByVal Value As String)
        myListOn = Value
      End Set
    End Property

    Public Property PublicUser() As String
      Get
        Return myPublicUser
      End Get
      Set(ByVal Value As String)
        myPublicUser = Value
      End Set
    End Property

    Public Property PublicUserDefaultLogin() As String
      Get
        Return myPublicUserDefaultLogin
      End Get
      Set(ByVal Value As String)
        myPublicUserDefaultLogin = Value
      End Set
    End Property

    Public Property BoxAdmin() As String
      Get
        Return myBoxAdmin
      End Get
      Set(ByVal Value As String)
        myBoxAdmin = Value
      End Set
    End Property

    Public Property EnableHomeAddress() As String
      Get
        Return myEnableHomeAddress
      End Get
      Set(ByVal Value As String)
        myEnableHomeAddress = Value
      End Set
    End Property

    Public Property SendAddressLimit() As String
      Get
        Return mySendAddressLimit
      End Get
      Set(ByVal Value As String)
        mySendAddressLimit = Value
      End Set
    End Property

    Public Property ServerSetting() As CServerSetting
      Get
        Return myServerSetting
      End Get
      Set(ByVal Value As CServerSetting)
        myServerSetting = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Strings are copied by reference, which is enough because they are immutable; ServerSetting
    ''' goes through its own Copy so the two modes do not share that object.
    ''' </summary>
    Public Function Copy() As CAuthMode
      Dim ret As New CAuthMode
      With ret
        .AssignedAuthUser = Me.AssignedAuthUser
        .AuthType = Me.AuthType
        .ListOn = Me.ListOn
        .PublicUser = Me.PublicUser
        .PublicUserDefaultLogin = Me.PublicUserDefaultLogin
        .BoxAdmin = Me.BoxAdmin
        .EnableHomeAddress = Me.EnableHomeAddress
        .SendAddressLimit = Me.SendAddressLimit
        .ServerSetting = Me.ServerSetting.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Checks the eight strings in declaration order and then ServerSetting, returning False at the
    ''' first difference; strings compare as ordinal, case-sensitive text, so AuthType "on" and "On"
    ''' differ.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthMode) As Boolean
      ' A Nothing objInfo throws NullReferenceException here. For a member set to Nothing the
      ' result depends on the side: this instance holding "" against the other's Nothing gives
      ' False, while Nothing on this side throws.
      With objInfo
        If Me.AssignedAuthUser.Equals(.AssignedAuthUser) = False Then Return False
        If Me.AuthType.Equals(.AuthType) = False Then Return False
        If Me.ListOn.Equals(.ListOn) = False Then Return False
        If Me.PublicUser.Equals(.PublicUser) = False Then Return False
        If Me.PublicUserDefaultLogin.Equals(.PublicUserDefaultLogin) = False Then Return False
        If Me.BoxAdmin.Equals(.BoxAdmin) = False Then Return False
        If Me.EnableHomeAddress.Equals(.EnableHomeAddress) = False Then Return False
        If Me.SendAddressLimit.Equals(.SendAddressLimit) = False Then Return False
        ' ServerSetting is compared last, so a mismatch in any string member returns before
        ' CServerSetting.Equals is ever called.
        If Me.ServerSetting.Equals(.ServerSetting) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
