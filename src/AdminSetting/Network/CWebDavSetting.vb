' Describes WebDAV settings for XML serialization under WebDavSetting: an On/Off enable flag,
' proxy and verification-strength sub-objects, a timeout, a certification character set and an
' On/Off chunk-send flag. Scalar values are kept as text. IsEnable and IsChunkSendEnable are
' XmlIgnore Boolean views that read and write the same backing fields through the "On"/"Off"
' constants. Copy builds an independent instance by copying the strings and calling Copy on both
' sub-objects, and Equals compares the same six members in the same order.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' WebDavSetting Parameter Class 
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("WebDavSetting")> _
	Public Class CWebDavSetting

#Region "定数定義"
		''' <summary>
		''' These are the spellings stored in Enable and ChunkSend. The Boolean views write exactly
		''' these values and treat any value other than "Off" as on.
		''' </summary>
		Private Const FUNC_STATUS_ON As String = "On"
		Private Const FUNC_STATUS_OFF As String = "Off"
		'フィールドValue設定値
		Public Const DEF_CERTIFICATIONCHARSET_UTF8 As String = "Utf8"
		''' <summary>
		''' The CertificationCharSet values are published as these constants, and Other is the
		''' default for new instances. The setter stores any text without checking it against them.
		''' </summary>
		Public Const DEF_CERTIFICATIONCHARSET_OTHER As String = "Other"

#End Region

#Region "オリジナルPropertyの定義"


		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current WebDav Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myEnable As String = FUNC_STATUS_OFF
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current WebDav Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlElement("Enable")> Public Property Enable() As String
			Get
				Return (myEnable)
			End Get
			Set(ByVal value As String)
				myEnable = value
			End Set
		End Property
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav Proxy Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myProxy As New CWebDavProxy()
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav Proxy Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlElement("Proxy")> Public Property Proxy() As CWebDavProxy
			Get
				' A CWebDavProxy is created for every new instance, so the getter returns a usable
				' object until a caller replaces it.
				Return (myProxy)
			End Get
			Set(ByVal value As CWebDavProxy)
				' Copy and Equals dereference this value, so it must not be Nothing when they run.
				myProxy = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav TimeOut Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myTimeOut As String = "5"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav TimeOut Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlElement("TimeOut")> Public Property TimeOut() As String
			Get
				' The timeout is held as text with a default of "5". No parsing or range check
				' happens in this class.
				Return (myTimeOut)
			End Get
			Set(ByVal value As String)
				myTimeOut = value
			End Set
		End Property
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav Certification CharSet Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myCertificationCharSet As String = DEF_CERTIFICATIONCHARSET_OTHER
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav Certification CharSet Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlElement("CertificationCharSet")> Public Property CertificationCharSet() As String
			Get
				Return (myCertificationCharSet)
			End Get
			Set(ByVal value As String)
				myCertificationCharSet = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Verification Strength of WebDavSetting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myVerificationStrength As New CVerificationStrength()
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Verification Strength of WebDavSetting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property VerificationStrength() As CVerificationStrength
			Get
				' There is no XmlElement attribute, so XmlSerializer uses the property name
				' VerificationStrength as the element name.
				Return (myVerificationStrength)
			End Get
			Set(ByVal value As CVerificationStrength)
				' Like Proxy, this must be non-Nothing before Copy or Equals is called.
				myVerificationStrength = value
			End Set
		End Property

		''' <summary>
		''' Chunk sending starts as "Off", matching the default for Enable.
		''' </summary>
		Private myChunkSend As String = FUNC_STATUS_OFF
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDav Chunk Send Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlElement("ChunkSend")> Public Property ChunkSend() As String
			Get
				Return (myChunkSend)
			End Get
			Set(ByVal value As String)
				myChunkSend = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CWebDavSetting .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CWebDavSetting
			Dim tempCopy As New CWebDavSetting

			'各プロパティをCopy
			With tempCopy
				.Enable = Me.Enable

				' Proxy and VerificationStrength are objects, so they are duplicated with their
				' own Copy. Plain assignment would let edits to the copy change this instance.
				.Proxy = Me.Proxy.Copy()

				.TimeOut = Me.TimeOut

				.CertificationCharSet = Me.CertificationCharSet

				' The same deep-copy rule as Proxy applies here, using the sub-object's own Copy.
				.VerificationStrength = Me.VerificationStrength.Copy()

				.ChunkSend = Me.ChunkSend
			End With

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CWebDavSetting) As Boolean
			'各プロパティ毎に比較して、異なるprop.があればfalse
			If Me.Enable.Equals(objInfo.Enable) = False Then
				Return (False)
			End If

			' Sub-objects are compared through their own Equals. objInfo must be non-Nothing
			' because its members are read directly.
			If Me.Proxy.Equals(objInfo.Proxy) = False Then
				Return (False)
			End If

			' Strings compare ordinally with String.Equals, so text that differs in any character
			' or in letter case is unequal.
			If Me.TimeOut.Equals(objInfo.TimeOut) = False Then
				Return (False)
			End If

			If Me.CertificationCharSet.Equals(objInfo.CertificationCharSet) = False Then
				Return (False)
			End If

			If Me.VerificationStrength.Equals(objInfo.VerificationStrength) = False Then
				Return (False)
			End If

			' ChunkSend is compared as text, so "On" and any other non-"Off" spelling differ here
			' even though IsChunkSendEnable returns True for both.
			If Me.ChunkSend.Equals(objInfo.ChunkSend) = False Then
				Return (False)
			End If

			Return (True)
		End Function

#Region "オリジナルPropertyの定義"
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' WebDAVの有効/無効を示す値
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> Public Property IsEnable() As Boolean
			Get
				' Only text equal to "Off" reads as disabled. "On", or any other value read from
				' XML, reads as enabled.
				If (myEnable = FUNC_STATUS_OFF) Then
					Return (False)
				Else
					Return (True)
				End If
			End Get
			Set(ByVal Value As Boolean)
				' Writing normalizes the field to "On" or "Off", so after a set Enable holds one
				' of the two constants.
				If (Value = True) Then
					myEnable = FUNC_STATUS_ON
				Else
					myEnable = FUNC_STATUS_OFF
				End If
			End Set
		End Property
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Chunk Sendの有効/無効を示す値
		''' </summary>
		''' -----------------------------------------------------------------------------
		<XmlIgnore()> Public Property IsChunkSendEnable() As Boolean
			Get
				' Same rule as IsEnable, applied to the ChunkSend text.
				If (myChunkSend = FUNC_STATUS_OFF) Then
					Return (False)
				Else
					Return (True)
				End If
			End Get
			Set(ByVal value As Boolean)
				If (value = True) Then
					' Normalizes ChunkSend to the "On"/"Off" constants, as IsEnable does for
					' Enable.
					myChunkSend = FUNC_STATUS_ON
				Else
					myChunkSend = FUNC_STATUS_OFF
				End If
			End Set
		End Property

#End Region

	End Class
End Namespace
