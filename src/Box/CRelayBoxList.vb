'system namespace
Imports System.Collections

Namespace Box
''' <summary>
''' Typed wrapper over CollectionBase that stores CBoxInfo entries; each member below casts to or
''' passes through to the untyped inner List.
''' </summary>
<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> Public Class CRelayBoxList
    Inherits CollectionBase

    Default Public Property Item(ByVal index As Integer) As CBoxInfo
        Get
            ' CType throws if the slot holds something other than a CBoxInfo, and an out-of-range
            ' index throws from the inner list.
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

    ''' <summary>
    ''' Builds a new list and adds each element's own Copy in the same order, so the result does not
    ''' share CBoxInfo instances with this list.
    ''' </summary>
    Public Function Copy() As CRelayBoxList
        Dim outInfo As New CRelayBoxList()
        For i As Integer = 0 To Me.Count - 1
            outInfo.Add(Me.Item(i).Copy())
        Next
        Return outInfo
    End Function

    ''' <summary>
    ''' Order matters: two lists holding the same boxes in different positions compare unequal,
    ''' because elements are matched index by index through CBoxInfo.Equals.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CRelayBoxList) As Boolean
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
End Namespace
