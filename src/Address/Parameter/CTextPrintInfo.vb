Namespace Address.Parameter
    ''' <summary>
    ''' スタンプ印字設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CTextPrintInfo

#Region "Fields"

        ''' <summary>
        ''' All four stamp groups are created with the object, so Copy, Equals and SetDefault call
        ''' into them without null checks.
        ''' </summary>
        Private myStamp As New CStamp
        Private myDateStamp As New CDateStamp
        Private myPageStamp As New CPageStamp
        Private myHeaderFooterStamp As New CHeaderFooterStamp

#End Region

#Region "Properties"

        Public Property Stamp() As CStamp
            Get
                Return myStamp
            End Get
            Set(ByVal value As CStamp)
                myStamp = value
            End Set
        End Property

        Public Property DateStamp() As CDateStamp
            Get
                Return myDateStamp
            End Get
            Set(ByVal value As CDateStamp)
                myDateStamp = value
            End Set
        End Property

        Public Property PageStamp() As CPageStamp
            Get
                Return myPageStamp
            End Get
            Set(ByVal value As CPageStamp)
                myPageStamp = value
            End Set
        End Property

        Public Property HeaderFooterStamp() As CHeaderFooterStamp
            Get
                Return myHeaderFooterStamp
            End Get
            Set(ByVal value As CHeaderFooterStamp)
                myHeaderFooterStamp = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each group is filled from its own Copy call rather than from the existing reference. For
        ''' Stamp this yields a new CStamp whose position adjustment is also cloned.
        ''' </summary>
        Public Function Copy() As CTextPrintInfo
            Dim Obj As New CTextPrintInfo
            With Obj
                .Stamp = Me.Stamp.Copy()
                .DateStamp = Me.DateStamp.Copy()
                .PageStamp = Me.PageStamp.Copy()
                .HeaderFooterStamp = Me.HeaderFooterStamp.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the groups in the order Stamp, DateStamp, PageStamp, HeaderFooterStamp and stops
        ''' at the first that differs. The Stamp check runs CStamp's field-by-field comparison.
        ''' objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTextPrintInfo) As Boolean
            With objInfo
                If Not Me.Stamp.Equals(.Stamp) Then Return False
                If Not Me.DateStamp.Equals(.DateStamp) Then Return False
                If Not Me.PageStamp.Equals(.PageStamp) Then Return False
                If Not Me.HeaderFooterStamp.Equals(.HeaderFooterStamp) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets each group in place through its own SetDefault instead of creating new instances.
        ''' Group objects already handed out by the properties therefore stay attached and show the
        ''' defaults.
        ''' </summary>
        Public Sub SetDefault()
            myStamp.SetDefault()
            myDateStamp.SetDefault()
            myPageStamp.SetDefault()
            myHeaderFooterStamp.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
