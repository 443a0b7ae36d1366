''' <summary>
''' Checks the address book export and bookkeeping of CAbbr, CGroupAbbr, CProgramKey and their
''' collections: tab-separated package headers and records, S/MIME records, edit-flag states, entry
''' counts, send-mode and model classification, padded numbers, SetDefault and duplicate-detection
''' key strings. Export tests find values by header name through Column, so they hold as long as
''' header and record stay aligned. FillStrings fills a fresh object, so an empty record field can
''' only come from a header path that reads nothing.
''' </summary>
Public Class AddressTests

    Private Const TAB As Char = ControlChars.Tab
    Private Const REG As Common.CEnumDefine.EEditFlag = Common.CEnumDefine.EEditFlag.Registered

    ' Sets every writable String property of the tree to a distinct non-empty value.
    Private Shared Sub FillStrings(ByVal target As Object, ByRef n As Integer)
        ' Takes the public properties of the runtime type. n is ByRef, so numbering carries
        ' through the recursion and every value stays distinct: for example v1 and v2 outside,
        ' then v3 in the first nested object.
        For Each prop In target.GetType().GetProperties()
            ' Indexers need arguments and read-only properties cannot be set, so both are skipped,
            ' and nested objects behind read-only properties stay unfilled.
            If prop.GetIndexParameters().Length > 0 OrElse Not prop.CanWrite Then Continue For
            If prop.PropertyType Is GetType(String) Then
                n += 1
                prop.SetValue(target, "v" & n)
            ElseIf prop.PropertyType.Assembly Is target.GetType().Assembly AndAlso Not GetType(System.Collections.CollectionBase).IsAssignableFrom(prop.PropertyType) Then
                FillStrings(prop.GetValue(target), n)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Finds the index of name in the header and returns the record field at that index; a name
    ''' missing from the header gives -1, and the array access throws.
    ''' </summary>
    Private Shared Function Column(ByVal header As String, ByVal record As String, ByVal name As String) As String
        Return record.Split(TAB)(Array.IndexOf(header.Split(TAB), name))
    End Function

    <Fact>
    Public Sub AbbrExportPutsEachValueInItsColumn()
        Dim abbr As New Address.CAbbr With {.AbbrNo = "7"}
        With abbr.SendConfiguration.AddressInfo
            .SendMode = "Ftp"
            .FtpServerMode.User = "ftpuser"
            .WebDavMode.Folder = "/dav"
        End With
        abbr.FaxConfiguration.FaxCommonMode.Ecm = "On"
        abbr.ReferLicence.ReferGroupNo = "3"
        Dim header = Address.CAbbr.GetPackageHeader()
        Dim record = abbr.GetPackageDataRecord()
        Assert.Equal({63, 63}, {header.Split(TAB).Length, record.Split(TAB).Length})
        ' WebDavPortNo was never set, so 80 is the default of a new CAbbr; header names such as
        ' FTPUser and FaxECM differ from the property names.
        Assert.Equal({"Ftp", "ftpuser", "/dav", "80", "On", "3"},
                     Array.ConvertAll({"SendMode", "FTPUser", "WebDavFolder", "WebDavPortNo", "FaxECM", "ReferGroupNo"}, Function(c) Column(header, record, c)))

        abbr.SendConfiguration.AddressInfo.CertificationData = "0AFF"
        Assert.Equal("AddressType" & TAB & "AddressNo" & TAB & "CertSize" & TAB & "CertData", Address.CAbbr.GetSmimePackageHeader())
        ' The expected S/MIME fields are type Abbr, number 7, size 2 for the four hex digits of
        ' 0AFF, and a certificate field that is not the hex text itself.
        Assert.Equal("Abbr" & TAB & "7" & TAB & "2" & TAB & "Cv8=", abbr.GetSmimePackageDataRecord())

        Dim full As New Address.CAbbr
        FillStrings(full, 0)
        ' FillStrings leaves no String empty, so an empty field here would mean a header path that
        ' reads no property.
        Assert.DoesNotContain("", full.GetPackageDataRecord().Split(TAB)) ' all 63 paths resolve
    End Sub

    <Fact>
    Public Sub GroupExportJoinsMembersWithColons()
        Dim group As New Address.CGroupAbbr With {.GroupAbbrNo = "5", .Name = "Team", .SendGroup = "Fax"}
        group.ReferLicence.UseReferLicence = "On"
        Assert.Equal(10, Address.CGroupAbbr.GetPackageHeader().Split(TAB).Length)
        ' Fields 4 to 7, counting from 0, are empty here; field 6 is the member list, which stays
        ' empty while AbbrNoList has no items.
        Assert.Equal("5" & TAB & "Team" & TAB & "Send" & TAB & "On" & TAB & TAB & TAB & TAB & TAB & "Icon" & TAB & "1", group.GetPackageDataRecord())
        For Each no In {"1", "5", "12"}
            group.AbbrNoList.Add(no)
        Next
        ' Members are joined with colons in insertion order, not sorted as text, which would put
        ' 12 before 5.
        Assert.Equal("1:5:12", group.GetPackageDataRecord().Split(TAB)(6))
    End Sub

    <Fact>
    Public Sub ProgramKeyExportPutsEachValueInItsColumn()
        Dim key As New Address.CProgramKey With {.KeyNo = "7"}
        key.ScanConfiguration.Zoom.XYZoom.X = "50"
        key.PrintConfiguration.TextPrintInfo.PageStamp.PositionAdjust.Horizontal.Value = "12"
        key.JobCommonConfiguration.ImageAdjust.Sharpness = "3"
        Dim header = Address.CProgramKey.GetPackageHeader()
        Dim record = key.GetPackageDataRecord()
        Assert.Equal({162, 162}, {header.Split(TAB).Length, record.Split(TAB).Length})
        Assert.Equal({"50", "12", "3", "A3"},
                     Array.ConvertAll({"Zoom_X", "PageStamp_Horizontal_Value", "Sharpness", "OriginalSize_SizeCode"}, Function(c) Column(header, record, c)))

        key.SendConfiguration.AddressInfo.CertificationData = "0AFF"
        Assert.Equal("Program" & TAB & "7" & TAB & "2" & TAB & "Cv8=", key.GetSmimePackageDataRecord())

        Dim full As New Address.CProgramKey
        FillStrings(full, 0)
        Assert.DoesNotContain("", full.GetPackageDataRecord().Split(TAB)) ' all 162 paths resolve
    End Sub

    <Fact>
    Public Sub EditFlagGivesTheEntryStates()
        For Each flag As Common.CEnumDefine.EEditFlag In [Enum].GetValues(GetType(Common.CEnumDefine.EEditFlag))
            Dim name = flag.ToString()
            Dim entry = {"Registered", "Modified", "Appended"}.Contains(name)
            Dim err = name.StartsWith("OnError")
            ' The expected order is IsEntry, IsEdited, IsError, IsExist. Entry holds for
            ' Registered, Modified and Appended; edited for Modified, Appended and Deleted; error
            ' for names starting OnError; exist for entry or error. Deleted, for example, gives
            ' False, True, False, False.
            Dim expected = {entry, {"Modified", "Appended", "Deleted"}.Contains(name), err, entry OrElse err}
            Dim abbr As New Address.CAbbr With {.EditFlag = flag}
            Dim group As New Address.CGroupAbbr With {.EditFlag = flag}
            Dim key As New Address.CProgramKey With {.EditFlag = flag}
            ' The page has IsEntry set to True, yet IsEntryByFlag must follow the flag alone.
            Dim page As New Address.Parameter.CProgramPageName With {.EditFlag = flag, .IsEntry = True}
            Assert.Equal(expected, {abbr.IsEntry, abbr.IsEdited, abbr.IsError, abbr.IsExist})
            Assert.Equal(expected, {group.IsEntry, group.IsEdited, group.IsError, group.IsExist})
            Assert.Equal(expected, {key.IsEntry, key.IsEdited, key.IsError, key.IsExist})
            Assert.Equal(expected, {page.IsEntryByFlag, page.IsEdited, page.IsError, page.IsExist})
        Next
    End Sub

    <Fact>
    Public Sub CollectionsCountRegisteredEntries()
        Dim abbrs As New Address.CAbbrCollection
        For Each item In {(REG, "Email"), (REG, "Fax"), (Common.CEnumDefine.EEditFlag.Modified, "Email"), (Common.CEnumDefine.EEditFlag.Deleted, "Email")}
            Dim abbr As New Address.CAbbr With {.AbbrNo = CStr(abbrs.Count + 1), .EditFlag = item.Item1}
            abbr.SendConfiguration.AddressInfo.SendMode = item.Item2
            abbrs.Add(abbr)
        Next
        abbrs(3).SendConfiguration.AddressInfo.CertificationData = "0AFF"
        ' Only Registered items count, so 2 of the 4. Email narrows that to item 1, since item 3
        ' is Modified, and an empty mode matches none. The S/MIME count of 1 comes from the
        ' Deleted fourth item, so that count ignores the flag.
        Assert.Equal({2, 1, 0, 1}, {abbrs.GetEntryCount(), abbrs.GetEntryCount("Email"), abbrs.GetEntryCount(""), abbrs.GetSmimeDataCount()})
        Assert.True(abbrs.IsEdited() AndAlso Not abbrs.IsError())
        abbrs(1).EditFlag = Common.CEnumDefine.EEditFlag.OnErrorDuplicate
        Assert.True(abbrs.IsError())
        ' AbbrNo 3 went to index 2, and the lookup returns that same object.
        Assert.Same(abbrs(2), abbrs.ItemByAbbrNo("3"))

        Dim groups As New Address.CGroupAbbrCollection
        groups.Add(New Address.CGroupAbbr With {.GroupAbbrNo = "1", .EditFlag = REG})
        groups.Add(New Address.CGroupAbbr With {.GroupAbbrNo = "2", .EditFlag = Common.CEnumDefine.EEditFlag.Appended})
        Assert.Equal(1, groups.GetEntryCount())
        ' ContainsKey matches on GroupAbbrNo: a fresh group with number 2 is found, while one with
        ' an empty number is not.
        Assert.True(groups.ContainsKey(New Address.CGroupAbbr With {.GroupAbbrNo = "2"}))
        Assert.False(groups.ContainsKey(New Address.CGroupAbbr))

        Dim keys As New Address.CProgramKeyCollection
        For Each flag In {REG, Common.CEnumDefine.EEditFlag.Modified, REG}
            keys.Add(New Address.CProgramKey With {.EditFlag = flag})
        Next
        Assert.Equal(2, keys.GetEntryCount())
    End Sub

    <Fact>
    Public Sub SendModeGroupAndModelAreClassified()
        Dim abbr As New Address.CAbbr
        Dim key As New Address.CProgramKey
        ' Mode text maps to the enum member of the same name. Empty gives NotRegistered and
        ' lower-case email gives None, so matching is case-sensitive.
        For Each item In {("Email", "Email"), ("", "NotRegistered"), ("WebDav", "WebDav"), ("email", "None")}
            abbr.SendConfiguration.AddressInfo.SendMode = item.Item1
            key.SendConfiguration.AddressInfo.SendMode = item.Item1
            Assert.Equal({item.Item2, item.Item2}, {abbr.WhatIsMySendMode().ToString(), key.WhatIsMySendMode().ToString()})
        Next
        Assert.False(abbr.IsSendModeTypeBox())
        abbr.SendConfiguration.AddressInfo.SendMode = "BoxBody"
        Assert.True(abbr.IsSendModeTypeBox())

        abbr.SendConfiguration.SendGroup = "Scan"
        key.SendConfiguration.SendGroup = "Fax"
        Dim group As New Address.CGroupAbbr With {.SendGroup = "scan"}
        ' Lower-case scan on the group does not count as the Scan send group.
        Assert.True(abbr.IsSendGroupScan() AndAlso key.IsSendGroupFax() AndAlso Not group.IsSendGroupScan())

        abbr.FaxConfiguration.NetworkFaxMode.Model = "Color"
        key.FaxConfiguration.NetworkFaxMode.Model = "Monochrome"
        Assert.Equal({"Color", "Monochrome", "Monochrome"}, {abbr.WhatIsMyTargetModel().ToString(), key.WhatIsMyTargetModel().ToString(), group.WhatIsMyTargetModel().ToString()})
    End Sub

    <Fact>
    Public Sub DisplayNumbersArePadded()
        ' Abbreviation numbers are padded with zeros to four digits, a five-digit number stays as
        ' is, and non-numeric text displays as empty.
        Assert.Equal({"0007", "12345", ""}, Array.ConvertAll({"7", "12345", "x"}, Function(no) New Address.CAbbr With {.AbbrNo = no}.DispAbbrNo))
        Assert.Equal("007", New Address.CGroupAbbr With {.GroupAbbrNo = "7"}.DispGroupAbbrNo)
        Assert.Equal({"007", ""}, Array.ConvertAll({"7", ""}, Function(no) New Address.CProgramKey With {.KeyNo = no}.DispKeyNo))
    End Sub

    <Fact>
    Public Sub SetDefaultKeepsNumberAndFlagUnlessInit()
        Dim abbr As New Address.CAbbr With {.AbbrNo = "7", .Name = "Bob", .EditFlag = REG, .AddressKind = "Private"}
        abbr.SendConfiguration.AddressInfo.FtpServerMode.User = "u"
        abbr.SendConfiguration.AddressInfo.WebDavMode.PortNo = "8080"
        abbr.SetDefault(False)
        With abbr.SendConfiguration.AddressInfo
            ' After the reset the number is kept, the name is empty, the search key is Other,
            ' WellUse is False, the kind is Public, the FTP user is cleared and the WebDav port is
            ' back to 80.
            Assert.Equal({"7", "", "Other", "False", "Public", "", "80"}, {abbr.AbbrNo, abbr.Name, abbr.SearchKey, abbr.WellUse, abbr.AddressKind, .FtpServerMode.User, .WebDavMode.PortNo})
        End With
        Assert.Equal(REG, abbr.EditFlag)
        abbr.SetDefault(True)
        Assert.Equal("", abbr.AbbrNo)
        Assert.Equal(Common.CEnumDefine.EEditFlag.NotRegistered, abbr.EditFlag)

        Dim group As New Address.CGroupAbbr With {.GroupAbbrNo = "5", .Model = "Color", .EditFlag = REG}
        group.AbbrNoList.Add("1")
        group.SetDefault(False)
        Assert.Equal({"5", "Monochrome", "Public", "0", "Registered"}, {group.GroupAbbrNo, group.Model, group.AddressKind, CStr(group.AbbrNoList.Count), group.EditFlag.ToString()})

        Dim key As New Address.CProgramKey With {.KeyNo = "7", .EditFlag = REG}
        key.ScanConfiguration.OriginalSize.Dimension.X = "210"
        key.PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Value = "5"
        key.ReferLicence.ReferGroupNo = "3"
        key.SetDefault(False)
        ' The key keeps its number, flag and ReferGroupNo 3, while the dimension and stamp value
        ' are cleared and the size code returns to A3.
        Assert.Equal({"7", "Registered", "", "A3", "", "3"},
                     {key.KeyNo, key.EditFlag.ToString(), key.ScanConfiguration.OriginalSize.Dimension.X, key.ScanConfiguration.OriginalSize.SizeCode,
                      key.PrintConfiguration.TextPrintInfo.Stamp.PositionAdjust.Horizontal.Value, key.ReferLicence.ReferGroupNo})
    End Sub

    <Fact>
    Public Sub KeyStringFindsDuplicateDestinations()
        Dim a As New Address.CAbbr
        a.SetDefault(True)
        a.Name = "Bob"
        a.SendConfiguration.AddressInfo.SendMode = "Ftp"
        a.SendConfiguration.AddressInfo.FtpServerMode.Folder = "/in"
        Dim b = a.Copy()
        b.SendConfiguration.AddressInfo.FtpServerMode.ChangePassFlg = "True"
        Assert.StartsWith("Bob" & vbCrLf & "Other" & vbCrLf & "False" & vbCrLf & "Ftp" & vbCrLf, a.GetKeyString())
        ' ChangePassFlg is not in the key string, so a copy differing only there counts as the
        ' same destination; the FTP folder is in it.
        Assert.Equal(a.GetKeyString(), b.GetKeyString())
        b.SendConfiguration.AddressInfo.FtpServerMode.Folder = "/out"
        Assert.NotEqual(a.GetKeyString(), b.GetKeyString())

        Dim dav As New Address.Parameter.CWebDavMode With {.User = "u", .ChangePassFlg = "True"}
        ' Seven lines, each ending in CrLf: user, three empty fields, port 80, then Off twice;
        ' ChangePassFlg does not appear.
        Assert.Equal("u" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "80" & vbCrLf & "Off" & vbCrLf & "Off" & vbCrLf, dav.GetKeyString())
        Assert.EndsWith(dav.GetKeyString(), New Address.Parameter.CAddressInfo With {.WebDavMode = dav}.GetKeyString())
    End Sub

    <Fact>
    Public Sub AbbrCollectionIsCopyPastable()
        Dim abbrs As New Address.CAbbrCollection
        abbrs.Add(New Address.CAbbr With {.AbbrNo = "1", .EditFlag = REG})
        abbrs.Add(New Address.CAbbr With {.AbbrNo = "2", .EditFlag = Common.CEnumDefine.EEditFlag.Deleted})
        Dim pastable As Global.DRADEVIO.bt.psa.v2.DataObject.ICopyPastable = abbrs
        Assert.Equal("DataObjectV511s", pastable.VersionKey())
        Assert.Equal(2, pastable.DataCount())

        Dim clone = DirectCast(pastable.Clone(), Address.CAbbrCollection)
        Assert.True(abbrs.Equals(clone))
        clone(0).SendConfiguration.AddressInfo.SmbMode.Host = "host"
        ' The clone's items are copied deeply: changing its SMB host leaves the source empty, and
        ' Equals then sees the difference.
        Assert.Equal("", abbrs(0).SendConfiguration.AddressInfo.SmbMode.Host)
        Assert.False(abbrs.Equals(clone))

#Disable Warning SYSLIB0050
        ' These serialization types raise the SYSLIB0050 obsolescence warning, which is switched
        ' off around them.
        Dim info As New System.Runtime.Serialization.SerializationInfo(GetType(Object), New System.Runtime.Serialization.FormatterConverter())
        pastable.GetObjectData(info, New System.Runtime.Serialization.StreamingContext())
#Enable Warning SYSLIB0050
        Assert.Equal(GetType(Address.CAbbrCollection), info.ObjectType)
    End Sub

End Class
