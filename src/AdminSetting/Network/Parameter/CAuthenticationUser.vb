' Holds one authentication user entry for XML serialization under AuthenticationUser: an index
' key, a user name, a password, a domain name and a "True"/"False" password-enable flag, all as
' text. Copy produces an independent entry by copying the five strings. The typed Equals compares
' them in that order, so two entries are equal only when every field matches exactly, password
' text included. IsPasswordEnable is an XmlIgnore Boolean view over the same flag text.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization


Namespace AdminSetting.Network.Parameter
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' This class Represents an Authentication User
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("AuthenticationUser")> _
	Public Class CAuthenticationUser

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Index identifier of the Authentication User
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myIndex As String = ""
		''' <summary>
		''' Every text field starts as the empty string, so Equals works on a new instance without
		''' Nothing checks.
		''' </summary>
		Public Property Index() As String
			Get
				Return (myIndex)
			End Get
			Set(ByVal value As String)
				myIndex = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Authentication User name
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myUser As String = ""
		Public Property User() As String
			Get
				Return (myUser)
			End Get
			Set(ByVal value As String)
				myUser = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Authentication User Password
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myPassword As String = ""
		Public Property Password() As String
			Get
				Return (myPassword)
			End Get
			Set(ByVal value As String)
				myPassword = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Authentication User Password Domain name
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myDomainName As String = ""
		Public Property DomainName() As String
			Get
				Return (myDomainName)
			End Get
			Set(ByVal value As String)
				myDomainName = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Authentication User Password Enable or Disable
		''' </summary>
		''' <remarks>True=Enable/ False = Disable</remarks>
		''' -----------------------------------------------------------------------------
		Private myPasswordEnable As String = CStr(False)
		''' <summary>
		''' Defaults to CStr(False), which is "False". IsPasswordEnable parses this text.
		''' </summary>
		Public Property PasswordEnable() As String
			Get
				Return myPasswordEnable
			End Get
			Set(ByVal value As String)
				myPasswordEnable = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CAuthenticationUser .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CAuthenticationUser
			Dim tempCopy As New CAuthenticationUser

			'各プロパティをCopy
			With tempCopy
				' Strings are immutable, so plain assignment gives the copy its own values.
				.Index = Me.Index
				.User = Me.User
				.Password = Me.Password
				.DomainName = Me.DomainName
				.PasswordEnable = Me.PasswordEnable
			End With
			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CAuthenticationUser) As Boolean
			'各プロパティ毎に比較して、異なるprop.があればfalse
			If Me.Index.Equals(objInfo.Index) = False Then
				Return (False)
			End If

			' objInfo must be non-Nothing. Each comparison is ordinal and case-sensitive, so user
			' names differing only in letter case are unequal.
			If Me.User.Equals(objInfo.User) = False Then
				Return (False)
			End If

			' Password text takes part in equality, so two entries for the same user with
			' different passwords are unequal.
			If Me.Password.Equals(objInfo.Password) = False Then
				Return (False)
			End If

			If Me.DomainName.Equals(objInfo.DomainName) = False Then
				Return (False)
			End If

			' The flag is compared as text, not as a parsed Boolean, so differently spelled flag
			' text counts as a difference.
			If Me.PasswordEnable.Equals(objInfo.PasswordEnable) = False Then
				Return (False)
			End If

			Return (True)
		End Function

#Region "オリジナルPropertyの定義"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Authentication User Password Enable or Disable
		''' </summary>
		''' <remarks>True=Enable/ False = Disable</remarks>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> _
		Public Property IsPasswordEnable() As Boolean
			Get
				' CBool raises InvalidCastException if the stored text cannot be converted.
				Return CBool(myPasswordEnable)
			End Get
			Set(ByVal value As Boolean)
				' Writes "True" or "False", so a value set here always parses back.
				myPasswordEnable = CStr(value)
			End Set
		End Property

#End Region

	End Class
End Namespace
