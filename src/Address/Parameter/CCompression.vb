Namespace Address.Parameter
    ''' <summary>
    ''' 圧縮方式
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CCompression

#Region "Fields"

        ''' <summary>
        ''' These are five independent string settings, each starting as "", so Equals never calls a
        ''' method on Nothing unless a setter stores it.
        ''' </summary>
        Private myMh As String = ""
        Private myMr As String = ""
        Private myMmr As String = ""
        Private myJpegColor As String = ""
        Private myJpegGray As String = ""

#End Region

#Region "Properties"

        Public Property Mh() As String
            Get
                Return myMh
            End Get
            Set(ByVal value As String)
                myMh = value
            End Set
        End Property

        Public Property Mr() As String
            Get
                Return myMr
            End Get
            Set(ByVal value As String)
                myMr = value
            End Set
        End Property

        Public Property Mmr() As String
            Get
                Return myMmr
            End Get
            Set(ByVal value As String)
                myMmr = value
            End Set
        End Property

        Public Property JpegColor() As String
            Get
                Return myJpegColor
            End Get
            Set(ByVal value As String)
                myJpegColor = value
            End Set
        End Property

        Public Property JpegGray() As String
            Get
                Return myJpegGray
            End Get
            Set(ByVal value As String)
                myJpegGray = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Field-by-field copy of all five strings; the class has no nested objects, so this
        ''' already yields a fully independent instance.
        ''' </summary>
        Public Function Copy() As CCompression
            Dim Obj As New CCompression
            With Obj
                .Mh = Me.Mh
                .Mr = Me.Mr
                .Mmr = Me.Mmr
                .JpegColor = Me.JpegColor
                .JpegGray = Me.JpegGray
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. The five values are compared in declaration order,
        ''' ordinally and case-sensitively, and the first mismatch returns False; for example, Mh
        ''' "1" against "1 " differs.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCompression) As Boolean
            With objInfo
                If Not Me.Mh.Equals(.Mh) Then Return False
                If Not Me.Mr.Equals(.Mr) Then Return False
                If Not Me.Mmr.Equals(.Mmr) Then Return False
                If Not Me.JpegColor.Equals(.JpegColor) Then Return False
                If Not Me.JpegGray.Equals(.JpegGray) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Puts all five fields back to "", so the instance then equals a new CCompression.
        ''' CCapability.SetDefault relies on this to clear its compression settings in place.
        ''' </summary>
        Public Sub SetDefault()
            myMh = ""
            myMr = ""
            myMmr = ""
            myJpegColor = ""
            myJpegGray = ""
        End Sub

#End Region

    End Class
End Namespace
