Namespace UserAuth.Parameter

  ''' <summary>
  ''' 認証サーバー設定 (CAuthMode.ServerSetting).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CServerSetting

    ''' <summary>
    ''' DefaultServer starts as "", and both nested objects are created with their fields. Copy and
    ''' Equals can therefore call into them on a new instance without null checks.
    ''' </summary>
    Private myDefaultServer As String = ""
    Private myActiveDirectoryTicket As New CActiveDirectoryTicket
    Private myAuthenticationServerInfoList As New CAuthenticationServerInfoList

#Region "Property"

    Public Property DefaultServer() As String
      Get
        Return myDefaultServer
      End Get
      Set(ByVal Value As String)
        myDefaultServer = Value
      End Set
    End Property

    Public Property ActiveDirectoryTicket() As CActiveDirectoryTicket
      Get
        Return myActiveDirectoryTicket
      End Get
      Set(ByVal Value As CActiveDirectoryTicket)
        myActiveDirectoryTicket = Value
      End Set
    End Property

    Public Property AuthenticationServerInfoList() As CAuthenticationServerInfoList
      Get
        Return myAuthenticationServerInfoList
      End Get
      Set(ByVal Value As CAuthenticationServerInfoList)
        myAuthenticationServerInfoList = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' DefaultServer is shared as an immutable string. The ticket and the server list are assigned
    ''' the results of their own Copy methods, so how deep those two go depends on their types.
    ''' </summary>
    Public Function Copy() As CServerSetting
      Dim ret As New CServerSetting
      With ret
        .DefaultServer = Me.DefaultServer
        .ActiveDirectoryTicket = Me.ActiveDirectoryTicket.Copy()
        .AuthenticationServerInfoList = Me.AuthenticationServerInfoList.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Compares DefaultServer first with ordinal String.Equals, then the ticket and the server list
    ''' through their own Equals. Returns False at the first difference. objInfo and both nested
    ''' members must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CServerSetting) As Boolean
      With objInfo
        If Me.DefaultServer.Equals(.DefaultServer) = False Then Return False
        If Me.ActiveDirectoryTicket.Equals(.ActiveDirectoryTicket) = False Then Return False
        If Me.AuthenticationServerInfoList.Equals(.AuthenticationServerInfoList) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
