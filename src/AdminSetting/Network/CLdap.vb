' Holds the LDAP settings: an enable flag stored as text, the key of the default server, and a
' list of server entries. Copy builds an independent instance by cloning the server list through
' its own Copy. Equals compares the two strings and then delegates to the list's Equals. IsEnable
' exposes the flag as a Boolean and is kept out of serialization.
Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter
Namespace AdminSetting.Network
    ' Class name: CLdap
    ' <summary>
    ' </summary>
    ' <remarks>Information of Ldap</remarks>
    <System.Xml.Serialization.XmlType("Ldap")> _
    Public Class CLdap

        Public Const LDAPServerList_MAX As Integer = 5

        ''' <summary>
        ''' Keys "1" to "5" for the default server; their count matches LDAPServerList_MAX.
        ''' </summary>
        Public Const LdapServer1 As String = "1"
        Public Const LdapServer2 As String = "2"
        Public Const LdapServer3 As String = "3"
        Public Const LdapServer4 As String = "4"
        Public Const LdapServer5 As String = "5"
        ' <summary>
        ' Definition of member variables
        ' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' The default server starts as key "1".
        ''' </summary>
        Private myDefaultServer As String = LdapServer1
        Private myServerList As New CLDAPServerList()

        ' <summary>
        ' Definition of properties
        ' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property
        Public Property DefaultServer() As String
            Get
                Return Me.myDefaultServer
            End Get
            Set(ByVal Value As String)
                Me.myDefaultServer = Value
            End Set
        End Property
        ''' <summary>
        ''' The list is serialized as an unqualified array element, and each entry becomes an
        ''' unqualified "Server" element typed as CLdapServer.
        ''' </summary>
        <System.Xml.Serialization.XmlArray(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItem(ElementName:="Server", Type:=GetType(CLdapServer), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ServerList() As CLDAPServerList
            Get
                Return Me.myServerList
            End Get
            Set(ByVal Value As CLDAPServerList)
                Me.myServerList = Value
            End Set
        End Property
        ' <summary>
        ' Definition of method
        ' </summary>
        Public Function Copy() As CLdap
            Dim r As New CLdap

            With r
                .Enable = Me.Enable
                .DefaultServer = Me.DefaultServer
                ' Only the server list is a reference type here, so it is the only member cloned
                ' through Copy.
                .ServerList = Me.ServerList.Copy()
            End With

            Return r
        End Function

        ''' <summary>
        ''' objInfo must be non-null. The strings are compared ordinally and case-sensitively; the
        ''' list decides its own equality.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLdap) As Boolean
            Dim tmpObj As CLdap = objInfo

            If Me.Enable.Equals(tmpObj.Enable) = False Then Return False
            If Me.DefaultServer.Equals(tmpObj.DefaultServer) = False Then Return False
            If Me.ServerList.Equals(tmpObj.ServerList) = False Then Return False

            Return True
        End Function

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool throws InvalidCastException for text that is neither a Boolean word nor a
                ' number, such as an empty string.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                myEnable = CStr(Value)
            End Set
        End Property
    End Class

End Namespace
