Namespace Address
''' <summary>
''' グループのメンバー短縮番号リスト
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address")> Public Class CAbbrNoList
    Inherits CollectionBase

    ''' <summary>
    ''' Casts the stored object back to String; an index outside 0 to Count - 1 raises the
    ''' underlying list's ArgumentOutOfRangeException.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As String
        Get
            Return CType(Me.List.Item(index), String)
        End Get
        Set(ByVal Value As String)
            Me.List.Item(index) = Value
        End Set
    End Property
    Public Function Add(ByVal value As String) As Integer
        Return Me.List.Add(value)
    End Function
    Public Function IndexOf(ByVal value As String) As Integer
        Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As String)
        Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As String)
        Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As String) As Boolean
        Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Builds a new list holding the same strings in the same order; strings are immutable, so
    ''' changing one list afterwards leaves the other untouched.
    ''' </summary>
    Public Function Copy() As CAbbrNoList
        Dim outInfo As New CAbbrNoList()
        For i As Integer = 0 To Me.Count - 1
            outInfo.Add(Me.Item(i))
        Next
        Return outInfo
    End Function

    ''' <summary>
    ''' Compares element by element, in order and case-sensitively. Nothing or a different Count
    ''' returns False at once, and the static String.Equals treats two Nothing entries as equal. For
    ''' example, {"1","2"} against {"2","1"} returns False at index 0.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAbbrNoList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If
        If objInfo.Count <> Me.Count Then
            Return False
        End If
        For i As Integer = 0 To Me.Count - 1
            If Not String.Equals(objInfo.Item(i), Me.Item(i)) Then
                Return False
            End If
        Next
        Return True
    End Function
End Class
End Namespace
