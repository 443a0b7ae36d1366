' Holds the settings for receiving mail over SMTP: enable and DSN switches stored as "On"/"Off"
' text, the SSL mode, plain and SSL ports, a timeout, a connection limit, and nested
' authentication and domain-filter objects. All scalar values are strings so they serialize as
' text. Copy clones the two nested objects through their own Copy methods and assigns the strings
' directly. Equals compares every field in declaration order. IsEnable and IsDsnResult map the
' switch strings to Booleans, treating only "Off" as False, and neither appears in the XML.
Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter
Namespace AdminSetting.Network
    ' Class name: CMailReceiveSmtp
    ' <summary>
    ' </summary>
    ' <remarks>Information of MailReceiveSmtp</remarks>
    <System.Xml.Serialization.XmlType("MailReceiveSmtp")> _
    Public Class CMailReceiveSmtp

        'SslType
        Public Const SslType_Off As String = "Off"
        ''' <summary>
        ''' The three SSL modes. SslType_Off also serves as the "Off" value for the Enable and
        ''' DsnResult switches.
        ''' </summary>
        Public Const SslType_SslOnly As String = "SslOnly"
        Public Const SslType_SslBoth As String = "SslBoth"

        ' <summary>
        ' Definition of member variables
        ' </summary>
        Private myEnable As String = SslType_Off
        ''' <summary>
        ''' Enable and SslType both start as "Off", so a new instance reads IsEnable = False.
        ''' </summary>
        Private mySslType As String = SslType_Off
        ''' <summary>
        ''' Ports, timeout and connection limit are stored as text defaults, and no range or number
        ''' check is made in this class.
        ''' </summary>
        Private myPortNo As String = "25"
        Private mySslPortNo As String = "465"
        Private myTimeOut As String = "300"
        ''' <summary>
        ''' Created eagerly so that Copy and Equals can call the nested objects directly; setting
        ''' either one to Nothing would make those calls throw.
        ''' </summary>
        Private myMailReceiveSmtpAuthentication As New CMailReceiveSmtpAuthentication()
        Private myDomainFilter As New CMailReceiveSmtpDomainFilter()
        ''' <summary>
        ''' DSN starts as "On", so IsDsnResult is True for a new instance.
        ''' </summary>
        Private myDsnResult As String = "On"
        Private myMaxConnectCount As String = "1"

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
        Public Property SslType() As String
            Get
                Return Me.mySslType
            End Get
            Set(ByVal Value As String)
                Me.mySslType = Value
            End Set
        End Property
        Public Property PortNo() As String
            Get
                Return Me.myPortNo
            End Get
            Set(ByVal Value As String)
                Me.myPortNo = Value
            End Set
        End Property
        Public Property SslPortNo() As String
            Get
                Return Me.mySslPortNo
            End Get
            Set(ByVal Value As String)
                Me.mySslPortNo = Value
            End Set
        End Property
        ''' <summary>TimeOut</summary>
        Public Property TimeOut() As String
            Get
                Return Me.myTimeOut
            End Get
            Set(ByVal Value As String)
                Me.myTimeOut = Value
            End Set
        End Property
        Public Property MailReceiveSmtpAuthentication() As CMailReceiveSmtpAuthentication
            Get
                Return Me.myMailReceiveSmtpAuthentication
            End Get
            Set(ByVal Value As CMailReceiveSmtpAuthentication)
                Me.myMailReceiveSmtpAuthentication = Value
            End Set
        End Property
        Public Property DomainFilter() As CMailReceiveSmtpDomainFilter
            Get
                Return Me.myDomainFilter
            End Get
            Set(ByVal Value As CMailReceiveSmtpDomainFilter)
                Me.myDomainFilter = Value
            End Set
        End Property
        Public Property DsnResult() As String
            Get
                Return Me.myDsnResult
            End Get
            Set(ByVal Value As String)
                Me.myDsnResult = Value
            End Set
        End Property
        Public Property MaxConnectCount() As String
            Get
                Return Me.myMaxConnectCount
            End Get
            Set(ByVal Value As String)
                Me.myMaxConnectCount = Value
            End Set
        End Property

        ' <summary>
        ' Definition of method
        ' </summary>
        Public Function Copy() As CMailReceiveSmtp
            Dim r As New CMailReceiveSmtp

            With r
                .Enable = Me.Enable
                .SslType = Me.SslType
                .PortNo = Me.PortNo
                .SslPortNo = Me.SslPortNo
                .TimeOut = Me.TimeOut
                ' Only the two nested objects are cloned; the seven strings are assigned as they
                ' are.
                .MailReceiveSmtpAuthentication = Me.MailReceiveSmtpAuthentication.Copy()
                .DomainFilter = Me.DomainFilter.Copy()
                .DsnResult = Me.DsnResult
                .MaxConnectCount = Me.MaxConnectCount

            End With

            Return r
        End Function

        ''' <summary>
        ''' objInfo must be non-null. The strings are compared ordinally and case-sensitively, and
        ''' the nested objects are compared through their own Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMailReceiveSmtp) As Boolean
            Dim tmpObj As CMailReceiveSmtp = objInfo

            If Me.Enable.Equals(tmpObj.Enable) = False Then Return False
            If Me.SslType.Equals(tmpObj.SslType) = False Then Return False
            If Me.PortNo.Equals(tmpObj.PortNo) = False Then Return False
            If Me.SslPortNo.Equals(tmpObj.SslPortNo) = False Then Return False
            If Me.TimeOut.Equals(tmpObj.TimeOut) = False Then Return False
            If Me.MailReceiveSmtpAuthentication.Equals(tmpObj.MailReceiveSmtpAuthentication) = False Then Return False
            If Me.DomainFilter.Equals(tmpObj.DomainFilter) = False Then Return False
            If Me.DsnResult.Equals(tmpObj.DsnResult) = False Then Return False
            If Me.MaxConnectCount.Equals(tmpObj.MaxConnectCount) = False Then Return False

            Return True
        End Function

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' Only the "Off" constant reads as disabled; any other text, including "On", "" or
                ' "SslOnly", reads as True.
                If (Me.myEnable = SslType_Off) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' True writes "On" and False writes "Off". Reading back gives the same Boolean,
                ' although the original string, for example "Yes", is replaced.
                If (Value = True) Then
                    Me.myEnable = "On"
                Else
                    Me.myEnable = SslType_Off
                End If
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsDsnResult() As Boolean
            Get
                ' Same rule as IsEnable: DsnResult "Off" gives False and "On" gives True.
                If (Me.myDsnResult = SslType_Off) Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal Value As Boolean)
                ' Setting False stores "Off" and setting True stores "On", so the value survives a
                ' round trip through DsnResult.
                If (Value = True) Then
                    Me.myDsnResult = "On"
                Else
                    Me.myDsnResult = SslType_Off
                End If
            End Set
        End Property

    End Class

End Namespace
