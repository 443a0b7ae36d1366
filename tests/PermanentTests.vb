''' <summary>
''' Checks permanent admin settings. It covers how AuthDataType follows the auth method and card
''' type, and how scan, subject, content and view-permission exports lay out tab-separated rows. It
''' also covers how Tsi entries match abbreviation, group and box numbers, and how clock and
''' security values read back. Expected rows are written with "|" for each tab and converted by
''' Tabbed before comparing.
''' </summary>
Public Class PermanentTests

    Private Shared Function Tabbed(ByVal text As String) As String
        Return text.Replace("|", vbTab)
    End Function

    <Fact>
    Public Sub CardReaderTypeFollowsAuthMethodAndCardType()
        Dim auth As New AdminSetting.Permanent.CAuthDeviceSetting
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.None, auth.AuthDataType)
        auth.DeviceAuthMethod = AdminSetting.Permanent.CAuthDeviceSetting.DeviceAuthMethod_CardAuth
        auth.CardAuthSetting.CardType = "Felica"
        Assert.True(auth.IsCard() AndAlso auth.IsCardAuth() AndAlso auth.IsFelica())
        Assert.False(auth.IsBiometric())
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.Felica, auth.AuthDataType)
        ' While card auth is chosen, AuthDataType follows the CardType text: FcfCampus and
        ' LegicPid each give the like-named member.
        auth.CardAuthSetting.CardType = "FcfCampus"
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.FcfCampus, auth.AuthDataType)
        auth.CardAuthSetting.CardType = "LegicPid"
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.LegicPid, auth.AuthDataType)
        ' Clearing the method returns None even though CardType still holds LegicPid.
        auth.DeviceAuthMethod = ""
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.None, auth.AuthDataType)
        ' Biometric auth gives Biometric regardless of the leftover card type, and IsCard turns
        ' False.
        auth.DeviceAuthMethod = AdminSetting.Permanent.CAuthDeviceSetting.DeviceAuthMethod_BiometricAuth
        Assert.False(auth.IsCard())
        Assert.Equal(AdminSetting.Permanent.CAuthDeviceSetting.AuthDataTypeEnum.Biometric, auth.AuthDataType)
    End Sub

    <Fact>
    Public Sub ScanExportWritesSettingsSubjectAndContentRows()
        Dim scan As New AdminSetting.Permanent.CScan
        scan.PrintInSending.LongPaperSend = "On"
        scan.PrintInSending.PrintInFaxSending = "Off"
        scan.ScanFunction.RealTwainDefault.PanelLockTimeOut = "30"
        scan.ScanToUsb.Enable = "True"
        ' Columns run LongPaperSend, PrintInFaxSending and PanelLockTimeOut, then three unset
        ' values that export as Mmr, Standard and Standard, then the USB enable flag; the trailing
        ' tab leaves an empty last column.
        Assert.Equal(Tabbed("On|Off|30|Mmr|Standard|Standard|True|"), scan.GetPackageDataRecord())

        scan.ScanDefault.SendDetailMode.Email.SubjectNo = "1"
        scan.ScanDefault.SendDetailMode.Email.ContentNo = "2"
        scan.SubjectSettingList.Add(New AdminSetting.Permanent.Parameter.CSubjectSetting With {.SubjectNo = "1", .SubjectTitle = "Hello", .EditFlag = Common.CEnumDefine.EEditFlag.Registered})
        scan.SubjectSettingList.Add(New AdminSetting.Permanent.Parameter.CSubjectSetting With {.SubjectNo = "2", .SubjectTitle = "Old", .EditFlag = Common.CEnumDefine.EEditFlag.Deleted})
        ' Rows are joined by NewLine with none after the last. The registered subject, whose
        ' number equals the email default SubjectNo, gets True in its third column, while the
        ' deleted subject keeps only its number.
        Assert.Equal(Tabbed("1|Hello|True") & Environment.NewLine & Tabbed("2||"), scan.GetPackageSubjectDataRecord())

        scan.ContentSettingList.Add(New AdminSetting.Permanent.Parameter.CContentSetting With {.ContentNo = "1", .Content = "a\b" & vbTab & "c" & vbCrLf & "d"})
        ' Backslash, tab and CRLF in the content become \\, \t and \n, so the row keeps its tab
        ' layout; the last column is False because ContentNo 1 is not the email default 2.
        Assert.Equal(Tabbed("1|a\\b\tc\nd|False"), scan.GetPackageContentDataRecord())
    End Sub

    <Fact>
    Public Sub ViewPermissionGroupsExportJoinsEachColumn()
        Dim refer As New AdminSetting.Permanent.CReferLicenceSetting
        ' With no groups every column is empty, but both tabs remain.
        Assert.Equal(Tabbed("||"), refer.GetPackageDataRecord())
        refer.ReferLicenceGroupList.Add(New AdminSetting.Permanent.Parameter.CReferLicenceGroup With {.ReferGroupNo = "1", .ReferGroupName = "A", .ReferPossibleLevel = "2"})
        refer.ReferLicenceGroupList.Add(New AdminSetting.Permanent.Parameter.CReferLicenceGroup With {.ReferGroupNo = "3", .ReferGroupName = "B", .ReferPossibleLevel = "5"})
        Assert.Equal(Tabbed("ReferGroupNo|ReferGroupName|ReferPossibleLevel"), AdminSetting.Permanent.CReferLicenceSetting.GetPackageHeader())
        ' Each column joins that field from all groups with ":" in list order, so numbers 1 and 3
        ' give 1:3.
        Assert.Equal(Tabbed("1:3|A:B|2:5"), refer.GetPackageDataRecord())
    End Sub

    <Fact>
    Public Sub TsiLinksAnswerForTheirOwnSenderAndBox()
        Dim tsi As New AdminSetting.Permanent.CTsi
        Assert.False(tsi.IsLinkedToBox("100"))
        tsi.TsiList.Add(New AdminSetting.Permanent.Parameter.CTsiSetting With {.AbbrNo = "12", .BoxID = "100"})
        tsi.TsiList.Add(New AdminSetting.Permanent.Parameter.CTsiSetting With {.GroupAbbrNo = "3", .BoxID = "200"})
        ' Each query checks only its own field across all entries: AbbrNo 12 is no group match,
        ' and GroupAbbrNo 3 is no abbreviation match.
        Assert.True(tsi.IsLinkedToAbbr("12"))
        Assert.False(tsi.IsLinkedToAbbr("3"))
        Assert.True(tsi.IsLinkedToGroupAbbr("3"))
        Assert.False(tsi.IsLinkedToGroupAbbr("12"))
        Assert.True(tsi.IsLinkedToBox("200"))
        Assert.False(tsi.IsLinkedToBox("300"))
        ' An empty abbreviation is not reported as linked, though the second entry leaves AbbrNo
        ' unset.
        Assert.False(tsi.IsLinkedToAbbr(""))
    End Sub

    <Fact>
    Public Sub ClockUpdateWritesUnpaddedFields()
        Dim clock As New AdminSetting.Permanent.CDateTimeSetting
        ' Update writes each part as plain digits, so March and minute 9 become "3" and "9"
        ' without leading zeros.
        clock.Update(New DateTime(2024, 3, 5, 7, 9, 30))
        With clock.ComDateTime
            Assert.Equal({"2024", "3", "5", "7", "9"}, {.Year, .Month, .Day, .Hour, .Minute})
        End With
    End Sub

    <Fact>
    Public Sub SecurityQueriesReadTheirStoredText()
        Dim security As New AdminSetting.Permanent.CSecurity
        Assert.False(security.IsSerurityLevelHigh())
        Assert.False(security.IsPasswordAgreement())
        security.SecurityLevel = AdminSetting.Permanent.CSecurity.SecurityLevel_High
        Assert.True(security.IsSerurityLevelHigh())
        ' An empty SecurityLevel also counts as high.
        security.SecurityLevel = ""
        Assert.True(security.IsSerurityLevelHigh())
        security.PasswordAgreement = "True"
        Assert.True(security.IsPasswordAgreement())
        security.PasswordAgreement = "On"
        ' PasswordAgreement is read as a Boolean, so "True" passes while "On" raises
        ' InvalidCastException.
        Assert.Throws(Of InvalidCastException)(Function() security.IsPasswordAgreement())
    End Sub

End Class
