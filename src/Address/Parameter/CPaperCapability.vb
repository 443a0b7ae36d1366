' Holds three flags named FaxOriginalWidth1 to FaxOriginalWidth3, each stored as text but given
' Boolean values, and written to XML as the PaperCapability type through the string properties.
' The Is properties give Boolean views of the same three fields and are left out of the XML. The
' constructor and SetDefault both set the first flag to "True" and the other two to "False". Copy
' copies the three strings, and Equals compares them without regard to case.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPaperCapability  Parameter
  '   機能概要　：　CPaperCapabilityパラメータクラス

  '   備 考    ：　public フィールド・メソッド
  '********************************************************
  '>> FieldList list
  'myFaxOriginalWidth1
  'myFaxOriginalWidth2
  'myFaxOriginalWidth3
  '<< FieldList list
  '********************************************************
  '************************************************************************************************** 

  <XmlType(TypeName := "PaperCapability")> _
   Public Class CPaperCapability

    '' フィールド
    '--- 読込・書込データ
    Private myFaxOriginalWidth1 As String
    Private myFaxOriginalWidth2 As String
    Private myFaxOriginalWidth3 As String

    '' プロパティ
    Public Property FaxOriginalWidth1() As String
      Get
        Return myFaxOriginalWidth1
      End Get
      Set(ByVal Value As String)
        myFaxOriginalWidth1 = Value
      End Set
    End Property

    Public Property FaxOriginalWidth2() As String
      Get
        Return myFaxOriginalWidth2
      End Get
      Set(ByVal Value As String)
        myFaxOriginalWidth2 = Value
      End Set
    End Property

    Public Property FaxOriginalWidth3() As String
      Get
        Return myFaxOriginalWidth3
      End Get
      Set(ByVal Value As String)
        myFaxOriginalWidth3 = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      ' Boolean assignments to the string fields store "True" and "False", the text the Is getters
      ' convert back.
      myFaxOriginalWidth1 = True
      myFaxOriginalWidth2 = False
      myFaxOriginalWidth3 = False
    End Sub

    '' メソッド
    Public Function Copy() As CPaperCapability
      ' The three values are strings, so assigning them is a full copy.
      Copy = New CPaperCapability
      With Copy
        .FaxOriginalWidth1 = FaxOriginalWidth1
        .FaxOriginalWidth2 = FaxOriginalWidth2
        .FaxOriginalWidth3 = FaxOriginalWidth3
      End With
    End Function

    Public Function Equals(ByVal objInfo As CPaperCapability) As Boolean
      Dim compInfo As CPaperCapability
      compInfo = objInfo
      ' ToUpper makes the check case-insensitive, so "true" and "TRUE" both become "TRUE" and
      ' match; the text is not converted to Boolean, so any string is accepted, but none may be
      ' Nothing.
      If (FaxOriginalWidth1.ToUpper.Equals(compInfo.FaxOriginalWidth1.ToUpper) = False) Then
        Equals = False
        Exit Function
      End If
      If (FaxOriginalWidth2.ToUpper.Equals(compInfo.FaxOriginalWidth2.ToUpper) = False) Then
        Equals = False
        Exit Function
      End If
      If (FaxOriginalWidth3.ToUpper.Equals(compInfo.FaxOriginalWidth3.ToUpper) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    '初期値設定関数　追加
    Public Sub SetDefault()
      myFaxOriginalWidth1 = True
      myFaxOriginalWidth2 = False
      myFaxOriginalWidth3 = False
    End Sub

    ''' <summary>
    ''' XmlIgnore keeps these Boolean views out of the XML; reading one whose text is not a Boolean
    ''' value raises InvalidCastException.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsFaxOriginalWidth1() As Boolean
      Get
        Return myFaxOriginalWidth1
      End Get
      Set(ByVal Value As Boolean)
        myFaxOriginalWidth1 = Value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsFaxOriginalWidth2() As Boolean
      Get
        Return myFaxOriginalWidth2
      End Get
      Set(ByVal Value As Boolean)
        myFaxOriginalWidth2 = Value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsFaxOriginalWidth3() As Boolean
      Get
        Return myFaxOriginalWidth3
      End Get
      Set(ByVal Value As Boolean)
        myFaxOriginalWidth3 = Value
      End Set
    End Property

  End Class

End Namespace
