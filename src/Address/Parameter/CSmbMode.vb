Namespace Address.Parameter
    ''' <summary>
    ''' SMB宛先
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CSmbMode

#Region "Fields"

        ''' <summary>
        ''' Five independent strings, each empty at construction and after SetDefault; Password is
        ''' an ordinary string field, handled exactly like the others in Copy, Equals and
        ''' SetDefault.
        ''' </summary>
        Private myHost As String = ""
        Private myUser As String = ""
        Private myChangePassFlg As String = ""
        Private myPassword As String = ""
        Private myFolder As String = ""

#End Region

#Region "Properties"

        Public Property Host() As String
            Get
                Return myHost
            End Get
            Set(ByVal value As String)
                myHost = value
            End Set
        End Property

        Public Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal value As String)
                myUser = value
            End Set
        End Property

        ''' <summary>
        ''' ChangePassFlg is a separate string; nothing in this class ties its value to Password, so
        ''' setting one never changes the other.
        ''' </summary>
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

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies all five values, Password included, so the clone is a complete, independent copy.
        ''' </summary>
        Public Function Copy() As CSmbMode
            Dim Obj As New CSmbMode
            With Obj
                .Host = Me.Host
                .User = Me.User
                .ChangePassFlg = Me.ChangePassFlg
                .Password = Me.Password
                .Folder = Me.Folder
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares Host, User, ChangePassFlg, Password and Folder in that order with ordinal,
        ''' case-sensitive String.Equals, so host or folder names that differ only in letter case
        ''' compare unequal; objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSmbMode) As Boolean
            With objInfo
                If Not Me.Host.Equals(.Host) Then Return False
                If Not Me.User.Equals(.User) Then Return False
                If Not Me.ChangePassFlg.Equals(.ChangePassFlg) Then Return False
                If Not Me.Password.Equals(.Password) Then Return False
                If Not Me.Folder.Equals(.Folder) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Clears every field, Password included, to the same empty string the initialisers use, so
        ''' a reset instance equals a new one.
        ''' </summary>
        Public Sub SetDefault()
            myHost = ""
            myUser = ""
            myChangePassFlg = ""
            myPassword = ""
            myFolder = ""
        End Sub

#End Region

    End Class
End Namespace
