Namespace Address.Parameter
    ''' <summary>
    ''' 画質調整
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CImageAdjust

#Region "Fields"

        ''' <summary>
        ''' All seven adjustments are strings that start empty, so an empty value is the default for
        ''' each and no numeric range is enforced here.
        ''' </summary>
        Private myAutoExpo As String = ""
        Private myBrightness As String = ""
        ''' <summary>
        ''' Density values may look numeric but are stored as text, so Equals treats "5" and "05" as
        ''' different.
        ''' </summary>
        Private myDensity As String = ""
        Private myMonochromeDensity As String = ""
        Private myBackGroundDensity As String = ""
        Private myGroundAdjustmentMode As String = ""
        Private mySharpness As String = ""

#End Region

#Region "Properties"

        Public Property AutoExpo() As String
            Get
                Return myAutoExpo
            End Get
            Set(ByVal value As String)
                myAutoExpo = value
            End Set
        End Property

        Public Property Brightness() As String
            Get
                Return myBrightness
            End Get
            Set(ByVal value As String)
                myBrightness = value
            End Set
        End Property

        Public Property Density() As String
            Get
                Return myDensity
            End Get
            Set(ByVal value As String)
                myDensity = value
            End Set
        End Property

        Public Property MonochromeDensity() As String
            Get
                Return myMonochromeDensity
            End Get
            Set(ByVal value As String)
                myMonochromeDensity = value
            End Set
        End Property

        Public Property BackGroundDensity() As String
            Get
                Return myBackGroundDensity
            End Get
            Set(ByVal value As String)
                myBackGroundDensity = value
            End Set
        End Property

        Public Property GroundAdjustmentMode() As String
            Get
                Return myGroundAdjustmentMode
            End Get
            Set(ByVal value As String)
                myGroundAdjustmentMode = value
            End Set
        End Property

        Public Property Sharpness() As String
            Get
                Return mySharpness
            End Get
            Set(ByVal value As String)
                mySharpness = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer, which the XmlType attribute on the class is meant for, needs a
        ''' parameterless constructor. The field initializers supply the defaults.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Assigns each of the seven strings to a new instance. There are no nested objects, so
        ''' this is already a full, independent copy.
        ''' </summary>
        Public Function Copy() As CImageAdjust
            Dim Obj As New CImageAdjust
            With Obj
                .AutoExpo = Me.AutoExpo
                .Brightness = Me.Brightness
                .Density = Me.Density
                .MonochromeDensity = Me.MonochromeDensity
                .BackGroundDensity = Me.BackGroundDensity
                .GroundAdjustmentMode = Me.GroundAdjustmentMode
                .Sharpness = Me.Sharpness
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Walks the seven fields in declaration order and returns False at the first pair whose
        ''' strings differ by ordinal, case-sensitive comparison. Example: two objects equal except
        ''' for Sharpness, "2" against "3", pass six checks and fail on the seventh; if only
        ''' AutoExpo differs, the other six are never read. objInfo and all properties on both sides
        ''' must be non-Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CImageAdjust) As Boolean
            With objInfo
                If Not Me.AutoExpo.Equals(.AutoExpo) Then Return False
                If Not Me.Brightness.Equals(.Brightness) Then Return False
                If Not Me.Density.Equals(.Density) Then Return False
                If Not Me.MonochromeDensity.Equals(.MonochromeDensity) Then Return False
                If Not Me.BackGroundDensity.Equals(.BackGroundDensity) Then Return False
                If Not Me.GroundAdjustmentMode.Equals(.GroundAdjustmentMode) Then Return False
                If Not Me.Sharpness.Equals(.Sharpness) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Puts every field back to the empty string it had at construction, so a reset object and
        ''' a new CImageAdjust compare equal.
        ''' </summary>
        Public Sub SetDefault()
            myAutoExpo = ""
            myBrightness = ""
            myDensity = ""
            myMonochromeDensity = ""
            myBackGroundDensity = ""
            myGroundAdjustmentMode = ""
            mySharpness = ""
        End Sub

#End Region

    End Class
End Namespace
