' Keeps CPrintCounterInfo entries in order on CollectionBase and adds a lookup by a fixed set of
' total types. GetByType converts an ETotalPrintCounterType member to its name. It returns the
' count of the first entry whose Type has exactly that name, or -1 if there is none. Copy produces
' a new list of each entry's Copy. Equals requires the same length and equal entries at every
' index.
Namespace AdminInfo.Counter
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Counter")> _
    Public Class CPrintCounterInfoList
        Inherits CollectionBase

#Region " ENUM "
        ''' <summary>
        ''' This enum has no MonoColor members, so GetByType can look up only these six names.
        ''' </summary>
        Public Enum ETotalPrintCounterType As Integer
            BwTotal
            FullColorTotal
            BiColorTotal
            BwLarge
            FullColorLarge
            BiColorLarge
        End Enum
#End Region

#Region " FUNCTION "

#Region " Methods "
        Default Public Property Item(ByVal index As Integer) As Parameter.CPrintCounterInfo
            Get
                Return CType(MyBase.List.Item(index), Parameter.CPrintCounterInfo)
            End Get
            Set(ByVal Value As Parameter.CPrintCounterInfo)
                MyBase.List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As Parameter.CPrintCounterInfo) As Integer
            Return MyBase.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As Parameter.CPrintCounterInfo) As Integer
            Return MyBase.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As Parameter.CPrintCounterInfo)
            MyBase.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Parameter.CPrintCounterInfo)
            MyBase.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Parameter.CPrintCounterInfo) As Boolean
            Return MyBase.List.Contains(value)
        End Function

        Public Function Copy() As CPrintCounterInfoList
            Dim retObjInfo As New CPrintCounterInfoList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Each entry goes in through its own Copy, so the new list holds what Copy returns
                ' rather than the original entries.
                retObjInfo.Add(Me.Item(i).Copy)
            Next i
            Return retObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CPrintCounterInfoList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            ' A different count returns False before any entry is compared; two empty lists are
            ' equal.
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            Dim i As Integer
            For i = 0 To Me.Count - 1
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next i
            Return True
        End Function

        ''' <summary>
        ''' GetByType()
        ''' </summary>
        ''' <param name="_Type">
        ''' </param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetByType(ByVal _Type As ETotalPrintCounterType) As Long
            ' ETotalPrintCounterType.BiColorLarge becomes "BiColorLarge", and that string is
            ' compared against each entry's Type.
            Dim keyType As String = _Type.ToString
            Dim i As Integer
            For i = 0 To Me.Count - 1
                If Me.Item(i).Type.Equals(keyType) = True Then
                    ' Convert.ToInt64 turns the entry's Count into the Long result. For example,
                    ' an entry with Type "BwTotal" and Count 300 makes GetByType(BwTotal) return
                    ' 300.
                    Return Convert.ToInt64(Me.Item(i).Count)
                End If
            Next i
            ' Reached when the list is empty or no Type matches exactly.
            Return -1
        End Function

#End Region

#End Region

    End Class
End Namespace
