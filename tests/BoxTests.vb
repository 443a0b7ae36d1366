''' <summary>
''' Checks CUserBoxList: finding free box numbers around used and bulletin-board ids, and lookups by
''' id, owner and track that hand back copies.
''' </summary>
Public Class BoxTests

    Private Shared Function NewBox(ByVal boxID As String, ByVal owner As String, ByVal trackID As String) As Box.CBoxInfo
        Dim info As New Box.CBoxInfo
        info.BoxID = boxID
        info.TrackID = trackID
        info.CreateInf.UserName = owner
        Return info
    End Function

    <Fact>
    Public Sub EmptyBoxIdsSkipUserAndBulletinBoxes()
        Dim boxes As New Box.CUserBoxList
        boxes.Add(NewBox("1", "ann", "10"))
        boxes.Add(NewBox("2", "bob", "20"))
        Dim bulletin As New ArrayList
        bulletin.Add(4L)
        ' Boxes 1 and 2 are used and 4 is a bulletin id, so the first three free ids are 3, 5 and
        ' 6, as Long.
        Assert.Equal(New Object() {3L, 5L, 6L}, boxes.GetEmptyBoxId(3, bulletin).ToArray())

        Dim intBulletin As New ArrayList
        intBulletin.Add(4)
        ' An Integer 4 is not taken as the Long 4, so 4 is offered; a count of 0 still yields one
        ' id.
        Assert.Equal(New Object() {3L, 4L}, boxes.GetEmptyBoxId(2, intBulletin).ToArray())
        Assert.Equal(New Object() {3L}, boxes.GetEmptyBoxId(0, bulletin).ToArray())
    End Sub

    <Fact>
    Public Sub BoxLookupsReturnCopies()
        Dim boxes As New Box.CUserBoxList
        boxes.Add(NewBox("1", "ann", "10"))
        boxes.Add(NewBox("2", "bob", "20"))
        boxes.Add(NewBox("3", "ann", "20"))

        Dim hit As Box.CBoxInfo = boxes.ItemByBoxId("2")
        Assert.True(hit.Equals(boxes(1)))
        ' ItemByBoxId returns an equal copy, so editing it leaves the list unchanged.
        Assert.NotSame(boxes(1), hit)
        hit.CreateInf.UserName = "eve"
        Assert.Equal("bob", boxes(1).CreateInf.UserName)
        Assert.Null(boxes.ItemByBoxId(""))
        Assert.Null(boxes.ItemByBoxId("9"))

        Dim owned As Box.CUserBoxList = boxes.ItemByOwner("ann")
        Assert.Equal(2, owned.Count)
        Assert.Equal("3", owned(1).BoxID)
        Assert.Equal(0, boxes.ItemByOwner("Ann").Count)
        ' An owner differing only in case gives an empty list, while an empty owner gives Nothing.
        Assert.Null(boxes.ItemByOwner(""))

        Assert.Equal(2, boxes.ItemByTrackID("20").Count)
        ' An unmatched track id gives Nothing, not an empty list.
        Assert.Null(boxes.ItemByTrackID("0"))
    End Sub

End Class
