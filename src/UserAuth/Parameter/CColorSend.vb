Namespace UserAuth.Parameter

  ''' <summary>
  ''' カラー送信制限 (CAuthUserSetting/CTrackSetting.ColorSend).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CColorSend

    ''' <summary>
    ''' Starts as "" so that Equals, which calls Equals on this value, works on a new instance. Send
    ''' must not be set to Nothing before a comparison.
    ''' </summary>
    Private mySend As String = ""

#Region "Property"

    Public Property Send() As String
      Get
        Return mySend
      End Get
      Set(ByVal Value As String)
        mySend = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Returns a separate instance. The string is immutable, so sharing it is enough for a full
    ''' copy.
    ''' </summary>
    Public Function Copy() As CColorSend
      Dim ret As New CColorSend
      With ret
        .Send = Me.Send
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive, so "On" against "on" gives False. objInfo must
    ''' not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CColorSend) As Boolean
      With objInfo
        If Me.Send.Equals(.Send) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
