''' <summary>
''' Checks how device detail flags read and write their text, each class with its own True/False or
''' On/Off convention and case handling.
''' </summary>
Public Class DetailInfoTests

    <Fact>
    Public Sub CapabilityFlagsReadTheirOwnTextConventions()
        Dim sensor As New AdminSetting.DetailInfo.CSensor
        Assert.True(sensor.IsColor)
        sensor.ColorSpace = "fullcolor"
        ' A new sensor reads as color; lower-case fullcolor does not.
        Assert.False(sensor.IsColor)

        Dim support As New AdminSetting.DetailInfo.CSupportFunction
        support.CopyInfo = "True"
        Assert.True(support.IsSupportCopy)
        Assert.False(support.IsSupportIfax)
        Assert.False(support.IsSupportIpAddressFax)
        support.IpAddressFax = "On"
        Assert.True(support.IsSupportIpAddressFax)
        Assert.False(support.IsSupportBluetooth)
        support.IsSupportBluetooth = True
        Assert.Equal("On", support.Bluetooth)
        support.Scan = ""
        ' An empty Scan value cannot be converted to Boolean and throws InvalidCastException.
        Assert.Throws(Of InvalidCastException)(Function() support.IsSupportScan)

        Dim hdd As New AdminSetting.DetailInfo.Parameter.CHdd
        hdd.Installed = "True"
        Assert.True(hdd.IsInstalled)
        hdd.IsInstalled = False
        Assert.Equal("False", hdd.Installed)

        Dim cards As New AdminSetting.DetailInfo.Parameter.CEnableCardType
        Assert.False(cards.EnableFelica)
        cards.EnableFelica = True
        cards.EnableMifare = False
        Assert.Equal("On", cards.Felica)
        Assert.Equal("Off", cards.Mifare)
        cards.Hid = "on"
        ' Lower-case on does not enable a card type.
        Assert.False(cards.EnableHid)
    End Sub

End Class
