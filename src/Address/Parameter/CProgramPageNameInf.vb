Namespace Address.Parameter
    ''' <summary>
    ''' プログラムページ名称情報（CProgramPageNameのコレクション）
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CProgramPageNameInf
        Inherits CollectionBase

#Region "プロパティ"

        ''' <summary>
        ''' Casts the stored object back to CProgramPageName; an index outside 0 to Count - 1 makes
        ''' CollectionBase throw ArgumentOutOfRangeException.
        ''' </summary>
        Public Default Property Item(ByVal index As Integer) As CProgramPageName
            Get
                Return (CType(List(index), CProgramPageName))
            End Get
            Set(ByVal Value As CProgramPageName)
                List(index) = Value
            End Set
        End Property

#End Region

#Region "コレクション操作"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns the index where the item was placed, which is the previous Count; for a list
        ''' that held two items, Add returns 2.
        ''' </summary>
        Public Function Add(ByVal value As CProgramPageName) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' IndexOf, Remove and Contains match through Object.Equals(Object), so a typed Equals
        ''' overload on the element has no effect on which item they find.
        ''' </summary>
        Public Function IndexOf(ByVal value As CProgramPageName) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CProgramPageName)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CProgramPageName)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CProgramPageName) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Builds a new collection from element-wise copies taken in index order, so the clone
        ''' holds no item shared with this one.
        ''' </summary>
        Public Function Copy() As CProgramPageNameInf
            Dim obj As New CProgramPageNameInf
            For intCnt As Integer = 0 To Count - 1
                obj.Add(Me(intCnt).Copy)
            Next
            Return (obj)
        End Function

        ''' <summary>
        ''' Returns False for Nothing or for a different Count before the loop, so the loop compares
        ''' only lists of equal length, position by position; the same pages in a different order
        ''' compare unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CProgramPageNameInf) As Boolean
            If objInfo Is Nothing Then
                Return False
            ElseIf objInfo.Count <> Count Then
                Return False
            End If

            For intCnt As Integer = 0 To Count - 1
                If Not (objInfo.Item(intCnt).Equals(Me.Item(intCnt))) Then Return (False)
            Next
            Return (True)
        End Function

#End Region

    End Class
End Namespace
