Namespace UserAuth.Parameter

  ''' <summary>
  ''' 認証サーバー情報一覧 (CServerSetting.AuthenticationServerInfoList).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CAuthenticationServerInfoList
    Inherits CollectionBase

    ''' <summary>
    ''' CollectionBase's List rejects an index outside 0 to Count - 1 with
    ''' ArgumentOutOfRangeException; the getter casts the stored object back to
    ''' CAuthenticationServerInfo.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CAuthenticationServerInfo
      Get
        Return CType(Me.List.Item(index), CAuthenticationServerInfo)
      End Get
      Set(ByVal Value As CAuthenticationServerInfo)
        Me.List.Item(index) = Value
      End Set
    End Property
    Public Function Add(ByVal value As CAuthenticationServerInfo) As Integer
      Return Me.List.Add(value)
    End Function
    ''' <summary>
    ''' IndexOf, Remove and Contains match through Object.Equals, so they find an entry by
    ''' reference, not by the field-wise Equals overload the item type declares.
    ''' </summary>
    Public Function IndexOf(ByVal value As CAuthenticationServerInfo) As Integer
      Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As CAuthenticationServerInfo)
      Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As CAuthenticationServerInfo)
      Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As CAuthenticationServerInfo) As Boolean
      Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Copies every item through its own Copy in index order, so the new list shares no item object
    ''' with this one.
    ''' </summary>
    Public Function Copy() As CAuthenticationServerInfoList
      Dim outInfo As New CAuthenticationServerInfoList()
      For i As Integer = 0 To Me.Count - 1
        outInfo.Add(Me.Item(i).Copy())
      Next
      Return outInfo
    End Function

    ''' <summary>
    ''' Nothing or a different Count gives False before any item is read; items then compare by
    ''' position, so the same entries in another order are unequal.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthenticationServerInfoList) As Boolean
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
