' Holds TCP socket settings as text: an on/off flag, a main port, an SSL/TLS flag and port, and an
' ASCII-mode flag and port. XmlSerializer writes these values as stored, under the TcpSocket type
' name. The string properties are the serialized form. The three Is* Boolean properties are
' XmlIgnore views that parse and rewrite the same backing fields, so both views always reflect one
' stored value. Copy and the typed Equals treat the six string properties together as the object's
' value.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace AdminSetting.Network
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' TcpSocket Parameter Class 
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("TcpSocket")> _
		Public Class CTcpSocket

#Region "プロパティの定義"

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables TcpSocket .
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myEnable As String = "False"
		''' <summary>
		''' Flags start as the text "False" and ports as the empty string. A new instance therefore
		''' reads as disabled through the Is* properties but has no port text yet.
		''' </summary>
		Public Property Enable() As String
			Get
				Return myEnable
			End Get
			Set(ByVal value As String)
				myEnable = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current TCP Port No .
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myPortNo As String = ""
		''' <summary>
		''' Port numbers are kept as text; no parsing or range check happens in this class.
		''' </summary>
		Public Property PortNo() As String
			Get
				Return myPortNo
			End Get
			Set(ByVal value As String)
				myPortNo = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables User SSL/TLS setting.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myUserSslTsl As String = CStr(False)
		''' <summary>
		''' CStr(False) yields "False", the same text Enable starts with, so all three flags share
		''' one default spelling.
		''' </summary>
		Public Property UserSslTsl() As String
			Get
				Return myUserSslTsl
			End Get
			Set(ByVal value As String)
				myUserSslTsl = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' TCP SSL/TLS Port No .
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private mySslPortNo As String = ""
		Public Property SslPortNo() As String
			Get
				Return mySslPortNo
			End Get
			Set(ByVal value As String)
				mySslPortNo = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the Ascii Mode
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myAsciiMode As String = CStr(False)
		Public Property AsciiMode() As String
			Get
				Return myAsciiMode
			End Get
			Set(ByVal value As String)
				myAsciiMode = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' TCP Ascii Mode Port No .
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myAsciiModePortNo As String = ""
		Public Property AsciiModePortNo() As String
			Get
				Return myAsciiModePortNo
			End Get
			Set(ByVal value As String)
				myAsciiModePortNo = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CTcpSocket .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CTcpSocket
			' Strings are immutable, so assigning each property is enough to make the copy fully
			' independent of this instance.
			Dim tempCopy As New CTcpSocket()
			With tempCopy
				.Enable = Me.Enable
				.PortNo = Me.PortNo
				.UserSslTsl = Me.UserSslTsl
				.SslPortNo = Me.SslPortNo
				.AsciiMode = Me.AsciiMode
				.AsciiModePortNo = Me.AsciiModePortNo
			End With
			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CTcpSocket) As Boolean
			' _info is only an alias of objInfo. Checks run in property order and stop at the
			' first mismatch.
			Dim _info As CTcpSocket = objInfo
			' Comparison uses String.Equals, which is ordinal and case-sensitive: "False" and
			' "false" count as different here. objInfo must be non-Nothing, and this instance's
			' string properties must be non-Nothing, because Equals is called on them directly.
			If Me.Enable.Equals(_info.Enable) = False Then
				Return (False)
			End If

			If Me.PortNo.Equals(_info.PortNo) = False Then
				Return (False)
			End If

			If Me.UserSslTsl.Equals(_info.UserSslTsl) = False Then
				Return (False)
			End If

			If Me.SslPortNo.Equals(_info.SslPortNo) = False Then
				Return (False)
			End If

			If Me.AsciiMode.Equals(_info.AsciiMode) = False Then
				Return (False)
			End If

			' The last property checked; reaching the Return below means all six strings matched.
			If Me.AsciiModePortNo.Equals(_info.AsciiModePortNo) = False Then
				Return (False)
			End If
			Return (True)
		End Function

#Region "独自Propertyの定義"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the TcpSocket Data Object.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' CBool converts the stored text to a Boolean and raises InvalidCastException for
				' text it cannot convert, such as a value read from XML in an unexpected form.
				Return CBool(myEnable)
			End Get
			Set(ByVal value As Boolean)
				' CStr of a Boolean writes "True" or "False", so after any set through this
				' property Enable holds one of those two spellings.
				myEnable = CStr(value)
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the User SSL Value.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> _
		Public Property IsUserSslTsl() As Boolean
			Get
				' Same conversion rules as IsEnable, applied to the SSL/TLS flag text.
				Return CBool(myUserSslTsl)
			End Get
			Set(ByVal value As Boolean)
				myUserSslTsl = CStr(value)
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the Ascii Mode Value.
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> _
		Public Property IsAsciiMode() As Boolean
			Get
				' Same conversion rules as IsEnable, applied to the ASCII-mode flag text.
				Return CBool(myAsciiMode)
			End Get
			Set(ByVal value As Boolean)
				myAsciiMode = CStr(value)
			End Set
		End Property

#End Region

	End Class
End Namespace
