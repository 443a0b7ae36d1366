' Groups common print settings for the PrintCommon XML type: copy count, paper source and duplex
' mode as text, plus a nested COutputTrayInfo and CSort. The constructor starts the strings empty
' and creates both nested objects, which Copy and Equals then reach through their own Copy and
' Equals methods. There is no SetDefault here, so the empty values stay until a caller or the XML
' sets them.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CPrintCommon  Parameter
  '   機能概要　：　CPrintCommonパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(TypeName := "PrintCommon")> _
  Public Class CPrintCommon

    '' フィールド
    '--- 読込・書込データ
    Private myCopies As String
    Private myPaperSource As String
    Private myOutputTrayInfo As COutputTrayInfo
    Private myDuplexMode As String
    Private mySort As CSort

    '' プロパティ
    Public Property Copies() As String
      Get
        Return myCopies
      End Get
      Set(ByVal Value As String)
        myCopies = Value
      End Set
    End Property

    Public Property PaperSource() As String
      Get
        Return myPaperSource
      End Get
      Set(ByVal Value As String)
        myPaperSource = Value
      End Set
    End Property

    Public Property OutputTrayInfo() As COutputTrayInfo
      Get
        Return myOutputTrayInfo
      End Get
      Set(ByVal Value As COutputTrayInfo)
        myOutputTrayInfo = Value
      End Set
    End Property

    Public Property DuplexMode() As String
      Get
        Return myDuplexMode
      End Get
      Set(ByVal Value As String)
        myDuplexMode = Value
      End Set
    End Property

    Public Property Sort() As CSort
      Get
        Return mySort
      End Get
      Set(ByVal Value As CSort)
        mySort = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      myCopies = ""
      myPaperSource = ""
      myOutputTrayInfo = New COutputTrayInfo()
      myDuplexMode = ""
      mySort = New CSort()
    End Sub

    '' Copy
    Public Function Copy() As CPrintCommon
      Copy = New CPrintCommon
      With Copy
        .Copies = Copies
        .PaperSource = PaperSource
        ' The tray info comes back as a new COutputTrayInfo and the sort through CSort.Copy,
        ' rather than by sharing this instance's references.
        .OutputTrayInfo = OutputTrayInfo.Copy()
        .DuplexMode = DuplexMode
        .Sort = Sort.Copy()
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As CPrintCommon) As Boolean
      Dim compInfo As CPrintCommon
      compInfo = objInfo
      ' The copy count is kept as text, so "2" and "02" count as different here; objInfo must not
      ' be Nothing.
      If (Copies.Equals(compInfo.Copies) = False) Then
        Equals = False
        Exit Function
      End If
      If (PaperSource.Equals(compInfo.PaperSource) = False) Then
        Equals = False
        Exit Function
      End If
      ' Delegates to COutputTrayInfo.Equals, which compares its auto text and tray ID
      ' case-sensitively.
      If (OutputTrayInfo.Equals(compInfo.OutputTrayInfo) = False) Then
        Equals = False
        Exit Function
      End If
      If (DuplexMode.Equals(compInfo.DuplexMode) = False) Then
        Equals = False
        Exit Function
      End If
      If (Sort.Equals(compInfo.Sort) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

  End Class

End Namespace
