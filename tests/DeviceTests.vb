''' <summary>
''' Checks CDevice as a whole. Copy and Clone must give deep, value-equal copies, and XML
''' serialization must round-trip. Market and unit lookups must fall back on unknown text, and
''' address counts must come from the B02 address book. FilledDevice puts values into both
''' DeviceData and DeviceDataB02, page names and a user, so a change in any of those areas shows up
''' in Equals.
''' </summary>
Public Class DeviceTests

    Private Shared Function NewAbbr(ByVal no As String, ByVal flag As Common.CEnumDefine.EEditFlag) As Address.CAbbr
        Dim abbr As New Address.CAbbr
        abbr.AbbrNo = no
        abbr.EditFlag = flag
        abbr.SendConfiguration.AddressInfo.EmailMode.ToInfo = "user" & no & "@example.com"
        Return abbr
    End Function

    Private Shared Function FilledDevice() As CDevice
        Dim device As New CDevice
        device.ModelName = "Model 1"
        ' The address entry goes into DeviceDataB02, while the admin settings and user go into
        ' DeviceData, so both halves are covered.
        device.DeviceDataB02.Address.AbbrCollection.Add(NewAbbr("1", Common.CEnumDefine.EEditFlag.Registered))
        device.DeviceData.DeviceAdminSetting.PermanentSetting.Panel.Unit = "Inch"
        device.DeviceData.DeviceAdminSetting.PermanentSetting.Fax.SenderInfoApportion = "On"
        device.DeviceData.DeviceAdminSetting.PermanentSetting.Security.SslCertificate = "On"
        For Each name As String In New String() {"Scan", "Fax"}
            Dim page As New Address.Parameter.CProgramPageName
            ' Indexes run 1 then 2 from the running count, giving pages Scan then Fax.
            page.Index = CStr(device.DeviceDataB02.Address.ProgramPageNameInf.Count + 1)
            page.Name = name
            device.DeviceDataB02.Address.ProgramPageNameInf.Add(page)
        Next
        Dim user As New UserAuth.CUserInfo
        user.AuthUserSetting.UserName = "ann"
        device.DeviceData.Authentication.UserCollection.Add(user)
        Return device
    End Function

    Private Shared Function ToXml(ByVal device As CDevice) As String
        Dim writer As New System.IO.StringWriter
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(CDevice))
        serializer.Serialize(writer, device)
        Return writer.ToString()
    End Function

    <Fact>
    Public Sub CopyIsDeepAndEqualsComparesValues()
        Dim device As CDevice = FilledDevice()
        Dim copied As CDevice = device.Copy()
        Assert.True(copied.Equals(device))

        copied.DeviceDataB02.Address.AbbrCollection(0).SendConfiguration.AddressInfo.EmailMode.ToInfo = "other@example.com"
        ' Each block changes one nested value in a fresh copy. Equals must then turn False and the
        ' source must keep its value, which shows the copy does not share that object.
        Assert.False(copied.Equals(device))
        Assert.Equal("user1@example.com", device.DeviceDataB02.Address.AbbrCollection(0).SendConfiguration.AddressInfo.EmailMode.ToInfo)

        copied = device.Copy()
        copied.DeviceData.Authentication.UserCollection(0).AuthUserSetting.UserName = "bob"
        Assert.False(copied.Equals(device))

        copied = device.Copy()
        Assert.Equal("Fax", copied.DeviceDataB02.Address.ProgramPageNameInf(1).Name)
        ' The fax and security On values read back as True through the Boolean helpers.
        Assert.True(copied.DeviceData.DeviceAdminSetting.PermanentSetting.Fax.EnableSenderInfoApportion)
        Assert.True(copied.DeviceData.DeviceAdminSetting.PermanentSetting.Security.IsSslCertificate)
        copied.DeviceDataB02.Address.ProgramPageNameInf(1).Name = "Other"
        Assert.False(copied.Equals(device))
        Assert.Equal("Fax", device.DeviceDataB02.Address.ProgramPageNameInf(1).Name)
        copied = device.Copy()
        copied.DeviceData.DeviceAdminSetting.PermanentSetting.Fax.SenderInfoApportion = Nothing
        Assert.False(copied.Equals(device))
        ' With SenderInfoApportion Nothing on one side, Equals returns False in both directions
        ' instead of throwing.
        Assert.False(device.Equals(copied))
        copied = device.Copy()
        copied.DeviceData.DeviceAdminSetting.PermanentSetting.Security.SslCertificate = "Off"
        Assert.False(copied.Equals(device))
        ' The copy holds its own DeleteBoxDocument object.
        Assert.NotSame(device.DeviceData.DeviceAdminSetting.PermanentSetting.Security.DeleteBoxDocument, copied.DeviceData.DeviceAdminSetting.PermanentSetting.Security.DeleteBoxDocument)
        device.DeviceData.DeviceAdminSetting.PermanentSetting.OperationLevel.AddressLock = AdminSetting.Permanent.COperationLevel.AddressLock_Allow
        device.DeviceData.DeviceAdminSetting.NetworkSetting.WindowsNetwork.IsEnable = True
        copied = device.Copy()
        Assert.True(copied.DeviceData.DeviceAdminSetting.NetworkSetting.WindowsNetwork.IsEnable)
        ' AddressLock and the Windows network flag are set before copying, so the copy carries
        ' them and still equals the source.
        Assert.True(copied.Equals(device))
        copied.DeviceData.DeviceAdminSetting.NetworkSetting.WindowsNetwork.IsEnable = False
        Assert.False(copied.Equals(device))

        Dim cloned As Object = device.Clone()
        Assert.IsType(Of CDevice)(cloned)
        ' Clone returns an Object that is a CDevice equal to the source.
        Assert.True(CType(cloned, CDevice).Equals(device))

        Dim list As New CDeviceList
        list.Add(device)
        list.Add(New CDevice)
        Dim listCopy As CDeviceList = list.Copy()
        Assert.True(listCopy.Equals(list))
        listCopy(1).SysName = "changed"
        Assert.False(listCopy.Equals(list))
        ' A list equals another only with the same items: changing one device breaks equality, and
        ' an empty list differs from a filled one.
        Assert.False(list.Equals(New CDeviceList))
    End Sub

    <Fact>
    Public Sub XmlRoundTripGivesAnEqualDevice()
        Dim device As CDevice = FilledDevice()
        Dim xml As String = ToXml(device)
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(CDevice))
        Dim back As CDevice = CType(serializer.Deserialize(New System.IO.StringReader(xml)), CDevice)
        ' Serializing the deserialized device gives the same XML text, and the result equals the
        ' source with page order kept.
        Assert.Equal(xml, ToXml(back))
        Assert.True(back.Equals(device))
        Assert.Equal(2, back.DeviceDataB02.Address.ProgramPageNameInf.Count)
        Assert.Equal("Scan", back.DeviceDataB02.Address.ProgramPageNameInf(0).Name)
    End Sub

    <Fact>
    Public Sub MarketLookupsFallBack()
        Dim device As New CDevice
        Dim general As AdminSetting.DetailInfo.CDeviceGeneralInfo = device.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
        general.MarketArea = "Europe"
        Assert.Equal(Common.CEnumDefine.MarketAreaType.Europe, device.WhatIsMyMarketArea())
        general.MarketArea = "Mars"
        ' Unknown market text falls back to NorthAmerica.
        Assert.Equal(Common.CEnumDefine.MarketAreaType.NorthAmerica, device.WhatIsMyMarketArea())
        general.Fls = "Fls4"
        Assert.Equal(Common.CEnumDefine.FoolsCapType.Fls4, device.WhatIsMyFoolsCap())
        general.Fls = ""
        ' An empty Fls falls back to Fls1.
        Assert.Equal(Common.CEnumDefine.FoolsCapType.Fls1, device.WhatIsMyFoolsCap())

        ' JP has the enum value 18 and ZA has 32; an unknown code falls back to JP.
        general.FaxMarketArea = "JP"
        Assert.Equal(18, CInt(device.WhatIsMyFaxMarketArea()))
        general.FaxMarketArea = "ZA"
        Assert.Equal(Common.CEnumDefine.FaxMarketAreaType.ZA, device.WhatIsMyFaxMarketArea())
        Assert.Equal(32, CInt(device.WhatIsMyFaxMarketArea()))
        general.FaxMarketArea = "AR"
        Assert.Equal(Common.CEnumDefine.FaxMarketAreaType.AR, device.WhatIsMyFaxMarketArea())
        general.FaxMarketArea = "XX"
        Assert.Equal(Common.CEnumDefine.FaxMarketAreaType.JP, device.WhatIsMyFaxMarketArea())
    End Sub

    <Fact>
    Public Sub AddressCountsTakeRegisteredEntriesOfB02()
        Dim device As New CDevice
        Dim book As CAddress = device.DeviceDataB02.Address
        book.AbbrCollection.Add(NewAbbr("1", Common.CEnumDefine.EEditFlag.Registered))
        book.AbbrCollection.Add(NewAbbr("2", Common.CEnumDefine.EEditFlag.Modified))
        device.DeviceData.Address.AbbrCollection.Add(NewAbbr("3", Common.CEnumDefine.EEditFlag.Registered))
        Dim group As New Address.CGroupAbbr
        group.EditFlag = Common.CEnumDefine.EEditFlag.Registered
        book.GroupAbbrCollection.Add(group)
        Dim key As New Address.CProgramKey
        key.EditFlag = Common.CEnumDefine.EEditFlag.Deleted
        book.ProgramKeyCollection.Add(key)

        ' Only Registered entries of DeviceDataB02 count, so the Modified abbreviation, the one in
        ' DeviceData and the Deleted program key do not.
        Assert.Equal(1, device.GetAbbrCount())
        Assert.Equal(1, device.GetGroupAbbrCount())
        Assert.Equal(0, device.GetProgramKeyCount())
        book.AbbrCollection = Nothing
        ' A Nothing collection, or a Nothing DeviceDataB02, counts as 0 instead of throwing.
        Assert.Equal(0, device.GetAbbrCount())
        device.DeviceDataB02 = Nothing
        Assert.Equal(0, device.GetAbbrCount())
        Assert.Equal(0, device.GetGroupAbbrCount())
        Assert.Equal(0, device.GetProgramKeyCount())
    End Sub

    <Fact>
    Public Sub UnitTypeFollowsThePanelUnit()
        Dim data As New CDeviceData
        ' A new device reads as Metric until the panel unit says Inch or InchFraction.
        Assert.Equal(Common.CEnumDefine.UnitType.Metric, data.WhatIsMyUnitType())
        data.DeviceAdminSetting.PermanentSetting.Panel.Unit = "Inch"
        Assert.Equal(Common.CEnumDefine.UnitType.Inch, data.WhatIsMyUnitType())
        data.DeviceAdminSetting.PermanentSetting.Panel.Unit = "InchFraction"
        Assert.Equal(Common.CEnumDefine.UnitType.InchFraction, data.WhatIsMyUnitType())
    End Sub

    <Fact>
    Public Sub IdentityThroughTheDeviceInterface()
        Dim device As DRADEVIO.bt.psa.v2.DataObject.IDevice = New CDevice
        device.ModelName = "Model 1"
        device.HostAddress = "localhost"
        Assert.Equal("Model 1", CType(device.Clone(), CDevice).ModelName)
        Assert.Equal("localhost", CType(device, CDevice).HostAddress)
        ' Values set through IDevice are the ones CDevice exposes, and Clone keeps them; Key
        ' returns the same text as the address collection's VersionKey.
        Assert.Equal("DataObjectV511s", CType(device, CDevice).Key())
    End Sub

End Class
