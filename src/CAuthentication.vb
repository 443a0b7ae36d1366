' Holds authentication and department-tracking data: settings, user and track collections, device
' capability and middle-server information. The constructor creates all of them, and Copy and
' Equals work member by member. GetUserMaxEntryCount and GetTrackMaxEntryCount derive registrable
' entry counts from SimpleAuthenticateMode; in UserAuthAndTrack mode they split one capacity,
' MaxEntry, using the AssignedAuthUser setting. UpdateAssignedAuthUserCount clamps that setting to
' a caller's range, so it should run before the getters whenever the range has changed.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.UserAuth

<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device")> Public Class CAuthentication

    Private myAuthSetting As CAuthSetting
    Private myUserCollection As CUserInfoCollection
    Private myTrackCollection As CTrackInfoCollection
    Private myAuthCapability As CAuthCapability
    Private myMiddleServerInf As CMiddleServerInf
    Public Property AuthSetting() As CAuthSetting
        Get
            Return Me.myAuthSetting
        End Get
        Set(ByVal Value As CAuthSetting)
            Me.myAuthSetting = Value
        End Set
    End Property

    Public Property UserCollection() As CUserInfoCollection
        Get
            Return Me.myUserCollection
        End Get
        Set(ByVal Value As CUserInfoCollection)
            Me.myUserCollection = Value
        End Set
    End Property

    Public Property TrackCollection() As CTrackInfoCollection
        Get
            Return Me.myTrackCollection
        End Get
        Set(ByVal Value As CTrackInfoCollection)
            Me.myTrackCollection = Value
        End Set
    End Property

    Public Property AuthCapability() As CAuthCapability
        Get
            Return Me.myAuthCapability
        End Get
        Set(ByVal Value As CAuthCapability)
            Me.myAuthCapability = Value
        End Set
    End Property

    Public Property MiddleServerInf() As CMiddleServerInf
        Get
            Return Me.myMiddleServerInf
        End Get
        Set(ByVal Value As CMiddleServerInf)
            Me.myMiddleServerInf = Value
        End Set
    End Property
    ''' <summary>
    ''' All five members are created so that Copy, Equals and the entry-count methods can read
    ''' AuthSetting and AuthCapability without null checks.
    ''' </summary>
    Public Sub New()
        Me.myAuthSetting = New CAuthSetting()
        Me.myUserCollection = New CUserInfoCollection()
        Me.myTrackCollection = New CTrackInfoCollection()
        Me.myAuthCapability = New CAuthCapability()
        Me.myMiddleServerInf = New CMiddleServerInf()
    End Sub

    Public Function Copy() As CAuthentication
        Dim outInfo As New CAuthentication
        With outInfo
            .AuthSetting = Me.AuthSetting.Copy()
            .UserCollection = Me.UserCollection.Copy()
            .TrackCollection = Me.TrackCollection.Copy()
            .AuthCapability = Me.AuthCapability.Copy()
            .MiddleServerInf = Me.MiddleServerInf.Copy()
        End With
        Return outInfo
    End Function

    ''' <summary>
    ''' objInfo must not be Nothing; members are compared in order, and the first mismatch returns
    ''' False.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthentication) As Boolean
        With objInfo
            If Not Me.AuthSetting.Equals(.AuthSetting) Then
                Return False
            End If
            If Not Me.UserCollection.Equals(.UserCollection) Then
                Return False
            End If
            If Not Me.TrackCollection.Equals(.TrackCollection) Then
                Return False
            End If
            If Not Me.AuthCapability.Equals(.AuthCapability) Then
                Return False
            End If
            If Not Me.MiddleServerInf.Equals(.MiddleServerInf) Then
                Return False
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' ユーザーCollection に登録可能なエントリー数を戻す
    ''' </summary>
    Public Function GetUserMaxEntryCount() As Integer

        ' Only UserAuth and UserAuthAndTrack give a nonzero count; tracking-only, None and error
        ' modes return 0. Convert.ToInt32 throws if the stored count text is not a number.
        Select Case Me.AuthSetting.SimpleAuthenticateMode
            Case CAuthSetting.EAuthModeSimple.None
                Return 0
            Case CAuthSetting.EAuthModeSimple.TrackAccount
                Return 0
            Case CAuthSetting.EAuthModeSimple.TrackPasswordOnly
                Return 0
            Case CAuthSetting.EAuthModeSimple.UserAuth
                Return Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case CAuthSetting.EAuthModeSimple.UserAuthAndTrack
                'ユーザー認証と部門管理を連携して使用時は、設定値で有効
                Return Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)
            Case CAuthSetting.EAuthModeSimple.ErrorMode
                Return 0
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Acts only in UserAuthAndTrack mode; other modes leave AssignedAuthUser untouched. Example
    ''' with min 0 and max 1000: a stored "1500" becomes "1000", "-5" becomes "0", and values in
    ''' range are written back unchanged.
    ''' </summary>
    Public Sub UpdateAssignedAuthUserCount(ByVal min As Integer, ByVal max As Integer)
        If Me.AuthSetting.SimpleAuthenticateMode <> CAuthSetting.EAuthModeSimple.UserAuthAndTrack Then
            Return
        End If

        Dim data As Integer = Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)

        If data < min Then
            '範囲外(min未満)の場合は、ｍｉｎを設定
            data = min
        ElseIf data > max Then
            '範囲外(ｍａｘを超過)の場合は、ｍａｘを設定
            data = max
        End If
        Me.AuthSetting.AuthMode.AssignedAuthUser = data.ToString

    End Sub


    ''' <summary>
    ''' 部門Collection に登録可能なエントリー数を戻す
    ''' </summary>
    Public Function GetTrackMaxEntryCount() As Integer

        ' Tracking-only modes get the whole MaxEntry capacity, while UserAuth and None get 0.
        ' There is no Case Else, so a mode matching no case falls through, and the function
        ' returns Integer's default, 0.
        Select Case Me.AuthSetting.SimpleAuthenticateMode
            Case CAuthSetting.EAuthModeSimple.None
                Return 0
            Case CAuthSetting.EAuthModeSimple.TrackAccount
                Return Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case CAuthSetting.EAuthModeSimple.TrackPasswordOnly
                Return Convert.ToInt32(Me.AuthCapability.MaxEntry)
            Case CAuthSetting.EAuthModeSimple.UserAuth
                Return 0
            Case CAuthSetting.EAuthModeSimple.UserAuthAndTrack
                'ユーザー認証と部門管理を連携して使用時
                '総登録可能数　－　ユーザー登録可能数　が有効
                Dim maxEntryCount As Integer = Convert.ToInt32(Me.AuthCapability.MaxEntry)
                Dim userEntryCount As Integer = Convert.ToInt32(Me.AuthSetting.AuthMode.AssignedAuthUser)

                ' Example: MaxEntry 1000 and AssignedAuthUser 300 give 700, so user and department
                ' counts together equal MaxEntry. If AssignedAuthUser exceeds MaxEntry, the result
                ' is negative.
                Return (maxEntryCount - userEntryCount)
            Case CAuthSetting.EAuthModeSimple.ErrorMode
                Return 0
        End Select
    End Function
End Class
