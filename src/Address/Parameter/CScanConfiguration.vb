Namespace Address.Parameter
    ''' <summary>
    ''' スキャン設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CScanConfiguration

#Region "Fields"

        ''' <summary>
        ''' Twelve members of this class are strings and eight are nested setting objects; every
        ''' field starts non-Nothing, which Copy, Equals and SetDefault depend on, since none of
        ''' them checks for Nothing.
        ''' </summary>
        Private myDuplexMode As String = ""
        Private myCoverAndDuplex As String = ""
        Private myDividedReading As String = ""
        Private myThick As String = ""
        Private myNoImageAreaErase As String = ""
        Private myFullRangeImage As String = ""
        Private myDoneStamp As String = ""
        ''' <summary>
        ''' Each configuration creates its own nested instances from the start; a setter can replace
        ''' them, and Copy, Equals and SetDefault then act on the replacement.
        ''' </summary>
        Private myOriginalOrientation As New COriginalOrientation
        Private myOriginalImage As New COriginalImage
        ''' <summary>
        ''' OriginalSize, Zoom, Bind and BookCopy are used here only through their Copy, Equals and
        ''' SetDefault members, so their content is defined entirely by their own classes.
        ''' </summary>
        Private myOriginalSize As New COriginalSize
        Private mySpecialOriginModeType As String = ""
        Private myResolution As New CResolution
        Private myFileFormat As String = ""
        Private myPdfMergeType As String = ""
        Private myOutputPageMode As String = ""
        Private myZoom As New CZoom
        Private myOriginalErase As New COriginalErase
        Private myBind As New CBind
        Private myBookCopy As New CBookCopy
        Private myPageUnit As String = ""

#End Region

#Region "Properties"

        ''' <summary>
        ''' String setters store the value as given, with no validation, so each setting holds
        ''' exactly the text the caller chose, and Equals compares that text exactly.
        ''' </summary>
        Public Property DuplexMode() As String
            Get
                Return myDuplexMode
            End Get
            Set(ByVal value As String)
                myDuplexMode = value
            End Set
        End Property

        Public Property CoverAndDuplex() As String
            Get
                Return myCoverAndDuplex
            End Get
            Set(ByVal value As String)
                myCoverAndDuplex = value
            End Set
        End Property

        Public Property DividedReading() As String
            Get
                Return myDividedReading
            End Get
            Set(ByVal value As String)
                myDividedReading = value
            End Set
        End Property

        Public Property Thick() As String
            Get
                Return myThick
            End Get
            Set(ByVal value As String)
                myThick = value
            End Set
        End Property

        Public Property NoImageAreaErase() As String
            Get
                Return myNoImageAreaErase
            End Get
            Set(ByVal value As String)
                myNoImageAreaErase = value
            End Set
        End Property

        Public Property FullRangeImage() As String
            Get
                Return myFullRangeImage
            End Get
            Set(ByVal value As String)
                myFullRangeImage = value
            End Set
        End Property

        Public Property DoneStamp() As String
            Get
                Return myDoneStamp
            End Get
            Set(ByVal value As String)
                myDoneStamp = value
            End Set
        End Property

        ''' <summary>
        ''' Getters for nested objects return the live instance, not a copy, so changing a member
        ''' through the returned object changes this configuration too.
        ''' </summary>
        Public Property OriginalOrientation() As COriginalOrientation
            Get
                Return myOriginalOrientation
            End Get
            Set(ByVal value As COriginalOrientation)
                myOriginalOrientation = value
            End Set
        End Property

        Public Property OriginalImage() As COriginalImage
            Get
                Return myOriginalImage
            End Get
            Set(ByVal value As COriginalImage)
                myOriginalImage = value
            End Set
        End Property

        Public Property OriginalSize() As COriginalSize
            Get
                Return myOriginalSize
            End Get
            Set(ByVal value As COriginalSize)
                myOriginalSize = value
            End Set
        End Property

        Public Property SpecialOriginModeType() As String
            Get
                Return mySpecialOriginModeType
            End Get
            Set(ByVal value As String)
                mySpecialOriginModeType = value
            End Set
        End Property

        Public Property Resolution() As CResolution
            Get
                Return myResolution
            End Get
            Set(ByVal value As CResolution)
                myResolution = value
            End Set
        End Property

        Public Property FileFormat() As String
            Get
                Return myFileFormat
            End Get
            Set(ByVal value As String)
                myFileFormat = value
            End Set
        End Property

        Public Property PdfMergeType() As String
            Get
                Return myPdfMergeType
            End Get
            Set(ByVal value As String)
                myPdfMergeType = value
            End Set
        End Property

        Public Property OutputPageMode() As String
            Get
                Return myOutputPageMode
            End Get
            Set(ByVal value As String)
                myOutputPageMode = value
            End Set
        End Property

        Public Property Zoom() As CZoom
            Get
                Return myZoom
            End Get
            Set(ByVal value As CZoom)
                myZoom = value
            End Set
        End Property

        Public Property OriginalErase() As COriginalErase
            Get
                Return myOriginalErase
            End Get
            Set(ByVal value As COriginalErase)
                myOriginalErase = value
            End Set
        End Property

        Public Property Bind() As CBind
            Get
                Return myBind
            End Get
            Set(ByVal value As CBind)
                myBind = value
            End Set
        End Property

        Public Property BookCopy() As CBookCopy
            Get
                Return myBookCopy
            End Get
            Set(ByVal value As CBookCopy)
                myBookCopy = value
            End Set
        End Property

        Public Property PageUnit() As String
            Get
                Return myPageUnit
            End Get
            Set(ByVal value As String)
                myPageUnit = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a deep copy: strings are assigned directly because they are immutable, and each
        ''' of the eight nested objects goes through its own Copy, so the clone shares no mutable
        ''' instance with this one.
        ''' </summary>
        Public Function Copy() As CScanConfiguration
            Dim Obj As New CScanConfiguration
            With Obj
                .DuplexMode = Me.DuplexMode
                .CoverAndDuplex = Me.CoverAndDuplex
                .DividedReading = Me.DividedReading
                .Thick = Me.Thick
                .NoImageAreaErase = Me.NoImageAreaErase
                .FullRangeImage = Me.FullRangeImage
                .DoneStamp = Me.DoneStamp
                ' Each nested Copy call needs the property to be non-Nothing; if a nested object
                ' has been set to Nothing, this line throws NullReferenceException.
                .OriginalOrientation = Me.OriginalOrientation.Copy()
                .OriginalImage = Me.OriginalImage.Copy()
                .OriginalSize = Me.OriginalSize.Copy()
                .SpecialOriginModeType = Me.SpecialOriginModeType
                .Resolution = Me.Resolution.Copy()
                .FileFormat = Me.FileFormat
                .PdfMergeType = Me.PdfMergeType
                .OutputPageMode = Me.OutputPageMode
                .Zoom = Me.Zoom.Copy()
                .OriginalErase = Me.OriginalErase.Copy()
                .Bind = Me.Bind.Copy()
                .BookCopy = Me.BookCopy.Copy()
                ' PageUnit ends the list; a new field must be added here as well as in Equals and
                ' SetDefault, or a clone would keep the field's initial value instead of this
                ' object's value.
                .PageUnit = Me.PageUnit
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares all twenty members in declaration order and returns False at the first
        ''' difference; strings use ordinal, case-sensitive String.Equals, and nested objects use
        ''' their own Equals. Two configurations that differ only in PageUnit pass nineteen checks
        ''' and fail the last one.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CScanConfiguration) As Boolean
            With objInfo
                If Not Me.DuplexMode.Equals(.DuplexMode) Then Return False
                If Not Me.CoverAndDuplex.Equals(.CoverAndDuplex) Then Return False
                If Not Me.DividedReading.Equals(.DividedReading) Then Return False
                If Not Me.Thick.Equals(.Thick) Then Return False
                If Not Me.NoImageAreaErase.Equals(.NoImageAreaErase) Then Return False
                If Not Me.FullRangeImage.Equals(.FullRangeImage) Then Return False
                If Not Me.DoneStamp.Equals(.DoneStamp) Then Return False
                ' For OriginalOrientation, OriginalImage, Resolution and OriginalErase, the
                ' argument's static type matches their typed Equals overloads, so those parts are
                ' compared by content rather than by reference.
                If Not Me.OriginalOrientation.Equals(.OriginalOrientation) Then Return False
                If Not Me.OriginalImage.Equals(.OriginalImage) Then Return False
                If Not Me.OriginalSize.Equals(.OriginalSize) Then Return False
                If Not Me.SpecialOriginModeType.Equals(.SpecialOriginModeType) Then Return False
                If Not Me.Resolution.Equals(.Resolution) Then Return False
                If Not Me.FileFormat.Equals(.FileFormat) Then Return False
                If Not Me.PdfMergeType.Equals(.PdfMergeType) Then Return False
                If Not Me.OutputPageMode.Equals(.OutputPageMode) Then Return False
                If Not Me.Zoom.Equals(.Zoom) Then Return False
                If Not Me.OriginalErase.Equals(.OriginalErase) Then Return False
                If Not Me.Bind.Equals(.Bind) Then Return False
                If Not Me.BookCopy.Equals(.BookCopy) Then Return False
                If Not Me.PageUnit.Equals(.PageUnit) Then Return False
            End With
            ' Reached only when all twenty comparisons succeed; objInfo itself must not be
            ' Nothing, because the With block dereferences it on the first check.
            Return True
        End Function

        ''' <summary>
        ''' Resets strings to empty and has each nested object reset itself in place, so the nested
        ''' instances are kept and references handed out earlier by the getters see the reset.
        ''' </summary>
        Public Sub SetDefault()
            myDuplexMode = ""
            myCoverAndDuplex = ""
            myDividedReading = ""
            myThick = ""
            myNoImageAreaErase = ""
            myFullRangeImage = ""
            myDoneStamp = ""
            myOriginalOrientation.SetDefault()
            myOriginalImage.SetDefault()
            myOriginalSize.SetDefault()
            mySpecialOriginModeType = ""
            myResolution.SetDefault()
            myFileFormat = ""
            myPdfMergeType = ""
            myOutputPageMode = ""
            myZoom.SetDefault()
            myOriginalErase.SetDefault()
            myBind.SetDefault()
            myBookCopy.SetDefault()
            myPageUnit = ""
        End Sub

#End Region

    End Class
End Namespace
