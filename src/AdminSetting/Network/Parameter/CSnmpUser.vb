Namespace AdminSetting.Network.Parameter
	''' <summary>
	''' SNMPv3ユーザー
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network.Parameter")> Public Class CSnmpUser

#Region "Fields"

		''' <summary>
		''' AccessType starts empty rather than Nothing, so Equals can call AccessType.Equals on a
		''' new instance.
		''' </summary>
		Private myAccessType As String = ""
		''' <summary>
		''' "True"/"False" text, as the flags of CSnmp; the Is* views read it with CBool.
		''' </summary>
		Private myEnableAuthPassword As String = "False"
		''' <summary>
		''' Uses the same "True"/"False" text form as myEnableAuthPassword and also defaults to
		''' "False".
		''' </summary>
		Private myEnablePrivacyPassword As String = "False"

#End Region

#Region "Properties"

		''' <summary>
		''' アクセス種別 ("ReadWrite", "ReadOnly")
		''' </summary>
		Public Property AccessType() As String
			Get
				Return myAccessType
			End Get
			Set(ByVal value As String)
				myAccessType = value
			End Set
		End Property

		''' <summary>
		''' 認証パスワードの有無
		''' </summary>
		Public Property EnableAuthPassword() As String
			Get
				Return myEnableAuthPassword
			End Get
			Set(ByVal value As String)
				myEnableAuthPassword = value
			End Set
		End Property

		''' <summary>
		''' 暗号化パスワードの有無
		''' </summary>
		Public Property EnablePrivacyPassword() As String
			Get
				Return myEnablePrivacyPassword
			End Get
			Set(ByVal value As String)
				myEnablePrivacyPassword = value
			End Set
		End Property

		''' <summary>
		''' XmlIgnore keeps this derived Boolean out of the XML. CBool accepts "True" or "False" in
		''' any case and numeric text, where "0" gives False. Other text such as "" raises
		''' InvalidCastException.
		''' </summary>
		<System.Xml.Serialization.XmlIgnore()> Public ReadOnly Property IsEnableAuthPassword() As Boolean
			Get
				Return CBool(myEnableAuthPassword)
			End Get
		End Property

		<System.Xml.Serialization.XmlIgnore()> Public ReadOnly Property IsEnablePrivacyPassword() As Boolean
			Get
				Return CBool(myEnablePrivacyPassword)
			End Get
		End Property

#End Region

#Region "Methods"

		Public Sub New()
		End Sub

		''' <summary>
		''' All three strings are copied, so the Is* views of the copy read the same as those of
		''' this instance.
		''' </summary>
		Public Function Copy() As CSnmpUser
			Dim objInfo As New CSnmpUser
			With objInfo
				.AccessType = AccessType
				.EnableAuthPassword = EnableAuthPassword
				.EnablePrivacyPassword = EnablePrivacyPassword
			End With
			Return objInfo
		End Function

		''' <summary>
		''' Fields are compared as text, case-sensitively. "true" and "True" count as different even
		''' though both Is* views return True. objInfo must not be Nothing.
		''' </summary>
		Public Overloads Function Equals(ByVal objInfo As CSnmpUser) As Boolean
			With objInfo
				If Not AccessType.Equals(.AccessType) Then
					Return False
				End If
				If Not EnableAuthPassword.Equals(.EnableAuthPassword) Then
					Return False
				End If
				If Not EnablePrivacyPassword.Equals(.EnablePrivacyPassword) Then
					Return False
				End If
			End With
			Return True
		End Function

#End Region

	End Class
End Namespace
