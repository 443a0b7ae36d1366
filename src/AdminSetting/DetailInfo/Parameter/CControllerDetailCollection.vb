Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' A collection controller detail
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter")> _
Public Class CControllerDetailCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' While collection is faced, specifies an index and gets / sets a value.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public Property Item(ByVal index As Integer) As CControllerInfo
        Get
            ' The slot is returned as stored. Nothing comes back as Nothing.
            Return CType(List.Item(index), CControllerInfo)
        End Get
        Set(ByVal Value As CControllerInfo)
            List.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' It adds to collection.
    ''' </summary>
    ''' <param name="Value">Added value</param>
    ''' <returns>Result</returns>
    ''' <remarks></remarks>
    Public Function Add(ByVal Value As CControllerInfo) As Integer
        Return (List.Add(Value))
    End Function

    ''' <summary>
    ''' It searches it in collection.
    ''' </summary>
    ''' <param name="Value">The searched value</param>
    ''' <returns>Obtained index</returns>
    ''' <remarks></remarks>
    Public Function IndexOf(ByVal Value As CControllerInfo) As Integer
        ' List.IndexOf, Contains and Remove use Object.Equals, which CControllerInfo overloads but
        ' does not override. They find only the same instance, not a copy with equal Type, Name
        ' and Version.
        Return (List.IndexOf(Value))
    End Function

    ''' <summary>
    ''' It inserts in collection.
    ''' </summary>
    ''' <param name="index">Index of insertion</param>
    ''' <param name="Value">The inserted value</param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal index As Integer, ByVal Value As CControllerInfo)
        List.Insert(index, Value)
    End Sub

    ''' <summary>
    ''' It deletes it from a collection.
    ''' </summary>
    ''' <param name="Value">The deleted value</param>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal Value As CControllerInfo)
        List.Remove(Value)
    End Sub

    ''' <summary>
    ''' Conform whether the value is in a collection.
    ''' </summary>
    ''' <param name="Value">The value searched</param>
    ''' <returns>Result (True/False)</returns>
    ''' <remarks></remarks>
    Public Function Contains(ByVal Value As CControllerInfo) As Boolean
        Return (List.Contains(Value))
    End Function

    ''' <summary>
    ''' Copies a collection.
    ''' </summary>
    ''' <returns>New collection,containing copied values</returns>
    ''' <remarks></remarks>
    Public Function Copy() As CControllerDetailCollection
        'create new object
        Dim objNew As New CControllerDetailCollection()

        'Copies all elements
        For index As Integer = 0 To Me.Count - 1
            ' Each element is duplicated through CControllerInfo.Copy, so no element instance is
            ' shared with the source. A Nothing element would throw here. An empty collection
            ' gives an empty copy.
            objNew.Add(Me(index).Copy)
        Next

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Number of elements
    ''' -Values of all elements
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CControllerDetailCollection) As Boolean
        'A null reference is specified in a comparison destination object
        If objInfo Is Nothing Then
            Return False
        End If

        'Conforms Count
        If Not Me.Count = objInfo.Count Then
            Return False
        End If

        'Conforms if an equivalent value is had all elements
        For index As Integer = 0 To Me.Count - 1
            ' Elements are compared at the same position, so the same controllers listed in
            ' another order count as unequal. The call resolves to the CControllerInfo overload,
            ' and the element from objInfo must not be Nothing.
            If Not objInfo(index).Equals(Me(index)) Then
                Return False
            End If
        Next

        Return True
    End Function

End Class
End Namespace
