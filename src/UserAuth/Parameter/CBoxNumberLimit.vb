Namespace UserAuth.Parameter

  ''' <summary>
  ''' ボックス数制限 (CAuthUserSetting/CTrackSetting.BoxNumberLimit).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CBoxNumberLimit

    ' Boolean text, "True" or "False", like ExecuteCounterClear.
    Private myLimitOn As String = CStr(False)
    Private myLimit As String = ""

#Region "Property"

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

    Public Function Copy() As CBoxNumberLimit
      Dim ret As New CBoxNumberLimit
      With ret
        .LimitOn = Me.LimitOn
        .Limit = Me.Limit
      End With
      Return ret
    End Function

    Public Overloads Function Equals(ByVal objInfo As CBoxNumberLimit) As Boolean
      With objInfo
        If Me.LimitOn.Equals(.LimitOn) = False Then Return False
        If Me.Limit.Equals(.Limit) = False Then Return False
      End With
      Return True
    End Function

    ''' <summary>
    ''' Boolean view over LimitOn, which holds the text "True" or "False" like the other LimitOn
    ''' columns. CBool throws InvalidCastException for other text.
    ''' </summary>
    Public Function IsLimitOn() As Boolean
      Return CBool(myLimitOn)
    End Function

#End Region

  End Class

End Namespace
