Namespace AdminSetting.DetailInfo
''' <summary>
''' A collection version class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo")> _
Public Class CVersionCollection
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' While collection is faced, specifies an index and gets / sets a value.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public Property Item(ByVal index As Integer) As CVersion
        Get
            ' The slot is returned as stored. Nothing comes back as Nothing.
            Return CType(List.Item(index), CVersion)
        End Get
        Set(ByVal Value As CVersion)
            List.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' It adds to collection.
    ''' </summary>
    ''' <param name="Value">Added value</param>
    ''' <returns>Result</returns>
    ''' <remarks></remarks>
    Public Function Add(ByVal Value As CVersion) As Integer
        Return (List.Add(Value))
    End Function

    ''' <summary>
    ''' It searches it in collection.
    ''' </summary>
    ''' <param name="Value">The searched value</param>
    ''' <returns>Obtained index</returns>
    ''' <remarks></remarks>
    Public Function IndexOf(ByVal Value As CVersion) As Integer
        ' List.IndexOf, Contains and Remove use Object.Equals, which CVersion overloads but does
        ' not override. They match only the same instance, never a separate copy with equal Name
        ' and Code.
        Return (List.IndexOf(Value))
    End Function

    ''' <summary>
    ''' It inserts in collection.
    ''' </summary>
    ''' <param name="index">Index of insertion</param>
    ''' <param name="Value">The inserted value</param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal index As Integer, ByVal Value As CVersion)
        List.Insert(index, Value)
    End Sub

    ''' <summary>
    ''' It deletes it from a collection.
    ''' </summary>
    ''' <param name="Value">The deleted value</param>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal Value As CVersion)
        List.Remove(Value)
    End Sub

    ''' <summary>
    ''' Conform whether the value is in a collection.
    ''' </summary>
    ''' <param name="Value">The value searched</param>
    ''' <returns>Result (True/False)</returns>
    ''' <remarks></remarks>
    Public Function Contains(ByVal Value As CVersion) As Boolean
        Return (List.Contains(Value))
    End Function

    ''' <summary>
    ''' Copies a collection.
    ''' </summary>
    ''' <returns>New collection,containing copied values</returns>
    ''' <remarks></remarks>
    Public Function Copy() As CVersionCollection
        'create new object
        Dim objNew As New CVersionCollection()

        'Copies all elements
        For index As Integer = 0 To Me.Count - 1
            ' Each element is duplicated through CVersion.Copy, so the new collection shares no
            ' element instances with this one. A Nothing element would throw here. An empty
            ' collection gives an empty copy.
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
    Public Overloads Function Equals(ByVal objInfo As CVersionCollection) As Boolean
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
            ' Elements are compared at the same index, so the same versions in another order count
            ' as unequal. The call resolves to the CVersion overload of Equals, and the element
            ' taken from objInfo must not be Nothing.
            If Not objInfo(index).Equals(Me(index)) Then
                Return False
            End If
        Next

        Return True
    End Function

End Class
End Namespace
