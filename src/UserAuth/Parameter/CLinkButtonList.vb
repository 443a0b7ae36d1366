Namespace UserAuth.Parameter

  ''' <summary>
  ''' Link buttons of a MiddleServer screen (CScreenInf.LinkButtonList).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CLinkButtonList

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The class holds no state, so a fresh instance is a full copy.
    ''' </summary>
    Public Function Copy() As CLinkButtonList
      Return New CLinkButtonList
    End Function

    ''' <summary>
    ''' Returns True for any argument, Nothing included, since there are no members to compare.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CLinkButtonList) As Boolean
      Return True
    End Function

#End Region

  End Class

End Namespace
