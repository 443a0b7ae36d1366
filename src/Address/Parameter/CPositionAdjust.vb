' Holds a horizontal and a vertical adjustment, both of type Common.CCommonHorizontal, and is
' written to XML as the PositionAdjust type. Copy, Equals and SetDefault each pass the work to the
' two nested objects, horizontal first, so the class adds no rules of its own beyond needing both
' objects to exist, which the constructor ensures.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPositionAdjust  Parameter
  '   機能概要　：　CPositionAdjustパラメータクラス

  '   備 考    ：　public フィールド・メソッド
  '********************************************************
  '>> FieldList list
  'myHorizontal
  'myVertical
  '<< FieldList list
  '********************************************************
  '************************************************************************************************** 

  <XmlType(TypeName := "PositionAdjust")> _
   Public Class CPositionAdjust

    '' フィールド
    '--- 読込・書込データ
    Private myHorizontal As Common.CCommonHorizontal
    ''' <summary>
    ''' Vertical uses the same CCommonHorizontal type as Horizontal.
    ''' </summary>
    Private myVertical As Common.CCommonHorizontal

    '' プロパティ
    Public Property Horizontal() As Common.CCommonHorizontal
      Get
        Return myHorizontal
      End Get
      Set(ByVal Value As Common.CCommonHorizontal)
        myHorizontal = Value
      End Set
    End Property

    Public Property Vertical() As Common.CCommonHorizontal
      Get
        Return myVertical
      End Get
      Set(ByVal Value As Common.CCommonHorizontal)
        myVertical = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      myHorizontal = New Common.CCommonHorizontal()
      myVertical = New Common.CCommonHorizontal()
    End Sub

    '' メソッド
    Public Function Copy() As CPositionAdjust
      Copy = New CPositionAdjust
      With Copy
        ' Each nested object is taken through its own Copy rather than by sharing the reference.
        .Horizontal = Horizontal.Copy
        .Vertical = Vertical.Copy
      End With
    End Function

    Public Function Equals(ByVal objInfo As CPositionAdjust) As Boolean
      Dim compInfo As CPositionAdjust
      compInfo = objInfo
      ' Stops at the horizontal check if it fails; objInfo must not be Nothing.
      If (Horizontal.Equals(compInfo.Horizontal) = False) Then
        Equals = False
        Exit Function
      End If
      If (Vertical.Equals(compInfo.Vertical) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    '初期値設定関数　追加
    Public Sub SetDefault()
      ' Resets the existing objects in place, so they must already exist; objects replaced through
      ' the setters are the ones reset.
      myHorizontal.SetDefault()
      myVertical.SetDefault()
    End Sub

  End Class

End Namespace
