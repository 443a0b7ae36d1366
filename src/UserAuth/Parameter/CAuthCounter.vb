Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザー別カウンター (CUserInfo.AuthCounter).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CAuthCounter

    ''' <summary>
    ''' Created together with the instance, so TotalCounterList is not Nothing unless a caller
    ''' assigns Nothing through the setter.
    ''' </summary>
    Private myTotalCounterList As New CTotalCounterList

#Region "Property"

    Public Property TotalCounterList() As CTotalCounterList
      Get
        Return myTotalCounterList
      End Get
      Set(ByVal Value As CTotalCounterList)
        myTotalCounterList = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    Public Function Copy() As CAuthCounter
      Dim ret As New CAuthCounter
      With ret
        ' Assigns the result of TotalCounterList.Copy rather than the list itself, so the copy
        ' does not hold this instance's list object.
        .TotalCounterList = Me.TotalCounterList.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Delegates wholly to CTotalCounterList.Equals; a Nothing argument throws
    ''' NullReferenceException when .TotalCounterList is read.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthCounter) As Boolean
      With objInfo
        If Me.TotalCounterList.Equals(.TotalCounterList) = False Then Return False
      End With
      Return True
    End Function

    ''' <summary>
    ''' Puts every member back to the value a new instance has.
    ''' </summary>
    Public Sub SetDefault()
      ' Replaces the field rather than clearing the list, so code still holding the old list keeps
      ' its contents.
      myTotalCounterList = New CTotalCounterList
    End Sub

#End Region

  End Class

End Namespace
