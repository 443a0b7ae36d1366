' Carries two status strings, one for connection and one for authentication, and publishes the
' values those properties are expected to hold as constants. The properties accept any string, and
' nothing checks a value against the constants. Copy copies both strings into a new instance.
' Equals compares connection status first and then authentication status.
Namespace AdminInfo
    <Xml.Serialization.XmlTypeAttribute(TypeName:="Ieee8021xStatus")> _
    Public Class CIeee8021xStatus

#Region " FIELD "

#Region " Properties "
        ''' <summary>ConnectStatus</summary>
        ''' <remarks></remarks>
        Private myConnectStatus As String

        ''' <summary>AuthenticateStatus</summary>
        ''' <remarks></remarks>
        Private myAuthenticateStatus As String
#End Region

#Region " Enumulator "
        ''' <summary>ConnectStatus_Connected)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_Connected As String = "Connected"
        ''' <summary>ConnectStatus_Adhoc)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_Adhoc As String = "Adhoc"
        ''' <summary>ConnectStatus_Adhoc80211)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_Adhoc80211 As String = "Adhoc80211"
        ''' <summary>ConnectStatus_NotConnected)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_NotConnected As String = "NotConnected"
        ''' <summary>ConnectStatus_DisConnected)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_DisConnected As String = "DisConnected"
        ''' <summary>ConnectStatus_Error)</summary>
        ''' <remarks></remarks>
        Public Const ConnectStatus_Error As String = "Error"

        ''' <summary>AuthenticateStatus_Authenticated)</summary>
        ''' <remarks></remarks>
        Public Const AuthenticateStatus_Authenticated As String = "Authenticated"
        ''' <summary>AuthenticateStatus_Authenticateing)</summary>
        ''' <remarks></remarks>
        Public Const AuthenticateStatus_Authenticateing As String = "Authenticateing"
        ''' <summary>AuthenticateStatus_Waiting)</summary>
        ''' <remarks></remarks>
        Public Const AuthenticateStatus_Waiting As String = "Waiting"
        ''' <summary>AuthenticateStatus_Disabled)</summary>
        ''' <remarks></remarks>
        Public Const AuthenticateStatus_Disabled As String = "Disabled"
        ''' <summary>AuthenticateStatus_Error)</summary>
        ''' <remarks></remarks>
        Public Const AuthenticateStatus_Error As String = "Error"

#End Region

#End Region

#Region " PROPERTY "

#Region " Properties "
        ''' <summary>
        ''' Equals uses ordinal, case-sensitive String.Equals, so a value must match a
        ''' ConnectStatus_ constant exactly; "DisConnected" and "Disconnected" differ.
        ''' ConnectStatus_Error and AuthenticateStatus_Error are both "Error", so the string alone
        ''' does not show which status it came from.
        ''' </summary>
        Public Property ConnectStatus() As String
            Get
                Return myConnectStatus
            End Get
            Set(ByVal Value As String)
                myConnectStatus = Value
            End Set
        End Property

        ''' <summary>
        ''' By convention this holds one of the AuthenticateStatus_ strings, spelt exactly as the
        ''' constants are, including AuthenticateStatus_Authenticateing.
        ''' </summary>
        Public Property AuthenticateStatus() As String
            Get
                Return myAuthenticateStatus
            End Get
            Set(ByVal Value As String)
                myAuthenticateStatus = Value
            End Set
        End Property
#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' Empty strings rather than Nothing let Equals call String.Equals on both members without
        ''' a null check.
        ''' </summary>
        Public Sub New()
            myConnectStatus = ""
            myAuthenticateStatus = ""
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CIeee8021xStatus

            Dim retObjInfo As CIeee8021xStatus = New CIeee8021xStatus
            With retObjInfo
                .ConnectStatus = Me.ConnectStatus
                .AuthenticateStatus = Me.AuthenticateStatus
            End With
            Return retObjInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. Both strings are compared by value, so two separate
        ''' instances holding the same strings are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIeee8021xStatus) As Boolean

            With objInfo
                If Me.ConnectStatus.Equals(.ConnectStatus) = False Then
                    Return False
                End If
                If Me.AuthenticateStatus.Equals(.AuthenticateStatus) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
