''' <summary>
''' Checks two helpers: reading a property chain named by a dotted path, and turning hex text into
''' Base64.
''' </summary>
Public Class UtilityTests

    <Fact>
    Public Sub GetValueByPathWalksToTheFirstString()
        Dim info As New Box.CCreateInf
        info.UserName = "Bob"
        info.Time.Year = "2024"
        Assert.Equal("Bob", CDataUtility.GetValueByPath(info, "UserName"))
        Assert.Equal("2024", CDataUtility.GetValueByPath(info, "Time.Year"))
        ' A misspelled name at either level, or a Nothing object partway along the path, yields an
        ' empty string rather than an error, and an enum value comes back as its name.
        Assert.Equal("", CDataUtility.GetValueByPath(info, "UsreName"))
        Assert.Equal("", CDataUtility.GetValueByPath(info, "Time.Yaer"))
        Assert.Equal("NotRegistered", CDataUtility.GetValueByPath(New Address.CAbbr, "EditFlag"))
        info.Time = Nothing
        Assert.Equal("", CDataUtility.GetValueByPath(info, "Time.Year"))
    End Sub

    <Fact>
    Public Sub ConvertHexDataToMimeDataGivesBase64OrEmpty()
        Assert.Equal("Cv8=", CDataUtility.ConvertHexDataToMimeData("0AFF"))
        ' Odd-length or non-hex input gives an empty string instead of throwing.
        Assert.Equal("", CDataUtility.ConvertHexDataToMimeData("ABC"))
        Assert.Equal("", CDataUtility.ConvertHexDataToMimeData("zz"))
    End Sub

End Class
