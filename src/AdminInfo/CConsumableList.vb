' Provides a strongly typed collection of consumable items on top of CollectionBase, whose inner
' List stores the elements. The typed members forward directly to that list. Copy clones each
' element through its own Copy, and Equals compares two lists element by element in order.
Namespace AdminInfo
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo")> _
    Public Class CConsumableList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable
            Get
                ' The cast expects a CConsumable at that position. An index outside 0 to Count-1
                ' raises ArgumentOutOfRangeException from the list.
                Return CType(Me.List(index), DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable)
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable)
                Me.List(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable) As Integer
            Return Me.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable) As Integer
            Return Me.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable)
            Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Comsumable.CConsumable) As Boolean
            Return (Me.List.Contains(value))
        End Function

        Public Shadows Function Copy() As CConsumableList
            Dim objInfo As New CConsumableList()
            For i As Integer = 0 To Me.Count - 1
                ' Each element is cloned in order, so the new list keeps the same positions.
                objInfo.Add(Me(i).Copy())
            Next
            Return objInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CConsumableList) As Boolean
            If objInfo Is Nothing Then Return False

            ' Lists of different length are unequal. Otherwise position i is compared with
            ' position i, so the same items in a different order count as different.
            If objInfo.Count <> Me.Count Then Return False
            For i As Integer = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next
            Return True
        End Function
    End Class
End Namespace
