Namespace UserAuth.Parameter

  ''' <summary>
  ''' 部門設定 (CTrackInfo.TrackSetting).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CTrackSetting

    ' Nothing, not "": the package rows write ChangePassFlg False only for a Nothing password,
    ' so a new or reset entry does not ask for a password change.
    Private myTrackPassword As String = Nothing
    ''' <summary>
    ''' ID, name, info and type start as "" because Equals calls String.Equals on each of them. Only
    ''' the password may be Nothing.
    ''' </summary>
    Private myTrackID As String = ""
    Private myTrackName As String = ""
    Private myTrackInfo As String = ""
    Private myTrackType As String = ""
    ''' <summary>
    ''' The five limit objects are created with their fields, so Copy and Equals can call into them
    ''' on a new instance.
    ''' </summary>
    Private myBoxNumberLimit As New CBoxNumberLimit
    Private myTotalPrint As New CTotalPrint
    Private myBwPrint As New CBwPrint
    Private myColorPrint As New CColorPrint
    Private myColorSend As New CColorSend

#Region "Property"

    ''' <summary>
    ''' Nothing is a legal value here, unlike in the other string properties, because Equals
    ''' compares the password with the shared String.Equals.
    ''' </summary>
    Public Property TrackPassword() As String
      Get
        Return myTrackPassword
      End Get
      Set(ByVal Value As String)
        myTrackPassword = Value
      End Set
    End Property

    Public Property TrackID() As String
      Get
        Return myTrackID
      End Get
      Set(ByVal Value As String)
        myTrackID = Value
      End Set
    End Property

    Public Property TrackName() As String
      Get
        Return myTrackName
      End Get
      Set(ByVal Value As String)
        myTrackName = Value
      End Set
    End Property

    Public Property TrackInfo() As String
      Get
        Return myTrackInfo
      End Get
      Set(ByVal Value As String)
        myTrackInfo = Value
      End Set
    End Property

    Public Property TrackType() As String
      Get
        Return myTrackType
      End Get
      Set(ByVal Value As String)
        myTrackType = Value
      End Set
    End Property

    Public Property BoxNumberLimit() As CBoxNumberLimit
      Get
        Return myBoxNumberLimit
      End Get
      Set(ByVal Value As CBoxNumberLimit)
        myBoxNumberLimit = Value
      End Set
    End Property

    Public Property TotalPrint() As CTotalPrint
      Get
        Return myTotalPrint
      End Get
      Set(ByVal Value As CTotalPrint)
        myTotalPrint = Value
      End Set
    End Property

    Public Property BwPrint() As CBwPrint
      Get
        Return myBwPrint
      End Get
      Set(ByVal Value As CBwPrint)
        myBwPrint = Value
      End Set
    End Property

    Public Property ColorPrint() As CColorPrint
      Get
        Return myColorPrint
      End Get
      Set(ByVal Value As CColorPrint)
        myColorPrint = Value
      End Set
    End Property

    Public Property ColorSend() As CColorSend
      Get
        Return myColorSend
      End Get
      Set(ByVal Value As CColorSend)
        myColorSend = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Strings, the password included, are shared as immutable values. Each limit object is
    ''' assigned the result of its own Copy, so how deep those five go depends on their types.
    ''' </summary>
    Public Function Copy() As CTrackSetting
      Dim ret As New CTrackSetting
      With ret
        ' A Nothing password stays Nothing in the copy rather than becoming "".
        .TrackPassword = Me.TrackPassword
        .TrackID = Me.TrackID
        .TrackName = Me.TrackName
        .TrackInfo = Me.TrackInfo
        .TrackType = Me.TrackType
        .BoxNumberLimit = Me.BoxNumberLimit.Copy()
        .TotalPrint = Me.TotalPrint.Copy()
        .BwPrint = Me.BwPrint.Copy()
        .ColorPrint = Me.ColorPrint.Copy()
        .ColorSend = Me.ColorSend.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Checks the strings first and then the five limit objects through their own Equals, returning
    ''' False at the first member that differs. objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CTrackSetting) As Boolean
      With objInfo
        ' The shared String.Equals accepts Nothing on either side. Nothing against Nothing gives
        ' True, and Nothing against "" gives False, so a reset entry and one with an empty
        ' password differ.
        If String.Equals(Me.TrackPassword, .TrackPassword) = False Then Return False
        ' From here on the instance String.Equals is used, so TrackID and the later strings must
        ' not be Nothing on this instance.
        If Me.TrackID.Equals(.TrackID) = False Then Return False
        If Me.TrackName.Equals(.TrackName) = False Then Return False
        If Me.TrackInfo.Equals(.TrackInfo) = False Then Return False
        If Me.TrackType.Equals(.TrackType) = False Then Return False
        ' Each limit object must be non-Nothing on this instance for its Equals to be called.
        If Me.BoxNumberLimit.Equals(.BoxNumberLimit) = False Then Return False
        If Me.TotalPrint.Equals(.TotalPrint) = False Then Return False
        If Me.BwPrint.Equals(.BwPrint) = False Then Return False
        If Me.ColorPrint.Equals(.ColorPrint) = False Then Return False
        If Me.ColorSend.Equals(.ColorSend) = False Then Return False
      End With
      Return True
    End Function

    ''' <summary>
    ''' Puts every member back to the value a new instance has.
    ''' </summary>
    Public Sub SetDefault()
      ' Set back to Nothing, not "", which matches the field's starting value.
      myTrackPassword = Nothing
      myTrackID = ""
      myTrackName = ""
      myTrackInfo = ""
      myTrackType = ""
      ' New objects replace the old limits instead of resetting them. References a caller took
      ' earlier through the properties keep their old values and no longer belong to this
      ' instance.
      myBoxNumberLimit = New CBoxNumberLimit
      myTotalPrint = New CTotalPrint
      myBwPrint = New CBwPrint
      myColorPrint = New CColorPrint
      myColorSend = New CColorSend
    End Sub

#End Region

  End Class

End Namespace
