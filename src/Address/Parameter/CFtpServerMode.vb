Namespace Address.Parameter
    ''' <summary>
    ''' FTP宛先
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFtpServerMode

#Region "Fields"

        ''' <summary>
        ''' All nine settings, including PortNo, Anonymous and Passive, are plain strings that start
        ''' empty. No value is parsed or checked here, and Equals never sees Nothing unless a setter
        ''' assigns it.
        ''' </summary>
        Private myUser As String = ""
        Private myChangePassFlg As String = ""
        ''' <summary>
        ''' Password is held as an ordinary string. Copy duplicates it and Equals compares it like
        ''' every other field, so two entries that differ only in Password are not equal.
        ''' </summary>
        Private myPassword As String = ""
        Private myFolder As String = ""
        Private myAddress As String = ""
        Private myPortNo As String = ""
        Private myProxy As String = ""
        Private myAnonymous As String = ""
        Private myPassive As String = ""

#End Region

#Region "Properties"

        Public Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal value As String)
                myUser = value
            End Set
        End Property

        Public Property ChangePassFlg() As String
            Get
                Return myChangePassFlg
            End Get
            Set(ByVal value As String)
                myChangePassFlg = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Property Folder() As String
            Get
                Return myFolder
            End Get
            Set(ByVal value As String)
                myFolder = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return myAddress
            End Get
            Set(ByVal value As String)
                myAddress = value
            End Set
        End Property

        ''' <summary>
        ''' PortNo is text, so "21" and "021" are different values to Equals, and an empty string is
        ''' a legal value here.
        ''' </summary>
        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal value As String)
                myPortNo = value
            End Set
        End Property

        Public Property Proxy() As String
            Get
                Return myProxy
            End Get
            Set(ByVal value As String)
                myProxy = value
            End Set
        End Property

        Public Property Anonymous() As String
            Get
                Return myAnonymous
            End Get
            Set(ByVal value As String)
                myAnonymous = value
            End Set
        End Property

        Public Property Passive() As String
            Get
                Return myPassive
            End Get
            Set(ByVal value As String)
                myPassive = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the nine strings field for field. There is no nested object, so assigning the
        ''' strings is enough for the copy to be independent.
        ''' </summary>
        Public Function Copy() As CFtpServerMode
            Dim Obj As New CFtpServerMode
            With Obj
                .User = Me.User
                .ChangePassFlg = Me.ChangePassFlg
                .Password = Me.Password
                .Folder = Me.Folder
                .Address = Me.Address
                .PortNo = Me.PortNo
                .Proxy = Me.Proxy
                .Anonymous = Me.Anonymous
                .Passive = Me.Passive
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the nine strings in declaration order with ordinal, case-sensitive String.Equals,
        ''' so "ftp" and "FTP" in Folder count as different. objInfo and every property on both
        ''' sides must be non-Nothing, or the call throws NullReferenceException. As an overload it
        ''' leaves Object.Equals and GetHashCode at reference semantics.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFtpServerMode) As Boolean
            With objInfo
                If Not Me.User.Equals(.User) Then Return False
                If Not Me.ChangePassFlg.Equals(.ChangePassFlg) Then Return False
                If Not Me.Password.Equals(.Password) Then Return False
                If Not Me.Folder.Equals(.Folder) Then Return False
                If Not Me.Address.Equals(.Address) Then Return False
                If Not Me.PortNo.Equals(.PortNo) Then Return False
                If Not Me.Proxy.Equals(.Proxy) Then Return False
                If Not Me.Anonymous.Equals(.Anonymous) Then Return False
                If Not Me.Passive.Equals(.Passive) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Returns every field to the empty string it had at construction, so afterwards the object
        ''' equals a newly constructed CFtpServerMode.
        ''' </summary>
        Public Sub SetDefault()
            myUser = ""
            myChangePassFlg = ""
            myPassword = ""
            myFolder = ""
            myAddress = ""
            myPortNo = ""
            myProxy = ""
            myAnonymous = ""
            myPassive = ""
        End Sub

#End Region

    End Class
End Namespace
