Namespace UserAuth.Parameter

  ''' <summary>
  ''' カウンター一覧 (CAuthCounter/CTrackCounter.TotalCounterList).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CTotalCounterList
    Inherits CollectionBase

    ''' <summary>
    ''' Casts the stored object back to CTotalCounter. The typed Add and Insert are the shown ways
    ''' to put items in.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CTotalCounter
      Get
        Return CType(Me.List.Item(index), CTotalCounter)
      End Get
      Set(ByVal Value As CTotalCounter)
        Me.List.Item(index) = Value
      End Set
    End Property
    Public Function Add(ByVal value As CTotalCounter) As Integer
      Return Me.List.Add(value)
    End Function
    Public Function IndexOf(ByVal value As CTotalCounter) As Integer
      Return Me.List.IndexOf(value)
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As CTotalCounter)
      Me.List.Insert(index, value)
    End Sub
    Public Sub Remove(ByVal value As CTotalCounter)
      Me.List.Remove(value)
    End Sub
    Public Function Contains(ByVal value As CTotalCounter) As Boolean
      Return Me.List.Contains(value)
    End Function

    ''' <summary>
    ''' Copies element by element through CTotalCounter.Copy, so the new list holds new counters in
    ''' the same order. A Nothing element would make Copy fail.
    ''' </summary>
    Public Function Copy() As CTotalCounterList
      Dim outInfo As New CTotalCounterList()
      For i As Integer = 0 To Me.Count - 1
        outInfo.Add(Me.Item(i).Copy())
      Next
      Return outInfo
    End Function

    Public Overloads Function Equals(ByVal objInfo As CTotalCounterList) As Boolean
      ' Unlike the element classes' Equals, this method returns False for Nothing instead of
      ' failing.
      If objInfo Is Nothing Then
        Return False
      End If
      ' When the counts differ, it returns False before reading any element.
      If objInfo.Count <> Me.Count Then
        Return False
      End If
      ' Order matters here: a list holding Total then Bw is not equal to one holding Bw then
      ' Total, even when the counts match.
      For i As Integer = 0 To Me.Count - 1
        If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
          Return False
        End If
      Next
      Return True
    End Function

  End Class

End Namespace
