Namespace Address.Parameter
    ''' <summary>
    ''' 日付/時刻
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CDateStamp

#Region "Fields"

        ''' <summary>
        ''' The eight string fields start as "" and PositionAdjust is created here. Copy, Equals and
        ''' SetDefault can therefore use every member without a Nothing check, as long as no setter
        ''' stores Nothing.
        ''' </summary>
        Private myEnable As String = ""
        Private myOnly1stPage As String = ""
        Private myDateType As String = ""
        Private myTimeType As String = ""
        Private myCharacterPoint As String = ""
        Private myPosition As String = ""
        ''' <summary>
        ''' PositionAdjust is the only nested object; unlike the strings, it is duplicated in Copy
        ''' and reset in place by SetDefault.
        ''' </summary>
        Private myPositionAdjust As New CPositionAdjust
        Private myColor As String = ""
        Private myCharacterType As String = ""

#End Region

#Region "Properties"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property Only1stPage() As String
            Get
                Return myOnly1stPage
            End Get
            Set(ByVal value As String)
                myOnly1stPage = value
            End Set
        End Property

        Public Property DateType() As String
            Get
                Return myDateType
            End Get
            Set(ByVal value As String)
                myDateType = value
            End Set
        End Property

        Public Property TimeType() As String
            Get
                Return myTimeType
            End Get
            Set(ByVal value As String)
                myTimeType = value
            End Set
        End Property

        Public Property CharacterPoint() As String
            Get
                Return myCharacterPoint
            End Get
            Set(ByVal value As String)
                myCharacterPoint = value
            End Set
        End Property

        Public Property Position() As String
            Get
                Return myPosition
            End Get
            Set(ByVal value As String)
                myPosition = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning here swaps the object, so a reference taken earlier from the getter no longer
        ''' affects this stamp.
        ''' </summary>
        Public Property PositionAdjust() As CPositionAdjust
            Get
                Return myPositionAdjust
            End Get
            Set(ByVal value As CPositionAdjust)
                myPositionAdjust = value
            End Set
        End Property

        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal value As String)
                myColor = value
            End Set
        End Property

        Public Property CharacterType() As String
            Get
                Return myCharacterType
            End Get
            Set(ByVal value As String)
                myCharacterType = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Strings are assigned directly, while PositionAdjust goes through its own Copy, so
        ''' adjusting the copy's position leaves this instance alone.
        ''' </summary>
        Public Function Copy() As CDateStamp
            Dim Obj As New CDateStamp
            With Obj
                .Enable = Me.Enable
                .Only1stPage = Me.Only1stPage
                .DateType = Me.DateType
                .TimeType = Me.TimeType
                .CharacterPoint = Me.CharacterPoint
                .Position = Me.Position
                .PositionAdjust = Me.PositionAdjust.Copy()
                .Color = Me.Color
                .CharacterType = Me.CharacterType
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. Fields are compared in declaration order and the first
        ''' difference returns False. Strings compare ordinally and case-sensitively, and
        ''' PositionAdjust through its own Equals. So two stamps that differ only in Color still run
        ''' the PositionAdjust comparison first.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDateStamp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Only1stPage.Equals(.Only1stPage) Then Return False
                If Not Me.DateType.Equals(.DateType) Then Return False
                If Not Me.TimeType.Equals(.TimeType) Then Return False
                If Not Me.CharacterPoint.Equals(.CharacterPoint) Then Return False
                If Not Me.Position.Equals(.Position) Then Return False
                If Not Me.PositionAdjust.Equals(.PositionAdjust) Then Return False
                If Not Me.Color.Equals(.Color) Then Return False
                If Not Me.CharacterType.Equals(.CharacterType) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Clears in place: strings return to "", and PositionAdjust keeps its identity but is
        ''' reset through its own SetDefault, so anyone holding that object sees the reset too.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ""
            myOnly1stPage = ""
            myDateType = ""
            myTimeType = ""
            myCharacterPoint = ""
            myPosition = ""
            myPositionAdjust.SetDefault()
            myColor = ""
            myCharacterType = ""
        End Sub

#End Region

    End Class
End Namespace
