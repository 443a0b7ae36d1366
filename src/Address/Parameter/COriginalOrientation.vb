Namespace Address.Parameter
    ''' <summary>
    ''' 原稿セット方向
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class COriginalOrientation

#Region "Fields"

        ''' <summary>
        ''' The one setting is kept as text and starts empty, as SetDefault leaves it, so Direction
        ''' is never Nothing unless a caller assigns it.
        ''' </summary>
        Private myDirection As String = ""

#End Region

#Region "Properties"

        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal value As String)
                myDirection = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As COriginalOrientation
            Dim Obj As New COriginalOrientation
            With Obj
                .Direction = Me.Direction
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Returns True only when Direction matches exactly under ordinal, case-sensitive
        ''' comparison; a Nothing objInfo is dereferenced inside the With block.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COriginalOrientation) As Boolean
            With objInfo
                If Not Me.Direction.Equals(.Direction) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myDirection = ""
        End Sub

#End Region

    End Class
End Namespace
