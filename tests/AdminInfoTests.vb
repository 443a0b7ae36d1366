''' <summary>
''' Checks small reading helpers of the admin information classes: printer and scanner status text,
''' certificate validity term, typed counter lookups and function-kit flags. Each helper turns
''' device text into a value, and the tests pin down how it treats case, missing items and bad
''' numbers.
''' </summary>
Public Class AdminInfoTests

    <Fact>
    Public Sub StatusTextShowsDetailUnlessReady()
        Dim printer As New AdminInfo.Status.CPrinterStatus
        Assert.Equal(AdminInfo.Status.CPrinterStatus.EDevicePrinterStatus.Unknown, printer.StatusByEnum)
        printer.State = "Error1"
        printer.Detail = "Jam"
        Assert.Equal(AdminInfo.Status.CPrinterStatus.EDevicePrinterStatus.Error1, printer.StatusByEnum)
        ' The display is State followed by Detail in parentheses; for Ready only the state is
        ' shown.
        Assert.Equal("Error1(Jam)", printer.GetStatusDisplayString())
        printer.State = "Ready"
        Assert.Equal("Ready", printer.GetStatusDisplayString())

        Dim scanner As New AdminInfo.Status.CScannerStatus
        scanner.State = "ready"
        scanner.Detail = "Idle"
        ' Lower-case ready does not map to the enum, and its display still carries the detail, so
        ' the Ready check is case-sensitive.
        Assert.Equal(AdminInfo.Status.CScannerStatus.EDeviceScannerStatus.Unknown, scanner.StatusByEnum)
        Assert.Equal("ready(Idle)", scanner.GetStatusDisplayString())
    End Sub

    <Fact>
    Public Sub CertificateTermJoinsBothBounds()
        Dim validity As New AdminInfo.Certificate.CCertificateInfValidity
        validity.notBefore = "2020/01/01"
        validity.notAfter = "2030/12/31"
        ' The two bounds are joined with space, hyphen, space.
        Assert.Equal("2020/01/01 - 2030/12/31", validity.GetTerm())
    End Sub

    <Fact>
    Public Sub CountersByTypeGiveCountOrMinusOne()
        Dim total As New AdminInfo.Counter.CTotalCounterInfoList
        total.Add(New AdminInfo.Counter.Parameter.CTotalCounterInfo With {.Type = "Total", .Count = "1234"})
        Assert.Equal(1234L, total.GetByType(AdminInfo.Counter.CTotalCounterInfoList.ETotalCounterType2.Total))
        ' GetByType parses the matching item's Count into a Long and returns -1 when no item has
        ' that type.
        Assert.Equal(-1L, total.GetByType(AdminInfo.Counter.CTotalCounterInfoList.ETotalCounterType2.Paper))

        Dim bySize As New AdminInfo.Counter.Parameter.CBySizeCounterInfoList
        bySize.Add(New AdminInfo.Counter.Parameter.CBySizeCounterInfo With {.SizeCode = "A4", .Count = "7"})
        bySize.Add(New AdminInfo.Counter.Parameter.CBySizeCounterInfo With {.SizeCode = "A4", .Count = "9"})
        ' With two A4 entries, the first one, 7, is returned.
        Assert.Equal(7L, bySize.GetByType(AdminInfo.Counter.Parameter.CBySizeCounterInfoList.EComSizeCode.A4))
        Assert.Equal(-1L, bySize.GetByType(AdminInfo.Counter.Parameter.CBySizeCounterInfoList.EComSizeCode.A3))

        Dim copies As New AdminInfo.Counter.CCopyCounterInfoList
        copies.Add(New AdminInfo.Counter.Parameter.CCopyCounterInfo With {.Type = "BwTotal", .Count = "0"})
        ' A count of 0 stays 0, distinct from the -1 for a missing type.
        Assert.Equal(0L, copies.GetByType(AdminInfo.Counter.CCopyCounterInfoList.ETotalCopyCounterType.BwTotal))
        Assert.Equal(-1L, copies.GetByType(AdminInfo.Counter.CCopyCounterInfoList.ETotalCopyCounterType.BwLarge))

        Dim prints As New AdminInfo.Counter.CPrintCounterInfoList
        prints.Add(New AdminInfo.Counter.Parameter.CPrintCounterInfo With {.Type = "bwtotal", .Count = "5"})
        ' Type matching is case-sensitive: bwtotal does not match BwTotal.
        Assert.Equal(-1L, prints.GetByType(AdminInfo.Counter.CPrintCounterInfoList.ETotalPrintCounterType.BwTotal))

        Dim scanFax As New AdminInfo.Counter.CScanFaxCounterInfoList
        scanFax.Add(New AdminInfo.Counter.Parameter.CScanFaxCounterInfo With {.Type = "FaxSend", .Count = "x"})
        ' A Count that is not a number throws FormatException rather than giving -1.
        Assert.Throws(Of FormatException)(Function() scanFax.GetByType(AdminInfo.Counter.CScanFaxCounterInfoList.ETotalScanFaxCounterType.FaxSend))
    End Sub

    <Fact>
    Public Sub FunctionKitsReadStatusAndCodeBits()
        Dim kit As New AdminInfo.EnableFunctionInfo.CFunctionStatus
        Assert.False(kit.IsEnable)
        kit.Status = AdminInfo.EnableFunctionInfo.CFunctionStatus.Status_WaitReboot
        Assert.False(kit.IsEnable)
        kit.Status = "Enable"
        ' Only the text Enable turns IsEnable on; the default and the wait-reboot status both read
        ' as off.
        Assert.True(kit.IsEnable)

        Dim bits As New AdminInfo.EnableFunctionInfo.CFunctionBitStatus
        Assert.False(bits.IsFEK)
        bits.FunctionCode = "100000100000"
        Assert.True(bits.IsFEK)
        Assert.True(bits.IsSEARCHABLE_PDF)
        bits.FunctionCode = ""
        Assert.True(bits.IsFEK)
        bits.FunctionCode = "100000"
        Assert.True(bits.IsSEARCHABLE_PDF)
        ' A twelve-character code reads as both kits, a six-character one as searchable PDF only,
        ' and an empty code as FEK.
        Assert.False(bits.IsFEK)
    End Sub

End Class
