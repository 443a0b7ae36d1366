Namespace UserAuth.Parameter

  ''' <summary>
  ''' カラー印刷制限 (CAuthUserSetting/CTrackSetting.ColorPrint).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CColorPrint

    ' Boolean text, "True" or "False", like ExecuteCounterClear.
    Private myLimitOn As String = CStr(False)
    ''' <summary>
    ''' Print and Limit hold raw text from ""; no numeric parsing, and no check that Print stays
    ''' within Limit, happens in this class.
    ''' </summary>
    Private myPrint As String = ""
    Private myLimit As String = ""

#Region "Property"

    ''' <summary>
    ''' Keeps the text as given; nothing in this class turns it into a Boolean.
    ''' </summary>
    Public Property LimitOn() As String
      Get
        Return myLimitOn
      End Get
      Set(ByVal Value As String)
        myLimitOn = Value
      End Set
    End Property

    Public Property Print() As String
      Get
        Return myPrint
      End Get
      Set(ByVal Value As String)
        myPrint = Value
      End Set
    End Property

    Public Property Limit() As String
      Get
        Return myLimit
      End Get
      Set(ByVal Value As String)
        myLimit = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The three string references are copied; because strings are immutable, changing either
    ''' object afterwards leaves the other untouched.
    ''' </summary>
    Public Function Copy() As CColorPrint
      Dim ret As New CColorPrint
      With ret
        .LimitOn = Me.LimitOn
        .Print = Me.Print
        .Limit = Me.Limit
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Checks LimitOn, Print and Limit in that order as exact ordinal text and returns False at the
    ''' first mismatch, so Limit "100" and "0100" differ; a Nothing argument throws
    ''' NullReferenceException.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CColorPrint) As Boolean
      With objInfo
        If Me.LimitOn.Equals(.LimitOn) = False Then Return False
        If Me.Print.Equals(.Print) = False Then Return False
        If Me.Limit.Equals(.Limit) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
