Namespace Address
''' <summary>
''' ProgramKeyコレクション
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address")> Public Class CProgramKeyCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Casts the stored object back to CProgramKey; an index outside 0 to Count - 1 raises
    ''' ArgumentOutOfRangeException from the underlying list.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CProgramKey
        Get
            Return CType(Me.List.Item(index), CProgramKey)
        End Get
        Set(ByVal Value As CProgramKey)
            Me.List.Item(index) = Value
        End Set
    End Property
    Public Function Add(ByVal value As CProgramKey) As Integer
        Return Me.List.Add(value)
    End Function
    Public Function IndexOf(ByVal value As CProgramKey) As Integer
        Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As CProgramKey)
        Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As CProgramKey)
        Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As CProgramKey) As Boolean
        Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Deep copy: each element is replaced by its own Copy, so the new collection shares no
    ''' CProgramKey instance with this one. Every element must be non-Nothing, or the Copy call
    ''' throws NullReferenceException.
    ''' </summary>
    Public Function Copy() As CProgramKeyCollection
        Dim outInfo As New CProgramKeyCollection()
        For i As Integer = 0 To Me.Count - 1
            outInfo.Add(Me.Item(i).Copy())
        Next
        Return outInfo
    End Function

    ''' <summary>
    ''' Compares elements at the same position, so two collections holding equal keys in a different
    ''' order are not equal. A Nothing argument or a Count mismatch returns False before any element
    ''' is touched.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CProgramKeyCollection) As Boolean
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
    ''' エントリーされている件数 (CAbbrCollection.GetEntryCount と同じく Registered のみ)
    ''' </summary>
    Public Function GetEntryCount() As Integer
        ' For three keys flagged Registered, Registered and any other value, the result is 2; an
        ' empty collection gives 0.
        Dim intCnt As Integer = 0
        For i As Integer = 0 To Me.Count - 1
            If Me.Item(i).EditFlag = Common.CEnumDefine.EEditFlag.Registered Then
                intCnt += 1
            End If
        Next
        Return intCnt
    End Function
End Class
End Namespace
