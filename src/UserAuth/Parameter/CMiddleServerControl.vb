Namespace UserAuth.Parameter

  ''' <summary>
  ''' MiddleServer control (item of CMiddleServerList).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CMiddleServerControl

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' With no members to carry over, a fresh instance serves as the copy.
    ''' </summary>
    Public Function Copy() As CMiddleServerControl
      Return New CMiddleServerControl
    End Function

    ''' <summary>
    ''' Returns True for every argument, Nothing included, as there is no state to compare.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CMiddleServerControl) As Boolean
      Return True
    End Function

#End Region

  End Class

End Namespace
