' Holds one settings object per network feature of a device, from SNMP and TCP/IP through mail,
' WebDAV and IEEE 802.1X, and exposes each through a read/write property. Every backing field
' starts as a fresh instance, so a newly constructed object is fully populated without further
' calls. Copy builds a new holder by asking each child for its own Copy, and Equals walks the same
' children in the same order, stopping at the first one that differs. Both methods touch every
' child, so a feature added here needs a field, a property, a Copy line and an Equals line
' together, or copies and comparisons will leave it out.
Option Strict On
Option Explicit On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting
    ''' <summary>
    ''' CDeviceNetworkSetting management class
    ''' </summary>
    Public Class CDeviceNetworkSetting

#Region "Variables Declaration"
        ''' <summary>
        ''' Network Snmp
        ''' </summary>
        Private mySnmp As New CSnmp

        ''' <summary>
        ''' Like the other backing fields, this is created at construction time, so the getter
        ''' returns a usable object until a caller assigns Nothing through the setter.
        ''' </summary>
        Private myTcpipGeneral As New CTcpipGeneral

        Private myLpr As New CLpr

        Private myRawPort As New CRawPort

        Private myIpp As New CIpp

        Private myFtpClient As New CFtpClient

        Private myHttp As New CHttp

        Private myMailSend As New CMailSend

        Private myMailReceive As New CMailReceive

        Private mySlp As New CSlp

        Private myLdap As New CLdap

        Private mySsl As New CSsl

        Private myNetWare As New CNetWare

        Private myAppleTalk As New CAppleTalk

        Private myWindowsNetwork As New CWindowsNetwork

        Private myFtpd As New CFtpd

        Private myOpenApiSetting As New COpenAPISetting

        Private myIPFiltering As New CIPFiltering

        Private myNtp As New CNtp

        Private myTcpSocket As New CTcpSocket

        Private myBonjour As New CBonjour

        Private myNetworkFax As New CNetworkFax
        ''' <summary>
        ''' MailReceiveSmtp is a separate child from MailReceive; each is copied and compared on its
        ''' own, so a change to one never makes the other differ.
        ''' </summary>
        Private myMailReceiveSmtp As New CMailReceiveSmtp

        Private mySmime As New CSmimeSetting

        Private myWebService As New CWebServiceSetting

        Private myWebDav As New CWebDavSetting
        ''' <summary>
        ''' This backs the property spelled WebDavSever; the field and property names differ, so
        ''' search for both spellings when changing it.
        ''' </summary>
        Private myWebDavServer As New CWebDavServerSetting

        Private myIeee8021x As New CIeee8021x

        Private myCertificateVerification As New CCertificateVerification

        Private myBmlinksSetting As New CBmlinksSetting
        ''' <summary>
        ''' Last field in declaration order; Copy and Equals list the children in this same order,
        ''' which keeps the two methods easy to check against each other and against this region.
        ''' </summary>
        Private mySsdpSetting As New CSsdpSetting
#End Region

