Namespace UserAuth.Parameter

  ''' <summary>
  ''' 総印刷数制限 (CAuthUserSetting/CTrackSetting.TotalPrint).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CTotalPrint

    ' Boolean text, "True" or "False", like ExecuteCounterClear.
    Private myLimitOn As String = CStr(False)
    ''' <summary>
    ''' Limit starts as "" and is text. It is copied and compared whatever LimitOn holds.
    ''' </summary>
    Private myLimit As String = ""

#Region "Property"

    ''' <summary>
    ''' Any string can be stored here. Nothing checks that the value is "True" or "False".
    ''' </summary>
    Public Property LimitOn() As String
      Get
        Return myLimitOn
      End Get
      Set(ByVal Value As String)
        myLimitOn = Value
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
    ''' Copies both strings. Copying a new instance yields LimitOn "False" and Limit "".
    ''' </summary>
    Public Function Copy() As CTotalPrint
      Dim ret As New CTotalPrint
      With ret
        .LimitOn = Me.LimitOn
        .Limit = Me.Limit
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive, so LimitOn "False" and "false" are unequal
    ''' although both read as the same Boolean text. objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CTotalPrint) As Boolean
      With objInfo
        If Me.LimitOn.Equals(.LimitOn) = False Then Return False
        If Me.Limit.Equals(.Limit) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
