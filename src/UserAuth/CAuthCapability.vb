Namespace UserAuth

  ''' <summary>
  ''' User authentication capacity of the device (CAuthentication.AuthCapability).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth")> _
  Public Class CAuthCapability

    ''' <summary>
    ''' Held as text starting at "", so the entry limit is neither parsed nor range-checked in this
    ''' class.
    ''' </summary>
    Private myMaxEntry As String = ""

#Region "Property"

    Public Property MaxEntry() As String
      Get
        Return myMaxEntry
      End Get
      Set(ByVal Value As String)
        myMaxEntry = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The string reference is copied; strings are immutable, so later changes to either object do
    ''' not reach the other.
    ''' </summary>
    Public Function Copy() As CAuthCapability
      Dim ret As New CAuthCapability
      With ret
        .MaxEntry = Me.MaxEntry
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Ordinal text comparison, so "10" and "010" differ; throws NullReferenceException when
    ''' objInfo is Nothing or when this MaxEntry was set to Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAuthCapability) As Boolean
      With objInfo
        If Me.MaxEntry.Equals(.MaxEntry) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