#Region "Property Declaration"
        ''' <summary>
        ''' Network Snmp Properties
        ''' </summary>
        Public Property Snmp() As CSnmp
            Get
                ' Getters hand back the stored field as is, with no lazy creation or validation;
                ' call Copy on the holder to obtain a separate settings tree.
                Return mySnmp
            End Get
            Set(ByVal Value As CSnmp)
                ' The setter accepts any value, including Nothing; a Nothing stored here makes
                ' Copy and Equals throw NullReferenceException when they reach this child, because
                ' both call methods on it directly.
                mySnmp = Value
            End Set
        End Property

        Public Property TcpipGeneral() As CTcpipGeneral
            Get
                Return myTcpipGeneral
            End Get
            Set(ByVal Value As CTcpipGeneral)
                myTcpipGeneral = Value
            End Set
        End Property

        Public Property Lpr() As CLpr
            Get
                Return myLpr
            End Get
            Set(ByVal Value As CLpr)
                myLpr = Value
            End Set
        End Property

        Public Property RawPort() As CRawPort
            Get
                Return myRawPort
            End Get
            Set(ByVal Value As CRawPort)
                myRawPort = Value
            End Set
        End Property

        Public Property Ipp() As CIpp
            Get
                Return myIpp
            End Get
            Set(ByVal Value As CIpp)
                myIpp = Value
            End Set
        End Property

        ''' <summary>
        ''' Square brackets only escape the identifier; the property is still named FtpClient for
        ''' callers and for serialization.
        ''' </summary>
        Public Property [FtpClient]() As CFtpClient
            Get
                Return myFtpClient
            End Get
            Set(ByVal Value As CFtpClient)
                myFtpClient = Value
            End Set
        End Property

        Public Property [Http]() As CHttp
            Get
                Return myHttp
            End Get
            Set(ByVal Value As CHttp)
                myHttp = Value
            End Set
        End Property

        Public Property [MailSend]() As CMailSend
            Get
                Return myMailSend
            End Get
            Set(ByVal Value As CMailSend)
                myMailSend = Value
            End Set
        End Property

        Public Property [MailReceive]() As CMailReceive
            Get
                Return myMailReceive
            End Get
            Set(ByVal Value As CMailReceive)
                myMailReceive = Value
            End Set
        End Property

        Public Property Slp() As CSlp
            Get
                Return mySlp
            End Get
            Set(ByVal Value As CSlp)
                mySlp = Value
            End Set
        End Property

        Public Property Ldap() As CLdap
            Get
                Return myLdap
            End Get
            Set(ByVal Value As CLdap)
                myLdap = Value
            End Set
        End Property

        Public Property Ssl() As CSsl
            Get
                Return mySsl
            End Get
            Set(ByVal Value As CSsl)
                mySsl = Value
            End Set
        End Property

        Public Property NetWare() As CNetWare
            Get
                Return myNetWare
            End Get
            Set(ByVal Value As CNetWare)
                myNetWare = Value
            End Set
        End Property

        Public Property AppleTalk() As CAppleTalk
            Get
                Return myAppleTalk
            End Get
            Set(ByVal Value As CAppleTalk)
                myAppleTalk = Value
            End Set
        End Property

        Public Property WindowsNetwork() As CWindowsNetwork
            Get
                Return myWindowsNetwork
            End Get
            Set(ByVal Value As CWindowsNetwork)
                myWindowsNetwork = Value
            End Set
        End Property

        Public Property Ftpd() As CFtpd
            Get
                Return myFtpd
            End Get
            Set(ByVal Value As CFtpd)
                myFtpd = Value
            End Set
        End Property

        Public Property OpenApiSetting() As COpenAPISetting
            Get
                Return myOpenApiSetting
            End Get
            Set(ByVal Value As COpenAPISetting)
                myOpenApiSetting = Value
            End Set
        End Property

        Public Property IPFiltering() As CIPFiltering
            Get
                Return myIPFiltering
            End Get
            Set(ByVal Value As CIPFiltering)
                myIPFiltering = Value
            End Set
        End Property

        Public Property Ntp() As CNtp
            Get
                Return myNtp
            End Get
            Set(ByVal Value As CNtp)
                myNtp = Value
            End Set
        End Property

        Public Property TcpSocket() As CTcpSocket
            Get
                Return myTcpSocket
            End Get
            Set(ByVal Value As CTcpSocket)
                myTcpSocket = Value
            End Set
        End Property

        Public Property [Bonjour]() As CBonjour
            Get
                Return myBonjour
            End Get
            Set(ByVal Value As CBonjour)
                myBonjour = Value
            End Set
        End Property

        Public Property [NetworkFax]() As CNetworkFax
            Get
                Return myNetworkFax
            End Get
            Set(ByVal Value As CNetworkFax)
                myNetworkFax = Value
            End Set
        End Property

        Public Property [MailReceiveSmtp]() As CMailReceiveSmtp
            Get
                Return myMailReceiveSmtp
            End Get
            Set(ByVal Value As CMailReceiveSmtp)
                myMailReceiveSmtp = Value
            End Set
        End Property

        Public Property Smime() As CSmimeSetting
            Get
                Return mySmime
            End Get
            Set(ByVal Value As CSmimeSetting)
                mySmime = Value
            End Set
        End Property

        Public Property WebService() As CWebServiceSetting
            Get
                Return myWebService
            End Get
            Set(ByVal Value As CWebServiceSetting)
                myWebService = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes and reads this property under the element name WebDavSetting
        ''' instead of WebDav; the other properties have no such attribute and map to their own
        ''' names, so renaming one of them changes the XML element it uses.
        ''' </summary>
        <Xml.Serialization.XmlElement(ElementName:="WebDavSetting")>
        Public Property WebDav() As CWebDavSetting
            Get
                Return myWebDav
            End Get
            Set(ByVal Value As CWebDavSetting)
                myWebDav = Value
            End Set
        End Property

        ''' <summary>
        ''' The spelling WebDavSever is part of the public surface and, with no XmlElement
        ''' attribute, is also the element name XmlSerializer uses, so correcting it changes both
        ''' the callers' code and the serialized form.
        ''' </summary>
        Public Property WebDavSever() As CWebDavServerSetting
            Get
                Return myWebDavServer
            End Get
            Set(ByVal Value As CWebDavServerSetting)
                myWebDavServer = Value
            End Set
        End Property

        Public Property Ieee8021x() As CIeee8021x
            Get
                Return myIeee8021x
            End Get
            Set(ByVal Value As CIeee8021x)
                myIeee8021x = Value
            End Set
        End Property
        Public Property [CertificateVerification]() As CCertificateVerification
            Get
                Return myCertificateVerification
            End Get
            Set(ByVal Value As CCertificateVerification)
                myCertificateVerification = Value
            End Set
        End Property

        Public Property [BmlinksSetting]() As CBmlinksSetting
            Get
                Return myBmlinksSetting
            End Get
            Set(ByVal Value As CBmlinksSetting)
                myBmlinksSetting = Value
            End Set
        End Property

        ''' <summary>
        ''' Like every other property here, this is a plain get and set of the backing field with no
        ''' change notification, so assigning a new object replaces the child without touching the
        ''' others.
        ''' </summary>
        Public Property [SsdpSetting]() As CSsdpSetting
            Get
                Return mySsdpSetting
            End Get
            Set(ByVal Value As CSsdpSetting)
                mySsdpSetting = Value
            End Set
        End Property

