' Holds a document size setting that is written to XML as the OriginalSize type. It keeps an auto
' flag as text, a size code drawn from the SizeCode_ constants, a nested CCommonDimension and a
' feed direction drawn from the FeedDirection_ constants. The constructor leaves the size code and
' feed direction empty, while SetDefault fills in A3 and Sef and resets the nested dimension in
' place. Copy builds a new instance and Equals compares the same four values in order, reading the
' auto flag as a Boolean. AutoInfo and IsAutoInfo both read and write one field, and only the
' string view is written to XML.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　COriginalSize  Parameter
  '   機能概要　：　COriginalSizeパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '            ：   フィールド
  '               myAutoInfo (読込・書込データ)       String
  '               mySizeCode (読込・書込データ)       String
  '               myDimension (読込・書込データ)      CDimension2
  '               myFeedDirection (読込・書込データ)  String

  '************************************************************************************************** 


  <XmlType(TypeName := "OriginalSize")> _
   Public Class COriginalSize
    '' フィールド
    '--- 読込・書込データ
    Private myAutoInfo As String
    ''' <summary>
    ''' Holds one of the SizeCode_ values, but nothing here checks an assigned value against that
    ''' list, so any string round-trips through XML.
    ''' </summary>
    Private mySizeCode As String
    ''' <summary>
    ''' Created by the constructor, because Copy, Equals and SetDefault call into it without
    ''' checking for Nothing.
    ''' </summary>
    Private myDimension As Common.CCommonDimension
    ''' <summary>
    ''' Holds "Sef" or "Lef" from the constants below, and stays empty until SetDefault or a caller
    ''' sets it.
    ''' </summary>
    Private myFeedDirection As String

    '' Define Constant
    Public Const FeedDirection_SEF As String = "Sef"
    Public Const FeedDirection_LEF As String = "Lef"
    ''' <summary>
    ''' The SizeCode_ values are the exact text stored in SizeCode; Equals compares them
    ''' case-sensitively, so callers should use these constants rather than retype the strings.
    ''' </summary>
    Public Const SizeCode_A3 As String = "A3"
    Public Const SizeCode_B4 As String = "B4"
    Public Const SizeCode_A4 As String = "A4"
    Public Const SizeCode_B5 As String = "B5"
    Public Const SizeCode_A5 As String = "A5"
    Public Const SizeCode_B6 As String = "B6"
    Public Const SizeCode_A6 As String = "A6"
    Public Const SizeCode_Fls1 As String = "Fls1"
    Public Const SizeCode_Fls2 As String = "Fls2"
    Public Const SizeCode_Fls3 As String = "Fls3"
    Public Const SizeCode_Fls4 As String = "Fls4"
    Public Const SizeCode_Fls5 As String = "Fls5"
    Public Const SizeCode_Fls6 As String = "Fls6"
    Public Const SizeCode_In11x17 As String = "In11x17"
    Public Const SizeCode_In8_1_2x14 As String = "In8_1_2x14"
    Public Const SizeCode_In8_1_2x11 As String = "In8_1_2x11"
    Public Const SizeCode_In7_1_4x10_1_2 As String = "In7_1_4x10_1_2"
    Public Const SizeCode_In5_1_2x8_1_2 As String = "In5_1_2x8_1_2"
    Public Const SizeCode_JapanesePostCard As String = "JapanesePostCard"
    Public Const SizeCode_PostCard4x6 As String = "PostCard4x6"
    Public Const SizeCode_A3Wide As String = "A3Wide"
    Public Const SizeCode_A4Wide As String = "A4Wide"
    Public Const SizeCode_A5Wide As String = "A5Wide"
    Public Const SizeCode_B4Wide As String = "B4Wide"
    Public Const SizeCode_B5Wide As String = "B5Wide"
    Public Const SizeCode_In11x17Wide As String = "In11x17Wide"
    Public Const SizeCode_In8_1_2x11Wide As String = "In8_1_2x11Wide"
    Public Const SizeCode_In5_1_2x8_1_2Wide As String = "In5_1_2x8_1_2Wide"
    Public Const SizeCode_11x15 As String = "11x15"
    Public Const SizeCode_11x14 As String = "11x14"
    Public Const SizeCode_8K_1 As String = "8K_1"
    Public Const SizeCode_8K_2 As String = "8K_2"
    Public Const SizeCode_8K_3 As String = "8K_3"
    Public Const SizeCode_8K_4 As String = "8K_4"
    Public Const SizeCode_8K_5 As String = "8K_5"
    Public Const SizeCode_16K_1 As String = "16K_1"
    Public Const SizeCode_16K_2 As String = "16K_2"
    Public Const SizeCode_16K_3 As String = "16K_3"
    Public Const SizeCode_16K_4 As String = "16K_4"
    Public Const SizeCode_16K_5 As String = "16K_5"
    Public Const SizeCode_PhotoE As String = "PhotoE"
    Public Const SizeCode_PhotoL As String = "PhotoL"
    Public Const SizeCode_9x13 As String = "9x13"
    Public Const SizeCode_10x15 As String = "10x15"
    Public Const SizeCode_13x18 As String = "13x18"
    Public Const SizeCode_In4x6 As String = "In4x6"
    Public Const SizeCode_In3x5 As String = "In3x5"
    Public Const SizeCode_In225x325 As String = "In225x325"
    Public Const SizeCode_A3Index As String = "A3Index"
    Public Const SizeCode_A4Index As String = "A4Index"
    Public Const SizeCode_B4Index As String = "B4Index"
    Public Const SizeCode_B5Index As String = "B5Index"
    Public Const SizeCode_In8_1_2x14Index As String = "In8_1_2x14Index"
    Public Const SizeCode_In8_1_2x11Index As String = "In8_1_2x11Index"
    Public Const SizeCode_EnvB5 As String = "EnvB5"
    Public Const SizeCode_EnvCom10 As String = "EnvCom10"
    Public Const SizeCode_EnvC5 As String = "EnvC5"
    Public Const SizeCode_EnvDL As String = "EnvDL"
    Public Const SizeCode_EnvMonarch As String = "EnvMonarch"
    Public Const SizeCode_In12x18 As String = "In12x18"
    Public Const SizeCode_Unknown As String = "Unknown"
    Public Const SizeCode_Custom As String = "Custom"
    Public Const SizeCode_Item16K_3 As String = "Item16K_3"
    Public Const SizeCode_In8_1_2x13_1_2 As String = "In8_1_2x13_1_2"
    Public Const SizeCode_B5_ISO As String = "B5(ISO)"
    Public Const SizeCode_kai16 As String = "kai16"
    Public Const SizeCode_kai32 As String = "kai32"
    Public Const SizeCode_GovermentLetter As String = "GovernmentLetter"
    Public Const SizeCode_GovermentLegal As String = "GovernmentLegal"
    Public Const SizeCode_Folio As String = "Folio"
    Public Const SizeCode_SPFolio As String = "SPFolio"
    Public Const SizeCode_UKQuarto As String = "UKQuarto"
    Public Const SizeCode_Foolscap As String = "Foolscap"
    Public Const SizeCode_In8_1_8x13_1_4 As String = "In8_1_8x13_1_4"
    Public Const SizeCode_JapanesePostCard_D As String = "JapanesePostCard-D"
    Public Const SizeCode_eSize As String = "eSize"
    Public Const SizeCode_lSize As String = "lSize"
    Public Const SizeCode_9x13cm As String = "9x13cm"
    Public Const SizeCode_13x18cm As String = "13x18cm"
    Public Const SizeCode_Letter_Legal As String = "Letter_Legal"

    '' プロパティ
    <XmlElement(ElementName := "Auto")> _
    Public Property AutoInfo() As String
      Get
        ' The constructor and SetDefault store Boolean True here, which Visual Basic converts to
        ' the text "True".
        Return myAutoInfo
      End Get
      Set(ByVal Value As String)
        myAutoInfo = Value
      End Set
    End Property

    Public Property SizeCode() As String
      Get
        Return mySizeCode
      End Get
      Set(ByVal Value As String)
        mySizeCode = Value
      End Set
    End Property

    ''' <summary>
    ''' The XML element for this property is named Dimension2, so documents must use that name for
    ''' the nested size to be read back.
    ''' </summary>
    <XmlElement(ElementName := "Dimension2")> _
    Public Property Dimension() As Common.CCommonDimension
      Get
        Return myDimension
      End Get
      Set(ByVal Value As Common.CCommonDimension)
        myDimension = Value
      End Set
    End Property

    Public Property FeedDirection() As String
      Get
        Return myFeedDirection
      End Get
      Set(ByVal Value As String)
        myFeedDirection = Value
      End Set
    End Property


    '' デフォルトコンストラクタ
    Public Sub New()
      ' True is stored as the text "True", which IsAutoInfo can convert back; the size code and
      ' feed direction start empty, unlike after SetDefault.
      myAutoInfo = True
      mySizeCode = ""
      myDimension = New Common.CCommonDimension()
      myFeedDirection = ""
    End Sub

    '' メソッド
    Public Function Copy() As COriginalSize
      Copy = New COriginalSize
      With Copy
        .AutoInfo = AutoInfo
        .SizeCode = SizeCode
        ' The dimension goes through CCommonDimension.Copy rather than a reference assignment,
        ' while the strings are assigned directly, which is enough because .NET strings are
        ' immutable.
        .Dimension = Dimension.Copy()
        .FeedDirection = FeedDirection
      End With
    End Function

    ''' <summary>
    ''' Returns False at the first differing value, in the order auto flag, size code, dimension,
    ''' feed direction; objInfo and this instance's SizeCode, Dimension and FeedDirection must not
    ''' be Nothing, since each check calls a method on them.
    ''' </summary>
    Public Function Equals(ByVal objInfo As COriginalSize) As Boolean
      Dim compInfo As COriginalSize
      compInfo = objInfo
      ' Both flags are converted to Boolean first, so "True" and "true" match; text that does not
      ' parse as a Boolean raises InvalidCastException here.
      If (IsAutoInfo.Equals(compInfo.IsAutoInfo) = False) Then
        Equals = False
        Exit Function
      End If
      ' Size code and feed direction use ordinal, case-sensitive String.Equals, so "a3" does not
      ' match SizeCode_A3.
      If (SizeCode.Equals(compInfo.SizeCode) = False) Then
        Equals = False
        Exit Function
      End If
      If (Dimension.Equals(compInfo.Dimension) = False) Then
        Equals = False
        Exit Function
      End If
      If (FeedDirection.Equals(compInfo.FeedDirection) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    '初期値設定関数　追加
    Public Sub SetDefault()
      myAutoInfo = True
      ' After SetDefault the values are "True", "A3", the dimension's own defaults and "Sef".
      mySizeCode = SizeCode_A3
      ' Resets the existing dimension object instead of replacing it, so any caller holding the
      ' Dimension reference sees the reset values.
      myDimension.SetDefault()
      myFeedDirection = FeedDirection_SEF
    End Sub

    ''' <summary>
    ''' XmlIgnore keeps this Boolean view out of the XML, since AutoInfo already writes the same
    ''' field as the Auto element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsAutoInfo() As Boolean
      Get
        Return myAutoInfo
      End Get
      Set(ByVal Value As Boolean)
        myAutoInfo = Value
      End Set
    End Property

  End Class

End Namespace
