' Gives typed access to COpenAPISupportVersion entries over CollectionBase's inner list, which
' stores items as Object. Copy and Equals work element by element through each entry's own Copy
' and Equals. IndexOf, Contains and Remove use the inner list, which matches with Object.Equals.
' The entry type does not override that method, so these three find an entry by reference, not by
' field values.
Namespace Version
''' <summary>
''' COpenAPISupportVersion
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class COpenAPISupportVersionList
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' インデクサ
    '''</summary>
    ''' <remarks></remarks>
    Default Public Property Item(ByVal index As Integer) As COpenAPISupportVersion
        Get
            ' An index outside 0 to Count - 1 throws from the inner list.
            Return CType(MyBase.List(index), COpenAPISupportVersion)
        End Get
        Set(ByVal Value As COpenAPISupportVersion)
            MyBase.List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Add
    '''</summary>
    ''' <remarks></remarks>
    Public Function Add(ByVal value As COpenAPISupportVersion) As Integer
        ' Returns the position the new entry got, which equals the Count before the call.
        Return MyBase.List.Add(value)
    End Function

    ''' <summary>
    ''' IndexOf
    '''</summary>
    ''' <remarks></remarks>
    Public Function IndexOf(ByVal value As COpenAPISupportVersion) As Integer
        Return MyBase.List.IndexOf(value)
    End Function

    ''' <summary>
    ''' Insert
    '''</summary>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal index As Integer, ByVal value As COpenAPISupportVersion)
        MyBase.List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' Remove
    '''</summary>
    ''' <remarks></remarks>
    Public Sub Remove(ByVal value As COpenAPISupportVersion)
        MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' Contains
    '''</summary>
    ''' <remarks></remarks>
    Public Function Contains(ByVal value As COpenAPISupportVersion) As Boolean

        Return MyBase.List.Contains(value)
    End Function

    '''<summary>
    '''コピーメソッド
    '''</summary>
    '''<returns>copyedobject</returns>
    '''<remarks>Copy all properties</remarks>
    Public Function Copy() As COpenAPISupportVersionList
        Dim copyed As New COpenAPISupportVersionList()

        ' Entries are copied in order, so the copy keeps the same positions, and a Nothing entry
        ' would fail at its Copy call.
        For ind As Integer = 0 To Me.Count - 1
            copyed.Add(Me(ind).Copy)
        Next

        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As COpenAPISupportVersionList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If
        ' Checking counts first keeps the loop from indexing past the end of the shorter list, and
        ' two empty lists compare equal.
        If objInfo.Count <> Me.Count Then
            Return False
        End If

        For ind As Integer = 0 To Me.Count - 1

            If objInfo(ind).Equals(Me(ind)) = False Then

                Return False

            End If

        Next

        Return True

    End Function

End Class
End Namespace
