''' <summary>
''' Checks user authentication and department tracking. It covers how auth and track types combine
''' into derived modes and how the device's entry capacity is split between users and departments.
''' It also covers the column layouts of the settings, user, auth-data, counter and department
''' exports and the card-data size rules. Finally it checks lookups, edit-state queries and
''' clipboard copying on the user and department collections. Small helpers build settings and split
''' tab rows so single columns can be asserted by position.
''' </summary>
Public Class UserAuthTests

    Private Shared Function Tabbed(ByVal text As String) As String
        Return text.Replace("|", vbTab)
    End Function

    Private Shared Function Cols(ByVal row As String) As String()
        Return row.Split(CChar(vbTab))
    End Function

    Private Shared Function Mode(ByVal authType As String, ByVal trackType As String) As UserAuth.CAuthSetting
        Dim setting As New UserAuth.CAuthSetting
        setting.AuthMode.AuthType = authType
        setting.TrackMode.TrackType = trackType
        Return setting
    End Function

    ''' <summary>
    ''' Joins four derived properties in this order with "/", so each case reads as one string.
    ''' </summary>
    Private Shared Function Modes(ByVal authType As String, ByVal trackType As String) As String
        With Mode(authType, trackType)
            Return String.Join("/", .AuthenticateMode, .SimpleAuthenticateMode, .SimpleTrackMode, .TrackWithAuthentication)
        End With
    End Function

    <Fact>
    Public Sub AuthModeFollowsAuthTypeAndTrackType()
        Assert.Equal("DeviceTrack/UserAuthAndTrack/Account/False", Modes("Device", "AccountPassword"))
        Assert.Equal("ServerTrackWith/UserAuthAndTrack/Account/True", Modes("Server", "OnWithUserAuthentication"))
        Assert.Equal("TrackPasswordOnly/TrackPasswordOnly/Password/False", Modes("None", "Password"))
        ' Tracking with user authentication while AuthType is None yields ErrorMode in both auth
        ' modes and no track mode.
        Assert.Equal("ErrorMode/ErrorMode/None/False", Modes("None", "OnWithUserAuthentication"))
        ' MiddleServer overrides the track type: SimpleTrackMode becomes None despite
        ' AccountPassword.
        Assert.Equal("MiddleServer/MiddleServer/None/False", Modes("MiddleServer", "AccountPassword"))

        Dim deviceTrack = Mode("Device", "AccountPassword")
        Dim middle = Mode("MiddleServer", "AccountPassword")
        Assert.True(deviceTrack.IsSameAuthMode(Mode("Server", "OnWithUserAuthentication")))
        Assert.True(deviceTrack.IsSameAuthMode(middle))
        ' IsSameAuthMode is not symmetric: DeviceTrack accepts MiddleServer, but MiddleServer does
        ' not accept DeviceTrack.
        Assert.False(middle.IsSameAuthMode(deviceTrack))
        ' For detail writes, Device and Server without tracking count as the same, while adding
        ' tracking to one makes them differ.
        Assert.True(Mode("Device", "None").IsSameAuthModeForDetailWrite(Mode("Server", "None")))
        Assert.False(Mode("Device", "None").IsSameAuthModeForDetailWrite(deviceTrack))
    End Sub

    ''' <summary>
    ''' Stores a value, lets UpdateAssignedAuthUserCount bound it by 1 and 500, and returns what
    ''' remains stored.
    ''' </summary>
    Private Shared Function Clamp(ByVal auth As CAuthentication, ByVal stored As String) As String
        auth.AuthSetting.AuthMode.AssignedAuthUser = stored
        auth.UpdateAssignedAuthUserCount(1, 500)
        Return auth.AuthSetting.AuthMode.AssignedAuthUser
    End Function

    <Fact>
    Public Sub CapacitySplitsBetweenUsersAndTracks()
        Dim auth As New CAuthentication With {.AuthSetting = Mode("Device", "AccountPassword")}
        auth.AuthCapability.MaxEntry = "1000"
        auth.AuthSetting.AuthMode.AssignedAuthUser = "300"
        ' With tracking on, users get the assigned 300 and departments get the rest: 1000 - 300 =
        ' 700.
        Assert.Equal({300, 700}, {auth.GetUserMaxEntryCount(), auth.GetTrackMaxEntryCount()})
        ' 600 is cut to the upper bound 500, and 0 is raised to the lower bound 1.
        Assert.Equal({"500", "1"}, {Clamp(auth, "600"), Clamp(auth, "0")})
        auth.AuthSetting.TrackMode.TrackType = "None"
        ' With TrackType None the stored count is left unbounded, and users take all 1000 entries
        ' regardless of the stored 600.
        Assert.Equal("600", Clamp(auth, "600"))
        Assert.Equal({1000, 0}, {auth.GetUserMaxEntryCount(), auth.GetTrackMaxEntryCount()})
        auth.AuthSetting = Mode("None", "AccountPassword")
        ' With AuthType None the split reverses, and departments get all 1000.
        Assert.Equal({0, 1000}, {auth.GetUserMaxEntryCount(), auth.GetTrackMaxEntryCount()})
    End Sub

    <Fact>
    Public Sub AuthSettingsExportWritesFixedAndServerRows()
        Dim setting = Mode("Device", "AccountPassword")
        setting.AuthMode.AssignedAuthUser = "0"
        setting.AuthMode.PublicUser = "True"
        Dim row = Cols(setting.GetPackageDataRecord())
        Assert.Equal({25, 25}, {Cols(UserAuth.CAuthSetting.GetPackageHeader()).Length, row.Length})
        ' The stored count 0 is written as 1 in column 7, and column 24 reads 60 although nothing
        ' here set it.
        Assert.Equal({"Device", "1", "True", "AccountPassword", "60"}, {row(5), row(7), row(8), row(22), row(24)})
        setting.AuthMode.AuthType = "None"
        ' With AuthType None the PublicUser column reads False even though True is stored.
        Assert.Equal("False", Cols(setting.GetPackageDataRecord())(8))

        Dim servers = setting.AuthMode.ServerSetting
        servers.DefaultServer = "1"
        ' Three servers with indices 1 to 3 carry the Modified, Registered and Deleted flags in
        ' turn.
        For Each flag In {Common.CEnumDefine.EEditFlag.Modified, Common.CEnumDefine.EEditFlag.Registered, Common.CEnumDefine.EEditFlag.Deleted}
            servers.AuthenticationServerInfoList.Add(New UserAuth.Parameter.CAuthenticationServerInfo With {
                .Index = CStr(servers.AuthenticationServerInfoList.Count + 1), .ServerName = "s", .ServerType = "ActiveDirectory", .EditFlag = flag})
        Next
        servers.AuthenticationServerInfoList(0).ActiveDirectoryInfo.ActiveDirectoryDomain = "corp"
        Assert.Equal(16, Cols(UserAuth.CAuthSetting.GetPackageExServerHeader()).Length)
        ' The modified server gets a full 16-column row whose first column is True, since its
        ' index matches DefaultServer. The registered server is left out, and the deleted one
        ' writes only its index.
        Assert.Equal(Tabbed("True|1|s|ActiveDirectory|corp" & New String("|"c, 11)) & Environment.NewLine & Tabbed("|3" & New String("|"c, 14)),
                     setting.GetPackageDataExServerRecord())
    End Sub

    <Fact>
    Public Sub UserExportWritesSettingAuthDataAndCounterRows()
        Dim user As New UserAuth.CUserInfo
        With user.AuthUserSetting
            .AuthNo = "5"
            .UserType = "Normal"
            .BoxNumberLimit.LimitOn = "True"
            .BoxNumberLimit.Limit = "10"
            For Each no In {"1", "3"}
                .ReferLicence.ReferGroupSetting.ReferGroupList.Add(New AdminSetting.Permanent.Parameter.CReferLicenceGroup With {.ReferGroupNo = no})
            Next
        End With
        Dim row = Cols(user.GetPackageDataRecord())
        Assert.Equal({34, 34}, {Cols(UserAuth.CUserInfo.GetPackageHeader()).Length, row.Length})
        ' Column 4 reads False while Password is never assigned, and setting it to an empty string
        ' below flips it to True. Columns 15 and 16 carry the box limit, and column 29 carries the
        ' refer group numbers joined by ":".
        Assert.Equal({"5", "False", "True", "10", "False", "1:3"}, {row(0), row(4), row(15), row(16), row(17), row(29)})
        user.AuthUserSetting.Password = ""
        Assert.Equal("True", Cols(user.GetPackageDataRecord())(4))

        With user.UserAuthData
            .AuthNo = "5"
            .DeviceAuthMethod = "Card"
            .CardType = "Felica"
            .AuthData = "0AFF"
        End With
        ' The hex AuthData is exported as Base64, so "0AFF" becomes "Cv8=". It follows a column
        ' reading 2, which matches the two bytes in 0AFF, and the row ends with an empty column.
        Assert.Equal(Tabbed("5|Card|Felica|2|Cv8=|"), user.GetAuthDataPackageDataRecord())

        user.AuthCounter.TotalCounterList.Add(New UserAuth.Parameter.CTotalCounter With {.CounterType = "FullColor", .Count = "40"})
        user.AuthCounter.TotalCounterList.Add(New UserAuth.Parameter.CTotalCounter With {.CounterType = "Total", .Count = "100"})
        ' Counters are placed by CounterType, not by list order: Total lands in column 2 and
        ' FullColor, though added first, in column 4, with an empty column between.
        Assert.Equal(Tabbed("5|Normal|100||40"), user.GetCounterPackageDataRecord())
        Assert.Equal(5, Cols(UserAuth.CUserInfo.GetCounterPackageHeader()).Length)
    End Sub

    <Fact>
    Public Sub DepartmentExportWritesSettingAndCounterRows()
        Dim track As New UserAuth.CTrackInfo
        With track.TrackSetting
            .TrackPassword = "pw"
            .TrackID = "7"
            .TrackName = "Sales"
            .TrackType = "Account"
            .TrackInfo = "memo"
            .BwPrint.LimitOn = "True"
            .BwPrint.Limit = "50"
        End With
        track.TrackCounter.TotalCounterList.Add(New UserAuth.Parameter.CTotalCounter With {.CounterType = "Bw", .Count = "9"})
        Assert.Equal(17, Cols(UserAuth.CTrackInfo.GetPackageHeader()).Length)
        ' BwPrint's on flag and limit fill their own columns, while the other limits export False
        ' with an empty value; the memo text ends the row.
        Assert.Equal(Tabbed("True|pw|7|Sales|False||False||True||50|False|||||memo"), track.GetPackageDataRecord())
        Assert.Equal(Tabbed("7|Account||9|"), track.GetCounterPackageDataRecord())
        track.SetDefault()
        ' SetDefault empties every text column but leaves False in the flag columns, including the
        ' first, which read True before.
        Assert.Equal(Tabbed("False||||False||False||False|||False|||||"), track.GetPackageDataRecord())
    End Sub

    ''' <summary>
    ''' Fills AuthData with the given number of hex characters and asks whether that counts as data
    ''' for the named AuthDataTypeEnum member.
    ''' </summary>
    Private Shared Function HasCard(ByVal hexLength As Integer, ByVal type As String, Optional ByVal device As String = "") As Boolean
        Dim user As New UserAuth.CUserInfo
        user.UserAuthData.AuthData = New String("A"c, hexLength)
        user.UserAuthData.BiometricAuthDeviceType = device
        Return user.HasAuthData(CType([Enum].Parse(GetType(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum), type), AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum))
    End Function

    <Fact>
    Public Sub CardDataSizeAndDuplicateIds()
        ' Felica accepts 16 characters but not zero, Mifare accepts 8 but not 16, and Hid accepts
        ' 32 while None rejects 32. Biometric accepts 752 unless the device type is Au102.
        Assert.Equal({True, False, False, True, True, False, True, False},
                     {HasCard(16, "Felica"), HasCard(0, "Felica"), HasCard(16, "Mifare"), HasCard(8, "Mifare"),
                      HasCard(32, "Hid"), HasCard(32, "None"), HasCard(752, "Biometric"), HasCard(752, "Biometric", "Au102")})

        Dim users As New UserAuth.CUserInfoCollection
        For Each id In {"AA", "BB", "CC"}
            Dim entry As New UserAuth.CUserInfo With {.EditFlag = Common.CEnumDefine.EEditFlag.Registered}
            entry.UserAuthData.AuthData = id
            users.Add(entry)
        Next
        ' IsCardIdDuplicate skips the index passed in (-1 skips none) and ignores deleted entries,
        ' so BB counts as free.
        users(1).EditFlag = Common.CEnumDefine.EEditFlag.Deleted
        Assert.Equal({True, False, False, False},
                     {users.IsCardIdDuplicate(-1, "AA"), users.IsCardIdDuplicate(0, "AA"), users.IsCardIdDuplicate(-1, "BB"), users.IsCardIdDuplicate(-1, "DD")})
    End Sub

    ''' <summary>
    ''' Clone must give a new list of the same type and count with copied elements, and
    ''' GetObjectData must record the collection's own type.
    ''' </summary>
    Private Shared Sub CheckClipboard(ByVal data As DRADEVIO.bt.psa.v2.DataObject.ICopyPastable, ByVal count As Integer)
        Dim copy = CType(data.Clone(), System.Collections.IList)
        Assert.Equal({"DataObjectV511s", CStr(count), CStr(count)}, {data.VersionKey(), CStr(data.DataCount()), CStr(copy.Count)})
        Assert.IsType(data.GetType(), copy)
        Assert.NotSame(CType(data, System.Collections.IList)(0), copy(0))
        Dim info As New System.Runtime.Serialization.SerializationInfo(GetType(Object), New System.Runtime.Serialization.FormatterConverter())
        data.GetObjectData(info, New System.Runtime.Serialization.StreamingContext())
        Assert.Equal(data.GetType(), info.ObjectType)
    End Sub

    <Fact>
    Public Sub UserAndDepartmentListsAnswerLookupsAndCopyPaste()
        Dim users As New UserAuth.CUserInfoCollection
        Dim flags = {Common.CEnumDefine.EEditFlag.Registered, Common.CEnumDefine.EEditFlag.Modified, Common.CEnumDefine.EEditFlag.OnError}
        For i As Integer = 0 To 2
            users.Add(New UserAuth.CUserInfo With {.EditFlag = flags(i)})
            users(i).AuthUserSetting.AuthNo = {"1", "02", "x"}(i)
        Next
        Assert.Equal(1, users.GetEntryCount())
        ' IsEdited depends on the Modified entry: once SetDefault resets it below, IsEdited turns
        ' False even with the OnError entry still present.
        Assert.True(users.IsError() AndAlso users.IsEdited())
        ' AuthNo is compared as a number, so "02" matches 2, and the non-numeric "x" does not stop
        ' the search for 3.
        Assert.Same(users(1), users.ItemByAuthNo(2))
        Assert.Null(users.ItemByAuthNo(3))
        CheckClipboard(users, 3)
        Dim userCopy = CType(users.Clone(), UserAuth.CUserInfoCollection)
        ' Clone copies deeply and Equals compares contents, so the copy matches until its name
        ' changes while the original's name stays empty.
        Assert.True(userCopy.Equals(users))
        userCopy(0).AuthUserSetting.UserName = "changed"
        Assert.False(userCopy.Equals(users))
        Assert.Equal("", users(0).AuthUserSetting.UserName)
        users(1).SetDefault()
        Assert.Equal(Common.CEnumDefine.EEditFlag.NotRegistered, users(1).EditFlag)
        Assert.Equal("", users(1).AuthUserSetting.AuthNo)
        Assert.False(users.IsEdited())

        Dim tracks As New UserAuth.CTrackInfoCollection
        For Each name In {"007", "Sales"}
            tracks.Add(New UserAuth.CTrackInfo With {.EditFlag = Common.CEnumDefine.EEditFlag.Registered})
            tracks(tracks.Count - 1).TrackSetting.TrackID = name
            tracks(tracks.Count - 1).TrackSetting.TrackName = name
        Next
        Assert.Equal(2, tracks.GetEntryCount())
        ' TrackID also compares numerically, so "007" finds 7, but TrackName matching is
        ' case-sensitive.
        Assert.Same(tracks(0), tracks.ItemByTrackID(7))
        Assert.Same(tracks(1), tracks.ItemByTrackName("Sales"))
        Assert.Null(tracks.ItemByTrackName("sales"))
        CheckClipboard(tracks, 2)
        Assert.True(CType(tracks.Clone(), UserAuth.CTrackInfoCollection).Equals(tracks))
    End Sub

End Class
