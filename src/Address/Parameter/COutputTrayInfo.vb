' Holds an output tray choice as two strings, an auto setting and a tray ID, written to XML as the
' OutputTrayInfo type. The constructor starts both empty, and Copy and Equals treat both values as
' plain text.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　COutputTrayInfo  Parameter
  '   機能概要　：　COutputTrayInfoパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(TypeName := "OutputTrayInfo")> _
  Public Class COutputTrayInfo

    '' フィールド
    '--- 読込・書込データ
    Private myAuto As String
    Private myOutputTrayID As String

    '' プロパティ
    Public Property AutoInfo() As String
      Get
        Return myAuto
      End Get
      Set(ByVal Value As String)
        myAuto = Value
      End Set
    End Property

    Public Property OutputTrayID() As String
      Get
        Return myOutputTrayID
      End Get
      Set(ByVal Value As String)
        myOutputTrayID = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      myAuto = ""
      myOutputTrayID = ""
    End Sub

    '' Copy
    Public Function Copy() As COutputTrayInfo
      ' Both fields are strings, so assigning them gives a full copy.
      Copy = New COutputTrayInfo
      With Copy
        .AutoInfo = AutoInfo
        .OutputTrayID = OutputTrayID
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As COutputTrayInfo) As Boolean
      Dim compInfo As COutputTrayInfo
      compInfo = objInfo
      ' AutoInfo is compared here as text with case-sensitive String.Equals, not as a Boolean;
      ' objInfo and both values on this instance must not be Nothing.
      If (AutoInfo.Equals(compInfo.AutoInfo) = False) Then
        Equals = False
        Exit Function
      End If
      If (OutputTrayID.Equals(compInfo.OutputTrayID) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

  End Class

End Namespace
