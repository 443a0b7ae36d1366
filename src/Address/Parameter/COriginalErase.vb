Namespace Address.Parameter
    ''' <summary>
    ''' 枠消し
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class COriginalErase

#Region "Fields"

        ''' <summary>
        ''' All six settings are plain strings that start empty, the value SetDefault restores, so
        ''' Equals never dereferences Nothing.
        ''' </summary>
        Private myFrameErase As String = ""
        Private myCenter As String = ""
        Private myTop As String = ""
        Private myBottom As String = ""
        Private myRight As String = ""
        Private myLeft As String = ""

#End Region

#Region "Properties"

        ''' <summary>
        ''' Setters store the value as given, with no validation or trimming, so Equals later
        ''' compares exactly the text that was assigned.
        ''' </summary>
        Public Property FrameErase() As String
            Get
                Return myFrameErase
            End Get
            Set(ByVal value As String)
                myFrameErase = value
            End Set
        End Property

        Public Property Center() As String
            Get
                Return myCenter
            End Get
            Set(ByVal value As String)
                myCenter = value
            End Set
        End Property

        Public Property Top() As String
            Get
                Return myTop
            End Get
            Set(ByVal value As String)
                myTop = value
            End Set
        End Property

        Public Property Bottom() As String
            Get
                Return myBottom
            End Get
            Set(ByVal value As String)
                myBottom = value
            End Set
        End Property

        Public Property Right() As String
            Get
                Return myRight
            End Get
            Set(ByVal value As String)
                myRight = value
            End Set
        End Property

        Public Property Left() As String
            Get
                Return myLeft
            End Get
            Set(ByVal value As String)
                myLeft = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the six values in declaration order into a fresh instance; each is an immutable
        ''' string, so the result shares no mutable state with this object.
        ''' </summary>
        Public Function Copy() As COriginalErase
            Dim Obj As New COriginalErase
            With Obj
                .FrameErase = Me.FrameErase
                .Center = Me.Center
                .Top = Me.Top
                .Bottom = Me.Bottom
                .Right = Me.Right
                .Left = Me.Left
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the six members in the same order as Copy and returns False at the first ordinal,
        ''' case-sensitive mismatch; two instances that differ only in Left pass five checks and
        ''' fail the last. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COriginalErase) As Boolean
            With objInfo
                If Not Me.FrameErase.Equals(.FrameErase) Then Return False
                If Not Me.Center.Equals(.Center) Then Return False
                If Not Me.Top.Equals(.Top) Then Return False
                If Not Me.Bottom.Equals(.Bottom) Then Return False
                If Not Me.Right.Equals(.Right) Then Return False
                If Not Me.Left.Equals(.Left) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' A field added to this class must also be added here, in Copy and in Equals, or resets,
        ''' clones and comparisons will not include it.
        ''' </summary>
        Public Sub SetDefault()
            myFrameErase = ""
            myCenter = ""
            myTop = ""
            myBottom = ""
            myRight = ""
            myLeft = ""
        End Sub

#End Region

    End Class
End Namespace
