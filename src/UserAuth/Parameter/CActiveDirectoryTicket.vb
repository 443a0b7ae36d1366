Namespace UserAuth.Parameter

  ''' <summary>
  ''' ActiveDirectory ticket (CServerSetting.ActiveDirectoryTicket).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CActiveDirectoryTicket

    ''' <summary>
    ''' Reusable time is kept as raw text from "", with no unit conversion or numeric check in this
    ''' class.
    ''' </summary>
    Private myReusableTime As String = ""

#Region "Property"

    Public Property ReusableTime() As String
      Get
        Return myReusableTime
      End Get
      Set(ByVal Value As String)
        myReusableTime = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copy carries the single string across; since strings are immutable, later changes to either
    ''' object do not affect the other.
    ''' </summary>
    Public Function Copy() As CActiveDirectoryTicket
      Dim ret As New CActiveDirectoryTicket
      With ret
        .ReusableTime = Me.ReusableTime
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Equal only when ReusableTime matches as exact ordinal text, so "5" and " 5" differ; a
    ''' Nothing argument throws NullReferenceException inside the With block.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CActiveDirectoryTicket) As Boolean
      With objInfo
        If Me.ReusableTime.Equals(.ReusableTime) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
