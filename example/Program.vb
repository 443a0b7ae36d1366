''' <summary>
''' Builds a device, fills a few address-book entries and prints what the library computes.
''' </summary>
Module Program

    ''' <summary>
    ''' Runs a single pass: it configures the device, registers two entries, then prints the market
    ''' area, the entry count, the package header, one record per entry, a copy comparison and the
    ''' length of the XML text.
    ''' </summary>
    Sub Main()
        Dim device As New CDevice
        ' The market area is written before WhatIsMyMarketArea is called below, so the printed
        ' value is derived from "Europe".
        device.DeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.MarketArea = "Europe"

        ' Entries are added through the collection reached from the device's property chain, so
        ' GetAbbrCount and the loop below see them.
        Dim abbrs As Address.CAbbrCollection = device.DeviceDataB02.Address.AbbrCollection
        abbrs.Add(NewAbbr("1", "Sales", "Email", "sales@example.com"))
        abbrs.Add(NewAbbr("2", "Office fax", "Fax", "0123456789"))

        Console.WriteLine("Market area: " & device.WhatIsMyMarketArea().ToString())
        Console.WriteLine("Abbr count: " & device.GetAbbrCount())
        Console.WriteLine(Address.CAbbr.GetPackageHeader())
        ' After the header, this prints one record per entry in insertion order; with the two
        ' entries added above, it runs for i = 0 and 1.
        For i As Integer = 0 To abbrs.Count - 1
            Console.WriteLine(abbrs(i).GetPackageDataRecord())
        Next
        ' Compares a fresh Copy against the original through the device's own Equals.
        Console.WriteLine("Copy equals source: " & device.Copy().Equals(device))

        Dim xml As New System.IO.StringWriter
        ' XmlSerializer takes the root type up front and walks the whole object tree; only the
        ' length of the resulting text is printed.
        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(CDevice))
        serializer.Serialize(xml, device)
        Console.WriteLine("XML length: " & xml.ToString().Length)
    End Sub

    ''' <summary>
    ''' SetDefault(True) runs before the fields below are assigned. Only a sendMode of exactly
    ''' "Email" routes the destination to EmailMode.ToInfo; any other value, such as "Fax", puts it
    ''' in FaxMode.PhoneNumber.
    ''' </summary>
    Private Function NewAbbr(ByVal no As String, ByVal name As String, ByVal sendMode As String, ByVal destination As String) As Address.CAbbr
        Dim abbr As New Address.CAbbr
        abbr.SetDefault(True)
        abbr.AbbrNo = no
        abbr.Name = name
        abbr.EditFlag = Common.CEnumDefine.EEditFlag.Registered
        abbr.SendConfiguration.AddressInfo.SendMode = sendMode
        If sendMode = "Email" Then
            abbr.SendConfiguration.AddressInfo.EmailMode.ToInfo = destination
        Else
            abbr.SendConfiguration.AddressInfo.FaxMode.PhoneNumber = destination
        End If
        Return abbr
    End Function

End Module
