Namespace UserAuth.Parameter

  ''' <summary>
  ''' 部門管理モード (CAuthSetting.TrackMode).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CTrackMode

    ''' <summary>
    ''' Starts as "". It is a separate value from CTrackSetting.TrackType, and this class does not
    ''' keep the two in step.
    ''' </summary>
    Private myTrackType As String = ""

#Region "Property"

    Public Property TrackType() As String
      Get
        Return myTrackType
      End Get
      Set(ByVal Value As String)
        myTrackType = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A single-field copy. The immutable string needs no deeper copy.
    ''' </summary>
    Public Function Copy() As CTrackMode
      Dim ret As New CTrackMode
      With ret
        .TrackType = Me.TrackType
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive. objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CTrackMode) As Boolean
      With objInfo
        If Me.TrackType.Equals(.TrackType) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
