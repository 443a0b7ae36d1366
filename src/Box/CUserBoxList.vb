' Typed list of user boxes (CBoxInfo entries) on CollectionBase, with the same add, copy and
' position-by-position equality as the other box lists, plus lookups. GetEmptyBoxId scans IDs 1 to
' 10000 for ones used neither here nor in a caller-supplied list. ItemByBoxId, ItemByOwner and
' ItemByTrackID return copies of matching entries, so callers can change the results without
' touching this list. Each lookup returns Nothing for a Nothing, "" or "0" argument.
Imports System.Collections

Namespace Box
<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> Public Class CUserBoxList
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As CBoxInfo
        Get
            Return CType(Me.List.Item(index), CBoxInfo)
        End Get
        Set(ByVal Value As CBoxInfo)
            Me.List.Item(index) = Value
        End Set
    End Property
    Public Function Add(ByVal value As CBoxInfo) As Integer
        Return Me.List.Add(value)
    End Function
    Public Function IndexOf(ByVal value As CBoxInfo) As Integer
        Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As CBoxInfo)
        Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As CBoxInfo)
        Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As CBoxInfo) As Boolean
        Return Me.List.Contains(value)
    End Function

    Public Function Copy() As CUserBoxList
        Dim outInfo As New CUserBoxList()
        For i As Integer = 0 To Me.Count - 1
            outInfo.Add(Me.Item(i).Copy())
        Next
        Return outInfo
    End Function

    Public Overloads Function Equals(ByVal objInfo As CUserBoxList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If
        If objInfo.Count <> Me.Count Then
            Return False
        End If
        For i As Integer = 0 To Me.Count - 1
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    '''　現在存在するユーザーボックスでなく、かつ掲示板ボックスでもないボックスを返します。
    ''' </summary>
    ''' <param name="MaxCount">返す件数</param>
    ''' <param name="BulletinBoardBoxIDList">掲示板ボックスのリスト</param>
    ''' <returns>ボックスID件数</returns>
    Public Function GetEmptyBoxId(ByVal MaxCount As Int32, ByVal BulletinBoardBoxIDList As ArrayList) As ArrayList
        Dim bufList As New ArrayList()
        'まずはユーザーボックス一覧を作成する
        For idx As Integer = 0 To MyBase.Count - 1
            ' IDs are stored as Int64 so the Contains checks below, which pass a boxed Long, match
            ' by value. A BoxID that is not numeric makes Convert.ToInt64 throw.
            bufList.Add(Convert.ToInt64(Me.Item(idx).BoxID))
        Next
        'ユーザーボックスは（数が少ないと仮定して）Contains使う。
        '一応最大数は1万。
        Dim retAry As New ArrayList
        ' Example: existing IDs "1" and "3", bulletin list {2L} and MaxCount 2. IDs 1, 2 and 3 are
        ' skipped, so the result is {4, 5}. If fewer free IDs exist up to 10000, fewer are
        ' returned.
        For iCounter As Long = 1 To 10000
            ' ArrayList.Contains uses Object.Equals, so BulletinBoardBoxIDList entries match only
            ' if they are Long values; a boxed Integer 2 does not equal Long 2.
            If bufList.Contains(iCounter) = False AndAlso BulletinBoardBoxIDList.Contains(iCounter) = False Then
                'ユーザーボックス、掲示板ボックスにはない
                retAry.Add(iCounter)
                ' The count check comes after Add, so a MaxCount of 0 or below still returns one
                ' ID.
                If retAry.Count >= MaxCount Then
                    Exit For
                End If
            End If
        Next
        Return retAry
    End Function

    ''' <summary>
    ''' BoxIDで指定されたボックスを取得する
    ''' </summary>
    ''' <param name="boxID">取得するボックスのBoxID</param>
    ''' <returns>取得されたボックス</returns>
    Public Overloads Function ItemByBoxId(ByVal boxID As String) As CBoxInfo
        ' These arguments return Nothing without searching, so an entry whose BoxID is "0" is
        ' never found.
        If (boxID Is Nothing) OrElse ("".Equals(boxID)) OrElse ("0".Equals(boxID)) Then
            Return Nothing
        End If

        For Each objInfo As CBoxInfo In MyBase.List
            If boxID.Equals(objInfo.BoxID) Then
                ' Only the first match is returned, and it is returned as a copy.
                Return objInfo.Copy
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' BoxOwerで指定されたボックスを取得する
    ''' </summary>
    ''' <param name="ownerUserName">取得するボックスのBoxOwer</param>
    ''' <returns>取得されたボックスのCollection</returns>
    Public Overloads Function ItemByOwner(ByVal ownerUserName As String) As CUserBoxList
        Dim ret As CUserBoxList
        Dim objInfo As CBoxInfo
        ' An invalid name gives Nothing, while a valid name with no match gives an empty list, so
        ' callers must handle both.
        If (ownerUserName Is Nothing) OrElse ("".Equals(ownerUserName)) OrElse ("0".Equals(ownerUserName)) Then
            Return Nothing
        Else
            ret = New CUserBoxList()
        End If

        For Each objInfo In MyBase.List
            If ownerUserName.Equals(objInfo.CreateInf.UserName) Then
                ret.Add(objInfo.Copy)
            End If
        Next
        Return ret
    End Function

    Public Overloads Function ItemByTrackID(ByVal trackID As String) As CUserBoxList
        Dim ret As CUserBoxList
        Dim objInfo As CBoxInfo
        If (trackID Is Nothing) OrElse ("".Equals(trackID)) OrElse ("0".Equals(trackID)) Then
            Return Nothing
        Else
            ret = New CUserBoxList()
        End If

        For Each objInfo In MyBase.List
            If trackID.Equals(objInfo.TrackID) Then
                ret.Add(objInfo.Copy)
            End If
        Next
        Return ret
    End Function
End Class
End Namespace
