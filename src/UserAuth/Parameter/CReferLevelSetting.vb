Namespace UserAuth.Parameter

  ''' <summary>
  ''' 参照レベル設定 (CUserReferLicence.ReferLevelSetting).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CReferLevelSetting

    ''' <summary>
    ''' Both values start as "". ReferLevel is text, so "1" and "01" are different levels to Equals.
    ''' </summary>
    Private myEnableReferLevel As String = ""
    ''' <summary>
    ''' ReferLevel is copied and compared whatever EnableReferLevel holds. The class sets no link
    ''' between the two.
    ''' </summary>
    Private myReferLevel As String = ""

#Region "Property"

    Public Property EnableReferLevel() As String
      Get
        Return myEnableReferLevel
      End Get
      Set(ByVal Value As String)
        myEnableReferLevel = Value
      End Set
    End Property

    Public Property ReferLevel() As String
      Get
        Return myReferLevel
      End Get
      Set(ByVal Value As String)
        myReferLevel = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies both strings into a new instance. Because they are immutable, they need no deeper
    ''' copy.
    ''' </summary>
    Public Function Copy() As CReferLevelSetting
      Dim ret As New CReferLevelSetting
      With ret
        .EnableReferLevel = Me.EnableReferLevel
        .ReferLevel = Me.ReferLevel
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive and stops at the first difference. objInfo must
    ''' not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CReferLevelSetting) As Boolean
      With objInfo
        If Me.EnableReferLevel.Equals(.EnableReferLevel) = False Then Return False
        If Me.ReferLevel.Equals(.ReferLevel) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
