' Gives the Overlay XML type a class with no data, so Copy returns a new empty instance and Equals
' returns True for any argument, including Nothing, since nothing is compared.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　COverlay  Parameter
  '   機能概要　：　COverlayパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(TypeName := "Overlay")> _
  Public Class COverlay

    '' デフォルトコンストラクタ
    Public Sub New()
    End Sub

    '' Copy
    Public Function Copy() As COverlay
      Copy = New COverlay
      With Copy
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As COverlay) As Boolean
      Dim compInfo As COverlay
      compInfo = objInfo
      Equals = True
    End Function

  End Class

End Namespace