#End Region

#Region "Copy Method"
        ''' <summary>
        ''' Builds a new holder whose children come from each child's own Copy method, so how deep
        ''' the copy goes is decided by those child classes and not here.
        ''' </summary>
        Public Function Copy() As CDeviceNetworkSetting
            ' The constructor creates default children first; each is discarded as the matching
            ' property below is assigned from the source.
            Dim objInfo As New CDeviceNetworkSetting
            With objInfo
                ' Each call reads the source child through its getter; if any source child is
                ' Nothing, the copy stops with NullReferenceException and no holder is returned.
                .Snmp = Me.Snmp.Copy
                .TcpipGeneral = Me.TcpipGeneral.Copy
                .Lpr = Me.Lpr.Copy
                .RawPort = Me.RawPort.Copy
                .Ipp = Me.Ipp.Copy
                .FtpClient = Me.FtpClient.Copy
                .Http = Me.Http.Copy
                .MailSend = Me.MailSend.Copy
                .MailReceive = Me.MailReceive.Copy
                .Slp = Me.Slp.Copy
                .Ldap = Me.Ldap.Copy
                .Ssl = Me.Ssl.Copy
                .NetWare = Me.NetWare.Copy
                .AppleTalk = Me.AppleTalk.Copy
                .WindowsNetwork = Me.WindowsNetwork.Copy
                .Ftpd = Me.Ftpd.Copy
                .OpenApiSetting = Me.OpenApiSetting.Copy
                .IPFiltering = Me.IPFiltering.Copy
                .Ntp = Me.Ntp.Copy
                .TcpSocket = Me.TcpSocket.Copy
                .Bonjour = Me.Bonjour.Copy
                .NetworkFax = Me.NetworkFax.Copy
                .MailReceiveSmtp = Me.MailReceiveSmtp.Copy
                .Smime = Me.Smime.Copy
                .WebService = Me.WebService.Copy
                .WebDav = Me.WebDav.Copy
                .WebDavSever = Me.WebDavSever.Copy
                .Ieee8021x = Me.Ieee8021x.Copy
                .CertificateVerification = Me.CertificateVerification.Copy
                .BmlinksSetting = Me.BmlinksSetting.Copy
                ' Every field in the declaration region has an assignment above; a child left out
                ' of this block would keep its fresh default in the copy instead of the source's
                ' values.
                .SsdpSetting = Me.SsdpSetting.Copy

            End With
            Return objInfo
        End Function

