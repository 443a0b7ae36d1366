' Holds one auto-configuration entry for XML serialization under AutoConfig: an index text, a name
' and a "True"/"False" enable flag. Copy and the typed Equals cover those three strings. IsEnable
' is an XmlIgnore Boolean view over the enable text.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace AdminSetting.Network.Parameter
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' AutoConfig Parameter Class 
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("AutoConfig")> _
		Public Class CAutoConfig

#Region "プロパティの定義"
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		'   プロパティ定義
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' ID of the AutoConfig sequence contained in AutoConfig parameter .
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myIndex As String = ""
		''' <summary>
		''' All three fields start as text ("" or "False") and never as Nothing, so Equals and
		''' IsEnable work on a new instance.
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
		''' AutoConfig file Name.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myName As String = ""

		Public Property Name() As String
			Get
				Return (myName)
			End Get
			Set(ByVal value As String)
				myName = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' This Enables or Disables the Downloading of AutoConfig Sequence contained in AutoConfig Data Object.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myEnable As String = "False"

		Public Property Enable() As String
			Get
				Return (myEnable)
			End Get
			Set(ByVal value As String)
				myEnable = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CAutoConfig .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CAutoConfig
			Dim tempCopy As New CAutoConfig

			'各プロパティをCopy
			With tempCopy
				' Plain assignment is enough because strings are immutable.
				.Index = Me.Index
				.Name = Me.Name
				.Enable = Me.Enable
			End With

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CAutoConfig) As Boolean
			'各プロパティ毎に比較して、異なるprop.があればfalse
			If Me.Index.Equals(objInfo.Index) = False Then
				Return (False)
			End If

			' objInfo must be non-Nothing. Comparisons are ordinal, and the first mismatch ends
			' the check.
			If Me.Name.Equals(objInfo.Name) = False Then
				Return (False)
			End If

			' Enable is compared as text, not as its parsed Boolean.
			If Me.Enable.Equals(objInfo.Enable) = False Then
				Return (False)
			End If

			Return (True)
		End Function

#Region "オリジナルPropertyの定義"
		<XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' CBool raises InvalidCastException for text it cannot convert.
				Return CBool(myEnable)
			End Get
			Set(ByVal Value As Boolean)
				' Stores "True" or "False", so a value set here always parses back.
				Me.myEnable = CStr(Value)
			End Set
		End Property

#End Region
	End Class
End Namespace
