Namespace Address.Parameter
    ''' <summary>
    ''' インターネットFAX能力
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CCapability

#Region "Fields"

        ''' <summary>
        ''' The string starts as "" and the three nested objects are created here. Copy, Equals and
        ''' SetDefault can therefore use them without Nothing checks, unless a setter stores
        ''' Nothing.
        ''' </summary>
        Private myIfaxCapability As String = ""
        Private myResolutionCapability As New CResolutionCapability
        Private myPaperCapability As New CPaperCapability
        Private myCompression As New CCompression

#End Region

#Region "Properties"

        Public Property IfaxCapability() As String
            Get
                Return myIfaxCapability
            End Get
            Set(ByVal value As String)
                myIfaxCapability = value
            End Set
        End Property

        ''' <summary>
        ''' This setter, like the next two, replaces the nested object outright; the previous
        ''' instance is no longer reached by Copy, Equals or SetDefault.
        ''' </summary>
        Public Property ResolutionCapability() As CResolutionCapability
            Get
                Return myResolutionCapability
            End Get
            Set(ByVal value As CResolutionCapability)
                myResolutionCapability = value
            End Set
        End Property

        Public Property PaperCapability() As CPaperCapability
            Get
                Return myPaperCapability
            End Get
            Set(ByVal value As CPaperCapability)
                myPaperCapability = value
            End Set
        End Property

        Public Property Compression() As CCompression
            Get
                Return myCompression
            End Get
            Set(ByVal value As CCompression)
                myCompression = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Deep copy: the string is assigned and each nested object is duplicated through its own
        ''' Copy. Editing the copy's capabilities leaves this instance unchanged.
        ''' </summary>
        Public Function Copy() As CCapability
            Dim Obj As New CCapability
            With Obj
                .IfaxCapability = Me.IfaxCapability
                .ResolutionCapability = Me.ResolutionCapability.Copy()
                .PaperCapability = Me.PaperCapability.Copy()
                .Compression = Me.Compression.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. IfaxCapability is compared ordinally first, then each
        ''' nested object through its own Equals, stopping at the first mismatch.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCapability) As Boolean
            With objInfo
                If Not Me.IfaxCapability.Equals(.IfaxCapability) Then Return False
                If Not Me.ResolutionCapability.Equals(.ResolutionCapability) Then Return False
                If Not Me.PaperCapability.Equals(.PaperCapability) Then Return False
                If Not Me.Compression.Equals(.Compression) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets in place: the nested objects keep their identity and are cleared through their
        ''' own SetDefault.
        ''' </summary>
        Public Sub SetDefault()
            myIfaxCapability = ""
            myResolutionCapability.SetDefault()
            myPaperCapability.SetDefault()
            myCompression.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
