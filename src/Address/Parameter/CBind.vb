Namespace Address.Parameter
    ''' <summary>
    ''' 綴じ方向
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CBind

#Region "Fields"

        ''' <summary>
        ''' Both fields start as "" so Equals can call String.Equals on them; a Nothing stored
        ''' through a setter would make Equals on this instance throw.
        ''' </summary>
        Private myAutoInfo As String = ""
        Private myDirection As String = ""

#End Region

#Region "Properties"

        Public Property AutoInfo() As String
            Get
                Return myAutoInfo
            End Get
            Set(ByVal value As String)
                myAutoInfo = value
            End Set
        End Property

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

        ''' <summary>
        ''' Copies both strings by assignment; because strings are immutable, they need no
        ''' duplication.
        ''' </summary>
        Public Function Copy() As CBind
            Dim Obj As New CBind
            With Obj
                .AutoInfo = Me.AutoInfo
                .Direction = Me.Direction
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. The comparison is ordinal and case-sensitive and stops at
        ''' the first differing field.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBind) As Boolean
            With objInfo
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.Direction.Equals(.Direction) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Restores the initializer values, so a reset instance matches a new CBind.
        ''' </summary>
        Public Sub SetDefault()
            myAutoInfo = ""
            myDirection = ""
        End Sub

#End Region

    End Class
End Namespace