#End Region

#Region "Equals Method"
        ''' <summary>
        ''' Declared Overloads, not Overrides: this runs only when the argument is typed as
        ''' CDeviceNetworkSetting, while calls through Object, such as those made by collections,
        ''' still use Object.Equals and its reference equality.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeviceNetworkSetting) As Boolean
            ' The local alias adds no behavior; passing Nothing makes the first member access in
            ' the With block throw NullReferenceException rather than return False.
            Dim obj As CDeviceNetworkSetting = objInfo
            With obj
                ' Each line compares this instance's child with the argument's child through the
                ' child type's Equals, and the first mismatch returns False without checking the
                ' rest; for example, differing Lpr settings return after only the Snmp,
                ' TcpipGeneral and Lpr checks.
                If Not Snmp.Equals(.Snmp) Then Return False
                If Not TcpipGeneral.Equals(.TcpipGeneral) Then Return False
                If Not Lpr.Equals(.Lpr) Then Return False
                If Not RawPort.Equals(.RawPort) Then Return False
                If Not Ipp.Equals(.Ipp) Then Return False
                If Not FtpClient.Equals(.FtpClient) Then Return False
                If Not Http.Equals(.Http) Then Return False
                If Not MailSend.Equals(.MailSend) Then Return False
                If Not MailReceive.Equals(.MailReceive) Then Return False
                If Not Slp.Equals(.Slp) Then Return False
                If Not Ldap.Equals(.Ldap) Then Return False
                If Not Ssl.Equals(.Ssl) Then Return False
                If Not NetWare.Equals(.NetWare) Then Return False
                If Not AppleTalk.Equals(.AppleTalk) Then Return False
                If Not WindowsNetwork.Equals(.WindowsNetwork) Then Return False
                If Not Ftpd.Equals(.Ftpd) Then Return False
                If Not OpenApiSetting.Equals(.OpenApiSetting) Then Return False
                If Not IPFiltering.Equals(.IPFiltering) Then Return False
                If Not Ntp.Equals(.Ntp) Then Return False
                If Not TcpSocket.Equals(.TcpSocket) Then Return False
                If Not Bonjour.Equals(.Bonjour) Then Return False
                If Not NetworkFax.Equals(.NetworkFax) Then Return False
                If Not MailReceiveSmtp.Equals(.MailReceiveSmtp) Then Return False
                If Not Smime.Equals(.Smime) Then Return False
                If Not WebService.Equals(.WebService) Then Return False
                ' The two WebDAV children are compared separately, so matching WebDav settings do
                ' not make WebDavSever count as equal.
                If Not WebDav.Equals(.WebDav) Then Return False
                If Not WebDavSever.Equals(.WebDavSever) Then Return False
                If Not Ieee8021x.Equals(.Ieee8021x) Then Return False
                If Not CertificateVerification.Equals(.CertificateVerification) Then Return False
                If Not BmlinksSetting.Equals(.BmlinksSetting) Then Return False
                If Not SsdpSetting.Equals(.SsdpSetting) Then Return False
            End With
            ' Reached only when every child, checked in sequence, compared equal.
            Return True
        End Function
#End Region

    End Class
End Namespace
