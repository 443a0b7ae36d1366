Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザー認証と部門管理の連携設定 (CAuthSetting.UserAndTrack).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CUserAndTrack

    ''' <summary>
    ''' Starts as an empty string, not Nothing, because Equals calls String.Equals on this value.
    ''' </summary>
    Private myColorManage As String = ""

#Region "Property"

    Public Property ColorManage() As String
      Get
        Return myColorManage
      End Get
      Set(ByVal Value As String)
        myColorManage = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Strings are immutable, so copying the reference is enough for an independent copy.
    ''' </summary>
    Public Function Copy() As CUserAndTrack
      Dim ret As New CUserAndTrack
      With ret
        .ColorManage = Me.ColorManage
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Typed overload beside Object.Equals; it compares ColorManage with ordinal, case-sensitive
    ''' String.Equals, and objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CUserAndTrack) As Boolean
      With objInfo
        If Me.ColorManage.Equals(.ColorManage) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
