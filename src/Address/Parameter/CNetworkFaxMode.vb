Namespace Address.Parameter
    ''' <summary>
    ''' ネットワークFAX設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CNetworkFaxMode

#Region "Fields"

        ''' <summary>
        ''' Starts as an empty string, the same value SetDefault restores, so Equals can call
        ''' Model.Equals without first checking for Nothing.
        ''' </summary>
        Private myModel As String = ""

#End Region

#Region "Properties"

        Public Property Model() As String
            Get
                Return myModel
            End Get
            Set(ByVal value As String)
                myModel = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns a new instance with the same Model; strings are immutable, so sharing the value
        ''' does not link the two objects.
        ''' </summary>
        Public Function Copy() As CNetworkFaxMode
            Dim Obj As New CNetworkFaxMode
            With Obj
                .Model = Me.Model
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares Model ordinally and case-sensitively via String.Equals; objInfo must not be
        ''' Nothing, because the With block reads its field directly.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetworkFaxMode) As Boolean
            With objInfo
                If Not Me.Model.Equals(.Model) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myModel = ""
        End Sub

#End Region

    End Class
End Namespace
