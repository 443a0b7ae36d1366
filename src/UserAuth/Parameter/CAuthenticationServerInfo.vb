Namespace UserAuth.Parameter

  ''' <summary>
  ''' 認証サーバー情報 (item of CAuthenticationServerInfoList).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CAuthenticationServerInfo

    ''' <summary>
    ''' Index, ServerName and ServerType are kept as text from ""; nothing here parses Index as a
    ''' number or checks ServerType against a list.
    ''' </summary>
    Private myIndex As String = ""
    Private myServerName As String = ""
    Private myServerType As String = ""
    ''' <summary>
    ''' New entries start as NotRegistered, value 1 in EEditFlag's implicit numbering, so an entry
    ''' built in code does not carry Registered until a caller sets it.
    ''' </summary>
    Private myEditFlag As Common.CEnumDefine.EEditFlag = Common.CEnumDefine.EEditFlag.NotRegistered
    ''' <summary>
    ''' All four protocol-specific info objects exist on every instance whatever ServerType holds,
    ''' so Copy and Equals call into them without Nothing checks.
    ''' </summary>
    Private myActiveDirectoryInfo As New CActiveDirectoryInfo
    Private myNtlmInfo As New CNtlmInfo
    Private myNdsInfo As New CNdsInfo
    Private myLdapServerInfo As New CLdapServerInfo

#Region "Property"

    Public Property Index() As String
      Get
        Return myIndex
      End Get
      Set(ByVal Value As String)
        myIndex = Value
      End Set
    End Property

    Public Property ServerName() As String
      Get
        Return myServerName
      End Get
      Set(ByVal Value As String)
        myServerName = Value
      End Set
    End Property

    Public Property ServerType() As String
      Get
        Return myServerType
      End Get
      Set(ByVal Value As String)
        myServerType = Value
      End Set
    End Property

    Public Property EditFlag() As Common.CEnumDefine.EEditFlag
      Get
        Return myEditFlag
      End Get
      Set(ByVal Value As Common.CEnumDefine.EEditFlag)
        myEditFlag = Value
      End Set
    End Property

    Public Property ActiveDirectoryInfo() As CActiveDirectoryInfo
      Get
        Return myActiveDirectoryInfo
      End Get
      Set(ByVal Value As CActiveDirectoryInfo)
        myActiveDirectoryInfo = Value
      End Set
    End Property

    Public Property NtlmInfo() As CNtlmInfo
      Get
        Return myNtlmInfo
      End Get
      Set(ByVal Value As CNtlmInfo)
        myNtlmInfo = Value
      End Set
    End Property

    Public Property NdsInfo() As CNdsInfo
      Get
        Return myNdsInfo
      End Get
      Set(ByVal Value As CNdsInfo)
        myNdsInfo = Value
      End Set
    End Property

    Public Property LdapServerInfo() As CLdapServerInfo
      Get
        Return myLdapServerInfo
      End Get
      Set(ByVal Value As CLdapServerInfo)
        myLdapServerInfo = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The edit flag is copied too, so a copy carries the same edit state; the four nested objects
    ''' each go through their own Copy.
    ''' </summary>
    Public Function Copy() As CAuthenticationServerInfo
      Dim ret As New CAuthenticationServerInfo
      With ret
        .Index = Me.Index
        .ServerName = Me.ServerName
        .ServerType = Me.ServerType
        .EditFlag = Me.EditFlag
        .ActiveDirectoryInfo = Me.ActiveDirectoryInfo.Copy()
        .NtlmInfo = Me.NtlmInfo.Copy()
        .NdsInfo = Me.NdsInfo.Copy()
        .LdapServerInfo = Me.LdapServerInfo.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Returns False at the first difference, checking the strings as ordinal text, then EditFlag,
    ''' then the nested objects in declaration order; a Nothing objInfo throws
    ''' NullReferenceException.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthenticationServerInfo) As Boolean
      With objInfo
        If Me.Index.Equals(.Index) = False Then Return False
        If Me.ServerName.Equals(.ServerName) = False Then Return False
        If Me.ServerType.Equals(.ServerType) = False Then Return False
        ' EditFlag is part of equality, so two entries with identical server data but, for
        ' example, Modified and Registered flags compare unequal.
        If Me.EditFlag <> .EditFlag Then Return False
        ' All four nested infos are compared whatever ServerType holds, so a difference in a block
        ' for another protocol still makes the entries unequal.
        If Me.ActiveDirectoryInfo.Equals(.ActiveDirectoryInfo) = False Then Return False
        If Me.NtlmInfo.Equals(.NtlmInfo) = False Then Return False
        If Me.NdsInfo.Equals(.NdsInfo) = False Then Return False
        If Me.LdapServerInfo.Equals(.LdapServerInfo) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
