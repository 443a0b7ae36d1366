Namespace Address.Parameter
    ''' <summary>
    ''' 宛先情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CAddressInfo

#Region "Fields"

        ''' <summary>
        ''' Every string field starts as "" and every mode object is created here. Copy, Equals,
        ''' SetDefault and GetKeyString can therefore dereference them without a Nothing check, as
        ''' long as no setter stores Nothing.
        ''' </summary>
        Private mySendMode As String = ""
        ''' <summary>
        ''' The ten destination objects live as long as this instance; SetDefault resets them in
        ''' place instead of replacing them.
        ''' </summary>
        Private myEmailMode As New CEmailMode
        Private myFtpServerMode As New CFtpServerMode
        Private mySmbMode As New CSmbMode
        Private myBoxMode As New CBoxMode
        Private myFaxMode As New CFaxMode
        Private myIfaxMode As New CIfaxMode
        Private mySipFaxMode As New CSipFaxMode
        Private myIPAddressFaxMode As New CIPAddressFaxMode
        Private myWebDavMode As New CWebDavMode
        ''' <summary>
        ''' CertificationData, SmimeData, ImageType and IconID are copied and compared but are left
        ''' out of GetKeyString, so two entries differing only in these produce the same key.
        ''' </summary>
        Private myCertificationData As String = ""
        Private mySmimeData As String = ""
        Private myImageType As String = ""
        Private myIconID As String = ""
        Private myAbbrNo As String = ""
        Private myGroupAbbrNo As String = ""

#End Region

#Region "Properties"

        ''' <summary>
        ''' Nothing here restricts the value; GetKeyString places it first in the key.
        ''' </summary>
        Public Property SendMode() As String
            Get
                Return mySendMode
            End Get
            Set(ByVal value As String)
                mySendMode = value
            End Set
        End Property

        ''' <summary>
        ''' This setter, like the other mode setters below, swaps the whole object. Later SetDefault
        ''' and Copy calls act on the new object, not on one previously returned by the getter.
        ''' </summary>
        Public Property EmailMode() As CEmailMode
            Get
                Return myEmailMode
            End Get
            Set(ByVal value As CEmailMode)
                myEmailMode = value
            End Set
        End Property

        Public Property FtpServerMode() As CFtpServerMode
            Get
                Return myFtpServerMode
            End Get
            Set(ByVal value As CFtpServerMode)
                myFtpServerMode = value
            End Set
        End Property

        Public Property SmbMode() As CSmbMode
            Get
                Return mySmbMode
            End Get
            Set(ByVal value As CSmbMode)
                mySmbMode = value
            End Set
        End Property

        Public Property BoxMode() As CBoxMode
            Get
                Return myBoxMode
            End Get
            Set(ByVal value As CBoxMode)
                myBoxMode = value
            End Set
        End Property

        Public Property FaxMode() As CFaxMode
            Get
                Return myFaxMode
            End Get
            Set(ByVal value As CFaxMode)
                myFaxMode = value
            End Set
        End Property

        Public Property IfaxMode() As CIfaxMode
            Get
                Return myIfaxMode
            End Get
            Set(ByVal value As CIfaxMode)
                myIfaxMode = value
            End Set
        End Property

        Public Property SipFaxMode() As CSipFaxMode
            Get
                Return mySipFaxMode
            End Get
            Set(ByVal value As CSipFaxMode)
                mySipFaxMode = value
            End Set
        End Property

        Public Property IPAddressFaxMode() As CIPAddressFaxMode
            Get
                Return myIPAddressFaxMode
            End Get
            Set(ByVal value As CIPAddressFaxMode)
                myIPAddressFaxMode = value
            End Set
        End Property

        Public Property WebDavMode() As CWebDavMode
            Get
                Return myWebDavMode
            End Get
            Set(ByVal value As CWebDavMode)
                myWebDavMode = value
            End Set
        End Property

        Public Property CertificationData() As String
            Get
                Return myCertificationData
            End Get
            Set(ByVal value As String)
                myCertificationData = value
            End Set
        End Property

        Public Property SmimeData() As String
            Get
                Return mySmimeData
            End Get
            Set(ByVal value As String)
                mySmimeData = value
            End Set
        End Property

        Public Property ImageType() As String
            Get
                Return myImageType
            End Get
            Set(ByVal value As String)
                myImageType = value
            End Set
        End Property

        Public Property IconID() As String
            Get
                Return myIconID
            End Get
            Set(ByVal value As String)
                myIconID = value
            End Set
        End Property

        Public Property AbbrNo() As String
            Get
                Return myAbbrNo
            End Get
            Set(ByVal value As String)
                myAbbrNo = value
            End Set
        End Property

        Public Property GroupAbbrNo() As String
            Get
                Return myGroupAbbrNo
            End Get
            Set(ByVal value As String)
                myGroupAbbrNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Deep copy: each mode object is duplicated through its own Copy, and strings are assigned
        ''' directly because they are immutable. The result shares no mode object with this
        ''' instance.
        ''' </summary>
        Public Function Copy() As CAddressInfo
            Dim Obj As New CAddressInfo
            With Obj
                .SendMode = Me.SendMode
                .EmailMode = Me.EmailMode.Copy()
                .FtpServerMode = Me.FtpServerMode.Copy()
                .SmbMode = Me.SmbMode.Copy()
                .BoxMode = Me.BoxMode.Copy()
                .FaxMode = Me.FaxMode.Copy()
                .IfaxMode = Me.IfaxMode.Copy()
                .SipFaxMode = Me.SipFaxMode.Copy()
                .IPAddressFaxMode = Me.IPAddressFaxMode.Copy()
                .WebDavMode = Me.WebDavMode.Copy()
                .CertificationData = Me.CertificationData
                .SmimeData = Me.SmimeData
                .ImageType = Me.ImageType
                .IconID = Me.IconID
                .AbbrNo = Me.AbbrNo
                .GroupAbbrNo = Me.GroupAbbrNo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, because the first member access on it would throw
        ''' NullReferenceException. Checks run in field order and stop at the first difference.
        ''' String comparisons are ordinal and case-sensitive, so "Email" and "email" differ; each
        ''' mode object is compared by its own Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAddressInfo) As Boolean
            With objInfo
                If Not Me.SendMode.Equals(.SendMode) Then Return False
                If Not Me.EmailMode.Equals(.EmailMode) Then Return False
                If Not Me.FtpServerMode.Equals(.FtpServerMode) Then Return False
                If Not Me.SmbMode.Equals(.SmbMode) Then Return False
                If Not Me.BoxMode.Equals(.BoxMode) Then Return False
                If Not Me.FaxMode.Equals(.FaxMode) Then Return False
                If Not Me.IfaxMode.Equals(.IfaxMode) Then Return False
                If Not Me.SipFaxMode.Equals(.SipFaxMode) Then Return False
                If Not Me.IPAddressFaxMode.Equals(.IPAddressFaxMode) Then Return False
                If Not Me.WebDavMode.Equals(.WebDavMode) Then Return False
                If Not Me.CertificationData.Equals(.CertificationData) Then Return False
                If Not Me.SmimeData.Equals(.SmimeData) Then Return False
                If Not Me.ImageType.Equals(.ImageType) Then Return False
                If Not Me.IconID.Equals(.IconID) Then Return False
                If Not Me.AbbrNo.Equals(.AbbrNo) Then Return False
                If Not Me.GroupAbbrNo.Equals(.GroupAbbrNo) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets in place: strings go back to "", and each mode object keeps its identity but is
        ''' cleared through its own SetDefault. References obtained earlier from the getters
        ''' therefore see the cleared values.
        ''' </summary>
        Public Sub SetDefault()
            mySendMode = ""
            myEmailMode.SetDefault()
            myFtpServerMode.SetDefault()
            mySmbMode.SetDefault()
            myBoxMode.SetDefault()
            myFaxMode.SetDefault()
            myIfaxMode.SetDefault()
            mySipFaxMode.SetDefault()
            myIPAddressFaxMode.SetDefault()
            myWebDavMode.SetDefault()
            myCertificationData = ""
            mySmimeData = ""
            myImageType = ""
            myIconID = ""
            myAbbrNo = ""
            myGroupAbbrNo = ""
        End Sub

        ''' <summary>
        ''' 宛先を表す値を連結した文字列を返します。
        ''' </summary>
        Public Function GetKeyString() As String
            ' As in CWebDavMode.GetKeyString, each destination value is followed by a line break;
            ' passwords are part of the key and ChangePassFlg is not. The WebDav key comes last.
            Dim sbInfo As New System.Text.StringBuilder
            ' The order of these 23 values defines the key layout, so reordering or adding one
            ' changes every key produced. A Nothing string appends nothing but still gets its line
            ' break. With only SendMode "Fax" and FaxMode.PhoneNumber "0123456789" set, the output
            ' is "Fax", fifteen empty lines, "0123456789", six empty lines, then the WebDav key.
            For Each value As String In New String() { _
                Me.mySendMode, Me.myEmailMode.ToInfo, Me.myFtpServerMode.User, Me.myFtpServerMode.Password, _
                Me.myFtpServerMode.Folder, Me.myFtpServerMode.Address, Me.myFtpServerMode.PortNo, Me.myFtpServerMode.Proxy, _
                Me.myFtpServerMode.Anonymous, Me.myFtpServerMode.Passive, Me.mySmbMode.Host, Me.mySmbMode.User, _
                Me.mySmbMode.Password, Me.mySmbMode.Folder, Me.myBoxMode.Name, Me.myBoxMode.BoxID, _
                Me.myFaxMode.PhoneNumber, Me.myIfaxMode.ToInfo, Me.mySipFaxMode.PhoneNumber, Me.myIPAddressFaxMode.Host, _
                Me.myIPAddressFaxMode.PortNo, Me.myAbbrNo, Me.myGroupAbbrNo _
            }
                sbInfo.Append(value)
                ' ControlChars.NewLine is a carriage return plus a line feed, so each value adds
                ' two characters beyond its own length.
                sbInfo.Append(ControlChars.NewLine)
            Next
            ' No separator is appended after this part, so the key ends exactly with what
            ' CWebDavMode.GetKeyString returns.
            sbInfo.Append(Me.myWebDavMode.GetKeyString)
            Return sbInfo.ToString
        End Function

#End Region

    End Class
End Namespace
