' Bundles a print configuration for the PrintConfiguration XML type out of three nested objects,
' CPrintCommon, CFinishing and CTextPrintInfo, each created by the constructor. Copy and Equals
' pass straight through to the matching methods of the three parts in that order, with Equals
' stopping at the first part that differs. SetDefault resets only the text print part, and the
' common and finishing parts keep what they hold.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPrintConfiguration  Parameter
  '   機能概要　：　CPrintConfigurationパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(TypeName := "PrintConfiguration")> _
  Public Class CPrintConfiguration

    '' フィールド
    '--- 読込・書込データ
    Private myPrintCommon As CPrintCommon
    Private myFinishing As CFinishing
    Private myTextPrintInfo As CTextPrintInfo

    '' プロパティ
    Public Property PrintCommon() As CPrintCommon
      Get
        Return myPrintCommon
      End Get
      Set(ByVal Value As CPrintCommon)
        myPrintCommon = Value
      End Set
    End Property

    Public Property Finishing() As CFinishing
      Get
        Return myFinishing
      End Get
      Set(ByVal Value As CFinishing)
        myFinishing = Value
      End Set
    End Property

    Public Property TextPrintInfo() As CTextPrintInfo
      Get
        Return myTextPrintInfo
      End Get
      Set(ByVal Value As CTextPrintInfo)
        myTextPrintInfo = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      myPrintCommon = New CPrintCommon()
      myFinishing = New CFinishing()
      myTextPrintInfo = New CTextPrintInfo()
    End Sub

    '' Copy
    Public Function Copy() As CPrintConfiguration
      Copy = New CPrintConfiguration
      With Copy
        ' Each part is copied through its own Copy, so the result holds its own objects rather
        ' than this instance's references.
        .PrintCommon = PrintCommon.Copy()
        .Finishing = Finishing.Copy()
        .TextPrintInfo = TextPrintInfo.Copy()
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As CPrintConfiguration) As Boolean
      Dim compInfo As CPrintConfiguration
      compInfo = objInfo
      ' Each part must not be Nothing on either side, since its Equals is called on this
      ' instance's part and receives the other's.
      If (PrintCommon.Equals(compInfo.PrintCommon) = False) Then
        Equals = False
        Exit Function
      End If
      If (Finishing.Equals(compInfo.Finishing) = False) Then
        Equals = False
        Exit Function
      End If
      If (TextPrintInfo.Equals(compInfo.TextPrintInfo) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    '初期値設定関数　追加
    Public Sub SetDefault()
      ' CPrintCommon has no SetDefault, and neither it nor the finishing part is reset by this
      ' call.
      myTextPrintInfo.SetDefault()
    End Sub

  End Class

End Namespace
