Namespace UserAuth.Parameter

  ''' <summary>
  ''' 認証ユーザー設定 (CUserInfo.AuthUserSetting, CAuthSetting.PublicUserSetting).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CAuthUserSetting

    ''' <summary>
    ''' The nine scalar members are text starting at ""; Password alone starts at Nothing, and this
    ''' class never parses or validates any of them.
    ''' </summary>
    Private myAuthNo As String = ""
    Private myUserType As String = ""
    Private myAddress As String = ""
    Private myUserName As String = ""
    ' Nothing, not "": the package rows write ChangePassFlg False only for a Nothing password,
    ' so a new or reset entry does not ask for a password change.
    Private myPassword As String = Nothing
    Private myServerName As String = ""
    Private myTrackID As String = ""
    Private myTrackName As String = ""
    Private myIconID As String = ""
    ''' <summary>
    ''' The seven nested limit and licence objects are created with the instance, so Copy and Equals
    ''' call into them without Nothing checks; assigning Nothing to any of them through its setter
    ''' makes both methods throw at that member.
    ''' </summary>
    Private myFunctionLimit As New CFunctionLimit
    Private myBoxNumberLimit As New CBoxNumberLimit
    Private myTotalPrint As New CTotalPrint
    Private myBwPrint As New CBwPrint
    Private myColorPrint As New CColorPrint
    Private myColorSend As New CColorSend
    Private myReferLicence As New CUserReferLicence

#Region "Property"

    Public Property AuthNo() As String
      Get
        Return myAuthNo
      End Get
      Set(ByVal Value As String)
        myAuthNo = Value
      End Set
    End Property

    Public Property UserType() As String
      Get
        Return myUserType
      End Get
      Set(ByVal Value As String)
        myUserType = Value
      End Set
    End Property

    Public Property Address() As String
      Get
        Return myAddress
      End Get
      Set(ByVal Value As String)
        myAddress = Value
      End Set
    End Property

    Public Property UserName() As String
      Get
        Return myUserName
      End Get
      Set(ByVal Value As String)
        myUserName = Value
      End Set
    End Property

    ''' <summary>
    ''' Passes Nothing through unchanged in both directions, so reading back a password that was
    ''' never set gives Nothing, not "".
    ''' </summary>
    Public Property Password() As String
      Get
        Return myPassword
      End Get
      Set(ByVal Value As String)
        myPassword = Value
      End Set
    End Property

    Public Property ServerName() As String
      Get
        Return myServerName
      End Get
      Set(ByVal Value As String)
        myServerName = Value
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

    Public Property IconID() As String
      Get
        Return myIconID
      End Get
      Set(ByVal Value As String)
        myIconID = Value
      End Set
    End Property

    Public Property FunctionLimit() As CFunctionLimit
      Get
        Return myFunctionLimit
      End Get
      Set(ByVal Value As CFunctionLimit)
        myFunctionLimit = Value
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

    Public Property ReferLicence() As CUserReferLicence
      Get
        Return myReferLicence
      End Get
      Set(ByVal Value As CUserReferLicence)
        myReferLicence = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Strings are shared by reference, and since they are immutable a later change to either
    ''' object does not reach the other; each of the seven nested objects goes through its own Copy
    ''' instead of being shared.
    ''' </summary>
    Public Function Copy() As CAuthUserSetting
      Dim ret As New CAuthUserSetting
      With ret
        .AuthNo = Me.AuthNo
        .UserType = Me.UserType
        .Address = Me.Address
        .UserName = Me.UserName
        ' Copies Nothing as Nothing, so a copy of a new or reset entry still has no password and
        ' Equals against the original stays True.
        .Password = Me.Password
        .ServerName = Me.ServerName
        .TrackID = Me.TrackID
        .TrackName = Me.TrackName
        .IconID = Me.IconID
        .FunctionLimit = Me.FunctionLimit.Copy()
        .BoxNumberLimit = Me.BoxNumberLimit.Copy()
        .TotalPrint = Me.TotalPrint.Copy()
        .BwPrint = Me.BwPrint.Copy()
        .ColorPrint = Me.ColorPrint.Copy()
        .ColorSend = Me.ColorSend.Copy()
        .ReferLicence = Me.ReferLicence.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Compares members in declaration order and returns False at the first difference; strings
    ''' compare as ordinal, case-sensitive text. A Nothing objInfo throws NullReferenceException on
    ''' the first member read.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthUserSetting) As Boolean
      With objInfo
        If Me.AuthNo.Equals(.AuthNo) = False Then Return False
        If Me.UserType.Equals(.UserType) = False Then Return False
        If Me.Address.Equals(.Address) = False Then Return False
        If Me.UserName.Equals(.UserName) = False Then Return False
        ' Uses the shared String.Equals because Password may be Nothing, where the instance call
        ' would throw. Nothing equals Nothing, but Nothing and "" are unequal, so an entry whose
        ' password was set to "" differs from a new one.
        If String.Equals(Me.Password, .Password) = False Then Return False
        If Me.ServerName.Equals(.ServerName) = False Then Return False
        If Me.TrackID.Equals(.TrackID) = False Then Return False
        If Me.TrackName.Equals(.TrackName) = False Then Return False
        If Me.IconID.Equals(.IconID) = False Then Return False
        ' The nested checks run only after all nine strings match, and each defers to that type's
        ' own Equals.
        If Me.FunctionLimit.Equals(.FunctionLimit) = False Then Return False
        If Me.BoxNumberLimit.Equals(.BoxNumberLimit) = False Then Return False
        If Me.TotalPrint.Equals(.TotalPrint) = False Then Return False
        If Me.BwPrint.Equals(.BwPrint) = False Then Return False
        If Me.ColorPrint.Equals(.ColorPrint) = False Then Return False
        If Me.ColorSend.Equals(.ColorSend) = False Then Return False
        If Me.ReferLicence.Equals(.ReferLicence) = False Then Return False
      End With
      Return True
    End Function

    ''' <summary>
    ''' Puts every member back to the value a new instance has.
    ''' </summary>
    Public Sub SetDefault()
      ' Mirrors the field initializers one for one; a member added to the class needs a matching
      ' line here, or a reset entry keeps its old value and no longer equals a new instance.
      myAuthNo = ""
      myUserType = ""
      myAddress = ""
      myUserName = ""
      ' Back to Nothing rather than "", matching the initializer, so after a reset Equals against
      ' a new instance still passes and the field's note on Nothing applies again.
      myPassword = Nothing
      myServerName = ""
      myTrackID = ""
      myTrackName = ""
      myIconID = ""
      ' Fresh instances rather than clearing the old ones, so any caller still holding the
      ' previous nested objects keeps their values.
      myFunctionLimit = New CFunctionLimit
      myBoxNumberLimit = New CBoxNumberLimit
      myTotalPrint = New CTotalPrint
      myBwPrint = New CBwPrint
      myColorPrint = New CColorPrint
      myColorSend = New CColorSend
      myReferLicence = New CUserReferLicence
    End Sub

#End Region

  End Class

End Namespace
