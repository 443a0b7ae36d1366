Namespace UserAuth.Parameter

  ''' <summary>
  ''' LDAP server information (CAuthenticationServerInfo.LdapServerInfo).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CLdapServerInfo

    ''' <summary>
    ''' All eight settings start as "", and none is parsed. Port numbers and the timeout stay text,
    ''' so "1" and "01" compare as different values.
    ''' </summary>
    Private myServerAddress As String = ""
    Private mySslOn As String = ""
    ''' <summary>
    ''' PortNo and SslPortNo are kept side by side whatever SslOn holds. Copy and Equals handle both
    ''' every time, so changing the port that is not in use still makes two instances unequal.
    ''' </summary>
    Private myPortNo As String = ""
    Private mySslPortNo As String = ""
    Private myAuthenticationMethod As String = ""
    Private myTimeOut As String = ""
    Private mySearchBase As String = ""
    Private mySearchAttribute As String = ""

#Region "Property"

    Public Property ServerAddress() As String
      Get
        Return myServerAddress
      End Get
      Set(ByVal Value As String)
        myServerAddress = Value
      End Set
    End Property

    Public Property SslOn() As String
      Get
        Return mySslOn
      End Get
      Set(ByVal Value As String)
        mySslOn = Value
      End Set
    End Property

    Public Property PortNo() As String
      Get
        Return myPortNo
      End Get
      Set(ByVal Value As String)
        myPortNo = Value
      End Set
    End Property

    Public Property SslPortNo() As String
      Get
        Return mySslPortNo
      End Get
      Set(ByVal Value As String)
        mySslPortNo = Value
      End Set
    End Property

    Public Property AuthenticationMethod() As String
      Get
        Return myAuthenticationMethod
      End Get
      Set(ByVal Value As String)
        myAuthenticationMethod = Value
      End Set
    End Property

    Public Property TimeOut() As String
      Get
        Return myTimeOut
      End Get
      Set(ByVal Value As String)
        myTimeOut = Value
      End Set
    End Property

    Public Property SearchBase() As String
      Get
        Return mySearchBase
      End Get
      Set(ByVal Value As String)
        mySearchBase = Value
      End Set
    End Property

    Public Property SearchAttribute() As String
      Get
        Return mySearchAttribute
      End Get
      Set(ByVal Value As String)
        mySearchAttribute = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    ''' <summary>
    ''' XmlSerializer needs this public parameterless constructor to create the object when it reads
    ''' XML.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Assigns all eight strings to a new instance. Strings are immutable, so the copy is
    ''' independent.
    ''' </summary>
    Public Function Copy() As CLdapServerInfo
      Dim ret As New CLdapServerInfo
      With ret
        .ServerAddress = Me.ServerAddress
        .SslOn = Me.SslOn
        .PortNo = Me.PortNo
        .SslPortNo = Me.SslPortNo
        .AuthenticationMethod = Me.AuthenticationMethod
        .TimeOut = Me.TimeOut
        .SearchBase = Me.SearchBase
        .SearchAttribute = Me.SearchAttribute
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Compares in declaration order with ordinal, case-sensitive String.Equals and stops at the
    ''' first difference. A server address that differs only in letter case already returns False.
    ''' objInfo and every property of this instance must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CLdapServerInfo) As Boolean
      With objInfo
        If Me.ServerAddress.Equals(.ServerAddress) = False Then Return False
        ' SslOn is compared as text like the other settings, and this class gives its value no
        ' meaning.
        If Me.SslOn.Equals(.SslOn) = False Then Return False
        If Me.PortNo.Equals(.PortNo) = False Then Return False
        If Me.SslPortNo.Equals(.SslPortNo) = False Then Return False
        If Me.AuthenticationMethod.Equals(.AuthenticationMethod) = False Then Return False
        If Me.TimeOut.Equals(.TimeOut) = False Then Return False
        If Me.SearchBase.Equals(.SearchBase) = False Then Return False
        If Me.SearchAttribute.Equals(.SearchAttribute) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
