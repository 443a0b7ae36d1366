Public Class AdminInfoTests

    <Fact>
    Public Sub StatusTextShowsDetailUnlessReady()
        Dim printer As New AdminInfo.Status.CPrinterStatus
        Assert.Equal(AdminInfo.Status.CPrinterStatus.EDevicePrinterStatus.Unknown, printer.StatusByEnum)
        printer.State = "Error1"
        printer.Detail = "Jam"
        Assert.Equal(AdminInfo.Status.CPrinterStatus.EDevicePrinterStatus.Error1, printer.StatusByEnum)
        Assert.Equal("Error1(Jam)", printer.GetStatusDisplayString())
        printer.State = "Ready"
        Assert.Equal("Ready", printer.GetStatusDisplayString())

        Dim scanner As New AdminInfo.Status.CScannerStatus
        scanner.State = "ready"
        scanner.Detail = "Idle"
        Assert.Equal(AdminInfo.Status.CScannerStatus.EDeviceScannerStatus.Unknown, scanner.StatusByEnum)
        Assert.Equal("ready(Idle)", scanner.GetStatusDisplayString())
    End Sub

    <Fact>
    Public Sub CertificateTermJoinsBothBounds()
        Dim validity As New AdminInfo.Certificate.CCertificateInfValidity
        validity.notBefore = "2020/01/01"
        validity.notAfter = "2030/12/31"
        Assert.Equal("2020/01/01 - 2030/12/31", validity.GetTerm())
    End Sub

End Class
