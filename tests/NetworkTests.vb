''' <summary>
''' Checks SNMP user lookups by access type, the password flags that IsSetPassword reads, and
''' address ranges found by their Index text.
''' </summary>
Public Class NetworkTests

    <Fact>
    Public Sub SnmpUsersAndFilteringRangesAreFoundByTheirKeys()
        Assert.False(New AdminSetting.Network.CMailReceiveSmtp().IsEnable)
        Dim users As AdminSetting.Network.CUserList = New AdminSetting.CDeviceNetworkSetting().Snmp.UserList
        ' An empty user list makes IsSetPassword throw NullReferenceException rather than return
        ' False.
        Assert.Throws(Of NullReferenceException)(Function() users.IsSetPassword())

        Dim writer As New AdminSetting.Network.Parameter.CSnmpUser
        writer.AccessType = "ReadWrite"
        writer.EnableAuthPassword = "True"
        users.Add(writer)
        ' A ReadWrite user with a password answers alone; no ReadOnly user is needed.
        Assert.True(users.IsSetPassword())

        Dim reader As New AdminSetting.Network.Parameter.CSnmpUser
        reader.AccessType = "ReadOnly"
        users.Insert(0, reader)
        Assert.Same(writer, users.GetItemByAccessType("ReadWrite"))
        Assert.Null(users.GetItemByAccessType("Admin"))
        ' Inserting at 0 moves the writer to position 1, and an unknown access type also yields 0.
        Assert.Equal(1, users.GetIndexByAccessTypeIndex("ReadWrite"))
        Assert.Equal(0, users.GetIndexByAccessTypeIndex("Admin"))

        ' Once the writer's auth flag is off, a ReadOnly user's privacy flag alone makes
        ' IsSetPassword True again.
        writer.EnableAuthPassword = "False"
        Assert.False(users.IsSetPassword())
        reader.EnablePrivacyPassword = "True"
        Assert.True(users.IsSetPassword())

        Dim admission As New AdminSetting.Network.Parameter.CAdmission
        For Each index As String In {"1", "2"}
            Dim range As New AdminSetting.Network.Parameter.CFilteringAddressRange
            range.Index = index
            admission.AddressRangeList.Add(range)
        Next
        ' Index "2" matches the entry at list position 1, and an absent index gives Nothing.
        Assert.Same(admission.AddressRangeList(1), admission.GetItemByIndex("2"))
        Assert.Null(admission.GetItemByIndex("3"))
    End Sub

End Class
