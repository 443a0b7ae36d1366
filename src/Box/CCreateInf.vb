' Records who created a box entry and when: two name strings and a CCommonTime stamp. Copy makes
' an independent duplicate, and Equals compares the fields one by one. The constructor fills every
' field, so Copy and Equals can read them without null checks.
Namespace Box
<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> Public Class CCreateInf

    Private myUserName As String
    Private myCreatorName As String
    Private myTime As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonTime

    Property UserName() As String
        Get
            Return Me.myUserName
        End Get
        Set(ByVal Value As String)
            Me.myUserName = Value
        End Set
    End Property

    Property CreatorName() As String
        Get
            Return Me.myCreatorName
        End Get
        Set(ByVal Value As String)
            Me.myCreatorName = Value
        End Set
    End Property

    Public Property Time() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonTime
        Get
            Return Me.myTime
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonTime)
            Me.myTime = Value
        End Set
    End Property

    ''' <summary>
    ''' Strings start empty and Time starts as a new CCommonTime, so Equals on a fresh instance
    ''' compares "" instead of calling into Nothing.
    ''' </summary>
    Public Sub New()
        Me.myUserName = ""
        Me.myCreatorName = ""
        Me.myTime = New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonTime()
    End Sub

    ''' <summary>
    ''' Strings are immutable, so sharing them is enough; only Time needs its own Copy to keep the
    ''' duplicate independent of this instance.
    ''' </summary>
    Public Function Copy() As CCreateInf
        Dim outInfo As New CCreateInf
        With outInfo
            .UserName = Me.UserName
            .CreatorName = Me.CreatorName
            .Time = Me.Time.Copy()
        End With
        Return outInfo
    End Function
    ''' <summary>
    ''' Stops at the first field that differs. objInfo must not be Nothing, because the With block
    ''' reads its members directly.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CCreateInf) As Boolean
        With objInfo
            If Not Me.UserName.Equals(.UserName) Then
                Return False
            End If
            If Not Me.CreatorName.Equals(.CreatorName) Then
                Return False
            End If
            If Not Me.Time.Equals(.Time) Then
                Return False
            End If
        End With
        Return True
    End Function

End Class
End Namespace
