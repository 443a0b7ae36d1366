' Keeps CConstraintsDataInf entries in a typed list over CollectionBase, casting on the way out of
' the untyped inner List. Copy rebuilds the list from element copies, and Equals compares two
' lists position by position.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Constraints

<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device")> Public Class CConstraintsDataList
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As CConstraintsDataInf
        Get
            ' CType throws InvalidCastException if an entry of another type is in the list.
            Return CType(Me.List.Item(index), CConstraintsDataInf)
        End Get
        Set(ByVal Value As CConstraintsDataInf)
            Me.List.Item(index) = Value
        End Set
    End Property
    Public Function Add(ByVal value As CConstraintsDataInf) As Integer
        Return Me.List.Add(value)
    End Function
    Public Function IndexOf(ByVal value As CConstraintsDataInf) As Integer
        Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As CConstraintsDataInf)
        Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As CConstraintsDataInf)
        Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As CConstraintsDataInf) As Boolean
        Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Each element's Copy is added in order, so the new list holds distinct element objects in the
    ''' same sequence.
    ''' </summary>
    Public Function Copy() As CConstraintsDataList
        Dim outInfo As New CConstraintsDataList()
        For i As Integer = 0 To Me.Count - 1
            outInfo.Add(Me.Item(i).Copy())
        Next
        Return outInfo
    End Function

    ''' <summary>
    ''' Nothing or a different Count returns False before any element is compared; otherwise the
    ''' first position whose elements differ ends the loop. The same entries in a different order
    ''' compare unequal.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CConstraintsDataList) As Boolean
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

End Class
