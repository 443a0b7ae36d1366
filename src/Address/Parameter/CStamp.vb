Namespace Address.Parameter
    ''' <summary>
    ''' スタンプ
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CStamp

#Region "Fields"

        ''' <summary>
        ''' Every string setting starts as an empty string rather than Nothing. This lets Equals
        ''' call .Equals on each field without a null check, provided no caller assigns Nothing
        ''' through a property.
        ''' </summary>
        Private myEnable As String = ""
        Private myOnly1stPage As String = ""
        Private myTypeSelect As String = ""
        Private myType As String = ""
        Private myDownloadFileID As String = ""
        Private myPosition As String = ""
        ''' <summary>
        ''' Created together with the stamp so Copy, Equals and SetDefault can call into it
        ''' directly. Assigning through PositionAdjust stores the given instance itself rather than
        ''' a clone.
        ''' </summary>
        Private myPositionAdjust As New CPositionAdjust
        Private myCharacterSize As String = ""
        Private myColor As String = ""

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

        Public Property TypeSelect() As String
            Get
                Return myTypeSelect
            End Get
            Set(ByVal value As String)
                myTypeSelect = value
            End Set
        End Property

        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        Public Property DownloadFileID() As String
            Get
                Return myDownloadFileID
            End Get
            Set(ByVal value As String)
                myDownloadFileID = value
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

        Public Property PositionAdjust() As CPositionAdjust
            Get
                Return myPositionAdjust
            End Get
            Set(ByVal value As CPositionAdjust)
                myPositionAdjust = value
            End Set
        End Property

        Public Property CharacterSize() As String
            Get
                Return myCharacterSize
            End Get
            Set(ByVal value As String)
                myCharacterSize = value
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

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The string fields are copied by reference, which is enough because strings are
        ''' immutable. Only PositionAdjust is a mutable object, so it is cloned through its own
        ''' Copy. As a result, changing the copy's adjustment does not reach this instance.
        ''' </summary>
        Public Function Copy() As CStamp
            Dim Obj As New CStamp
            With Obj
                .Enable = Me.Enable
                .Only1stPage = Me.Only1stPage
                .TypeSelect = Me.TypeSelect
                .Type = Me.Type
                .DownloadFileID = Me.DownloadFileID
                .Position = Me.Position
                .PositionAdjust = Me.PositionAdjust.Copy()
                .CharacterSize = Me.CharacterSize
                .Color = Me.Color
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares field by field in declaration order and returns False at the first mismatch.
        ''' String.Equals is ordinal and case-sensitive, so "ON" and "on" differ. objInfo must not
        ''' be Nothing, and neither may any string field of this instance, or the call throws
        ''' NullReferenceException.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CStamp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Only1stPage.Equals(.Only1stPage) Then Return False
                If Not Me.TypeSelect.Equals(.TypeSelect) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.DownloadFileID.Equals(.DownloadFileID) Then Return False
                If Not Me.Position.Equals(.Position) Then Return False
                ' The nested adjustment is judged by CPositionAdjust's own Equals, not by
                ' reference.
                If Not Me.PositionAdjust.Equals(.PositionAdjust) Then Return False
                If Not Me.CharacterSize.Equals(.CharacterSize) Then Return False
                If Not Me.Color.Equals(.Color) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets in place instead of replacing objects. The existing CPositionAdjust is cleared
        ''' through its own SetDefault, so any reference to it obtained earlier from PositionAdjust
        ''' sees the reset values.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ""
            myOnly1stPage = ""
            myTypeSelect = ""
            myType = ""
            myDownloadFileID = ""
            myPosition = ""
            myPositionAdjust.SetDefault()
            myCharacterSize = ""
            myColor = ""
        End Sub

#End Region

    End Class
End Namespace
