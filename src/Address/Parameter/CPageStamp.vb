' Holds page stamp settings that are written to XML as the PageStamp type: an enable flag kept as
' text, a stamp type, start page and chapter kept as text, a position, a nested CPositionAdjust,
' three insertion rules, and colour, point size and typeface. Most values are meant to come from
' the constants declared below. The constructor and SetDefault apply the same defaults, but
' SetDefault resets the existing CPositionAdjust in place instead of creating one. Copy duplicates
' all twelve values, and Equals checks the same twelve in declaration order, reading the enable
' flag as a Boolean.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPageStamp  Parameter
  '   機能概要　：　CPageStampパラメータクラス

  '   備 考    ：　public フィールド・メソッド
  '********************************************************
  '>> FieldList list
  'myEnable
  'myType
  'myStartPage
  'myStartChapter
  'myPosition
  'myPositionAdjust
  'myStampCover
  'myStampCopyInsert
  'myStampBlankPageInsert
  'myColor
  'myCharacterPoint
  'myCharacterType
  '<< FieldList list
  '********************************************************
  '************************************************************************************************** 

  <XmlType(TypeName := "PageStamp")> _
   Public Class CPageStamp

    '' フィールド
    '--- 読込・書込データ
    Private myEnable As String
    ''' <summary>
    ''' Holds one of the values "Page1" to "Page5" given by the ComDatePage constants.
    ''' </summary>
    Private myType As String
    ''' <summary>
    ''' Start page and start chapter are kept as text with default "1"; nothing here parses or
    ''' range-checks them, and Equals compares them as strings, so "1" and "01" differ.
    ''' </summary>
    Private myStartPage As String
    Private myStartChapter As String
    Private myPosition As String
    ''' <summary>
    ''' Created by the constructor, because Copy, Equals and SetDefault call into it without
    ''' checking for Nothing.
    ''' </summary>
    Private myPositionAdjust As CPositionAdjust
    ''' <summary>
    ''' StampCover takes On, FrontOff or None, while the two insertion rules below take On, Off or
    ''' Skip.
    ''' </summary>
    Private myStampCover As String
    Private myStampCopyInsert As String
    Private myStampBlankPageInsert As String
    Private myColor As String
    ''' <summary>
    ''' The point size is stored as a constant's text such as "Point10", not as a number.
    ''' </summary>
    Private myCharacterPoint As String
    Private myCharacterType As String
    '' Define Constant
    'Type
    Public Const ComDatePage1 As String = "Page1"
    Public Const ComDatePage2 As String = "Page2"
    Public Const ComDatePage3 As String = "Page3"
    Public Const ComDatePage4 As String = "Page4"
    Public Const ComDatePage5 As String = "Page5"
    'Position
    Public Const ComPositionLeftTop As String = "LeftTop"
    Public Const ComPositionCenterTop As String = "CenterTop"
    Public Const ComPositionRightTop As String = "RightTop"
    Public Const ComPositionLeftCenter As String = "LeftCenter"
    Public Const ComPositionCenterCenter As String = "CenterCenter"
    Public Const ComPositionRightCenter As String = "RightCenter"
    Public Const ComPositionLeftBottom As String = "LeftBottom"
    Public Const ComPositionCenterBottom As String = "CenterBottom"
    Public Const ComPositionRightBottom As String = "RightBottom"
    'StampCover
    Public Const ComStampCoverOn As String = "On"
    Public Const ComStampCoverFrontOff As String = "FrontOff"
    Public Const ComStampCoverNone As String = "None"
    'StampCopyInsert
    Public Const ComStampCopyInsertOn As String = "On"
    Public Const ComStampCopyInsertOff As String = "Off"
    Public Const ComStampCopyInsertSkip As String = "Skip"
    'StampBlankPageInsert
    Public Const ComStampBlankPageInsertOn As String = "On"
    Public Const ComStampBlankPageInsertOff As String = "Off"
    Public Const ComStampBlankPageInsertSkip As String = "Skip"
    'Color
    Public Const ComColorRed As String = "Red"
    Public Const ComColorBlue As String = "Blue"
    Public Const ComColorGreen As String = "Green"
    Public Const ComColorYellow As String = "Yellow"
    Public Const ComColorCyan As String = "Cyan"
    Public Const ComColorMagenta As String = "Magenta"
    Public Const ComColorBlack As String = "Black"
    'CharacterPoint
    Public Const ComCharacterSizePoint8 As String = "Point8"
    Public Const ComCharacterSizePoint10 As String = "Point10"
    Public Const ComCharacterSizePoint12 As String = "Point12"
    Public Const ComCharacterSizePoint14 As String = "Point14"
    'CharacterType
    Public Const CHARACTERTYPE_SERIF As String = "Serif"
    Public Const CHARACTERTYPE_SUNSERIF As String = "SunSerif"

    '' プロパティ
    Public Property Enable() As String
      Get
        ' The constructor and SetDefault store Boolean False here, which becomes the text "False".
        Return myEnable
      End Get
      Set(ByVal Value As String)
        myEnable = Value
      End Set
    End Property

    Public Property Type() As String
      Get
        Return myType
      End Get
      Set(ByVal Value As String)
        myType = Value
      End Set
    End Property

    Public Property StartPage() As String
      Get
        Return myStartPage
      End Get
      Set(ByVal Value As String)
        myStartPage = Value
      End Set
    End Property

    Public Property StartChapter() As String
      Get
        Return myStartChapter
      End Get
      Set(ByVal Value As String)
        myStartChapter = Value
      End Set
    End Property

    Public Property Position() As String
      Get
        Return myPosition
      End Get
      Set(ByVal Value As String)
        myPosition = Value
      End Set
    End Property

    ''' <summary>
    ''' Replacing this object through the setter means a later SetDefault resets the new object, not
    ''' the one the constructor made.
    ''' </summary>
    Public Property PositionAdjust() As CPositionAdjust
      Get
        Return myPositionAdjust
      End Get
      Set(ByVal Value As CPositionAdjust)
        myPositionAdjust = Value
      End Set
    End Property

    Public Property StampCover() As String
      Get
        Return myStampCover
      End Get
      Set(ByVal Value As String)
        myStampCover = Value
      End Set
    End Property

    Public Property StampCopyInsert() As String
      Get
        Return myStampCopyInsert
      End Get
      Set(ByVal Value As String)
        myStampCopyInsert = Value
      End Set
    End Property

    Public Property StampBlankPageInsert() As String
      Get
        Return myStampBlankPageInsert
      End Get
      Set(ByVal Value As String)
        myStampBlankPageInsert = Value
      End Set
    End Property

    Public Property Color() As String
      Get
        Return myColor
      End Get
      Set(ByVal Value As String)
        myColor = Value
      End Set
    End Property

    Public Property CharacterPoint() As String
      Get
        Return myCharacterPoint
      End Get
      Set(ByVal Value As String)
        myCharacterPoint = Value
      End Set
    End Property

    Public Property CharacterType() As String
      Get
        Return myCharacterType
      End Get
      Set(ByVal Value As String)
        myCharacterType = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      ' False is stored as the text "False"; the CPositionAdjust created here is the one
      ' SetDefault later resets.
      myEnable = False
      myType = ComDatePage1
      myStartPage = "1"
      myStartChapter = "1"
      myPosition = ComPositionCenterBottom
      myPositionAdjust = New CPositionAdjust()
      myStampCover = ComStampCoverOn
      myStampCopyInsert = ComStampCopyInsertOn
      myStampBlankPageInsert = ComStampBlankPageInsertOn
      myColor = ComColorBlack
      myCharacterPoint = ComCharacterSizePoint10
      myCharacterType = CHARACTERTYPE_SERIF
    End Sub

    '' メソッド
    Public Function Copy() As CPageStamp
      Copy = New CPageStamp
      With Copy
        .Enable = Enable
        .Type = Type
        .StartPage = StartPage
        .StartChapter = StartChapter
        .Position = Position
        ' The nested adjustment goes through CPositionAdjust.Copy, which in turn copies its
        ' Horizontal and Vertical, so the result does not reuse this instance's CPositionAdjust.
        .PositionAdjust = PositionAdjust.Copy
        .StampCover = StampCover
        .StampCopyInsert = StampCopyInsert
        .StampBlankPageInsert = StampBlankPageInsert
        .Color = Color
        .CharacterPoint = CharacterPoint
        .CharacterType = CharacterType
      End With
    End Function

    ''' <summary>
    ''' Stops at the first mismatch; objInfo and each string and nested value on this instance must
    ''' not be Nothing, since every check calls Equals on them.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CPageStamp) As Boolean
      Dim compInfo As CPageStamp
      compInfo = objInfo
      ' The enable flags are converted to Boolean through IsEnable, so "False" and "false" match;
      ' text that is not a Boolean value raises InvalidCastException.
      If (IsEnable.Equals(compInfo.IsEnable) = False) Then
        Equals = False
        Exit Function
      End If
      ' The remaining string checks are ordinal and case-sensitive, so a Color of "black" does not
      ' equal ComColorBlack ("Black").
      If (Type.Equals(compInfo.Type) = False) Then
        Equals = False
        Exit Function
      End If
      If (StartPage.Equals(compInfo.StartPage) = False) Then
        Equals = False
        Exit Function
      End If
      If (StartChapter.Equals(compInfo.StartChapter) = False) Then
        Equals = False
        Exit Function
      End If
      If (Position.Equals(compInfo.Position) = False) Then
        Equals = False
        Exit Function
      End If
      ' Delegates to CPositionAdjust.Equals, which compares Horizontal and then Vertical.
      If (PositionAdjust.Equals(compInfo.PositionAdjust) = False) Then
        Equals = False
        Exit Function
      End If
      If (StampCover.Equals(compInfo.StampCover) = False) Then
        Equals = False
        Exit Function
      End If
      If (StampCopyInsert.Equals(compInfo.StampCopyInsert) = False) Then
        Equals = False
        Exit Function
      End If
      If (StampBlankPageInsert.Equals(compInfo.StampBlankPageInsert) = False) Then
        Equals = False
        Exit Function
      End If
      If (Color.Equals(compInfo.Color) = False) Then
        Equals = False
        Exit Function
      End If
      If (CharacterPoint.Equals(compInfo.CharacterPoint) = False) Then
        Equals = False
        Exit Function
      End If
      If (CharacterType.Equals(compInfo.CharacterType) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    '初期値設定関数　追加
    Public Sub SetDefault()
      ' Produces the same values as the constructor: "False", Page1, start page and chapter "1",
      ' CenterBottom, On for the three insertion rules, Black, Point10 and Serif.
      myEnable = False
      myType = ComDatePage1
      myStartPage = "1"
      myStartChapter = "1"
      myPosition = ComPositionCenterBottom
      ' Resets the existing nested object rather than creating a new one, so references obtained
      ' earlier through PositionAdjust see the reset.
      myPositionAdjust.SetDefault()
      myStampCover = ComStampCoverOn
      myStampCopyInsert = ComStampCopyInsertOn
      myStampBlankPageInsert = ComStampBlankPageInsertOn
      myColor = ComColorBlack
      myCharacterPoint = ComCharacterSizePoint10
      myCharacterType = CHARACTERTYPE_SERIF
    End Sub

    ''' <summary>
    ''' XmlIgnore keeps this Boolean view of myEnable out of the XML, where the Enable text property
    ''' already carries the value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsEnable() As Boolean
      Get
        Return myEnable
      End Get
      Set(ByVal Value As Boolean)
        myEnable = Value
      End Set
    End Property

  End Class

End Namespace
