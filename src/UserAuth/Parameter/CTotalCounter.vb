Namespace UserAuth.Parameter

  ''' <summary>
  ''' カウンター (item of CTotalCounterList); CounterType is Total, Bw or FullColor.
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CTotalCounter

    ''' <summary>
    ''' The summary lists Total, Bw and FullColor as counter types, but nothing here enforces that,
    ''' and any string is kept.
    ''' </summary>
    Private myCounterType As String = ""
    ''' <summary>
    ''' The count is text, not a number, so "10" and "010" compare as different. No arithmetic
    ''' happens in this class.
    ''' </summary>
    Private myCount As String = ""

#Region "Property"

    Public Property CounterType() As String
      Get
        Return myCounterType
      End Get
      Set(ByVal Value As String)
        myCounterType = Value
      End Set
    End Property

    Public Property Count() As String
      Get
        Return myCount
      End Get
      Set(ByVal Value As String)
        myCount = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies both strings into a new instance. Immutable strings make this a complete copy.
    ''' </summary>
    Public Function Copy() As CTotalCounter
      Dim ret As New CTotalCounter
      With ret
        .CounterType = Me.CounterType
        .Count = Me.Count
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Both the type and the count must match exactly, ordinally and case-sensitively. objInfo must
    ''' not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CTotalCounter) As Boolean
      With objInfo
        If Me.CounterType.Equals(.CounterType) = False Then Return False
        If Me.Count.Equals(.Count) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
