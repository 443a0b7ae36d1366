Namespace UserAuth.Parameter

  ''' <summary>
  ''' NTLM server information (CAuthenticationServerInfo.NtlmInfo).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CNtlmInfo

    ''' <summary>
    ''' Starts as "" so that Equals works on a new instance. NtlmDomain must not be Nothing when it
    ''' is compared.
    ''' </summary>
    Private myNtlmDomain As String = ""

#Region "Property"

    Public Property NtlmDomain() As String
      Get
        Return myNtlmDomain
      End Get
      Set(ByVal Value As String)
        myNtlmDomain = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A one-field copy. The string is shared, which is enough because strings are immutable.
    ''' </summary>
    Public Function Copy() As CNtlmInfo
      Dim ret As New CNtlmInfo
      With ret
        .NtlmDomain = Me.NtlmDomain
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive, so a domain that differs only in letter case
    ''' is not equal. objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CNtlmInfo) As Boolean
      With objInfo
        If Me.NtlmDomain.Equals(.NtlmDomain) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
