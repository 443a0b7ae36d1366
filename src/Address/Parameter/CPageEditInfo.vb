' Gives an XML type with no data of its own. Its XmlType attribute sets a namespace but no type
' name, so it serializes under its class name in that namespace; Copy returns a new empty instance
' and Equals returns True without comparing anything.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPageEditInfo  Parameter
  '   機能概要　：　CPageEditInfoパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(Namespace := "DataObjectV511s.Device.Address.Parameter")> _
  Public Class CPageEditInfo

    '' デフォルトコンストラクタ
    Public Sub New()
    End Sub

    '' Copy
    Public Function Copy() As CPageEditInfo
      Copy = New CPageEditInfo
      With Copy
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As CPageEditInfo) As Boolean
      Dim compInfo As CPageEditInfo
      compInfo = objInfo
      Equals = True
    End Function

  End Class

End Namespace
