Namespace UserAuth.Parameter

  ''' <summary>
  ''' MiddleServer authentication screen (CScreenInf.Autheintication).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CMiddleServerAuthentication

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The class holds no state, so a new instance is a complete copy.
    ''' </summary>
    Public Function Copy() As CMiddleServerAuthentication
      Return New CMiddleServerAuthentication
    End Function

    ''' <summary>
    ''' Always True, even for Nothing, because there is nothing to compare.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CMiddleServerAuthentication) As Boolean
      Return True
    End Function

#End Region

  End Class

End Namespace
