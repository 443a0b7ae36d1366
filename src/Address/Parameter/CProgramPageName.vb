' Holds one named page entry, with index, name and an entry flag kept as text, together with an
' edit state from Common.CEnumDefine.EEditFlag. The Is functions turn the edit state and entry
' flag into answers: IsEntryByFlag is true only for an entry in a modified, appended or registered
' state, IsError for either error state, and IsExist when either holds. SetDefault clears the name
' and entry flag, and also the index and edit state when asked. Equals ignores the edit state,
' while Copy carries it over.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4

Namespace Address.Parameter

  '************************************************************************************************** 
  '　Class Name :　CProgramPageName  Parameter
  '   機能概要　：　CProgramPageNameパラメータクラス

  '   備 考    ：　public フィールド・メソッド

  '************************************************************************************************** 

  <XmlType(Namespace := "DataObjectV511s.Device.Address.Parameter")> _
  Public Class CProgramPageName

    '' フィールド
    '--- 読込・書込データ
    Private myIndex As String
    Private myName As String
    Private myEditFlag As Common.CEnumDefine.EEditFlag
    Private myEntry As String

    '' プロパティ
    Public Property Index() As String
      Get
        Return myIndex
      End Get
      Set(ByVal Value As String)
        myIndex = Value
      End Set
    End Property

    Public Property Name() As String
      Get
        Return myName
      End Get
      Set(ByVal Value As String)
        myName = Value
      End Set
    End Property

    Public Property Entry() As String
      Get
        Return myEntry
      End Get
      Set(ByVal Value As String)
        myEntry = Value
      End Set
    End Property

    Public Property EditFlag() As Common.CEnumDefine.EEditFlag
      Get
        Return myEditFlag
      End Get
      Set(ByVal Value As Common.CEnumDefine.EEditFlag)
        myEditFlag = Value
      End Set
    End Property

    '' デフォルトコンストラクタ
    Public Sub New()
      myIndex = ""
      myName = ""
      ' False is stored as the text "False", which IsEntry converts back.
      myEntry = False
      myEditFlag = Common.CEnumDefine.EEditFlag.NotRegistered
    End Sub

    '' Copy
    Public Function Copy() As CProgramPageName
      Copy = New CProgramPageName
      With Copy
        .Index = Index
        .Name = Name
        .Entry = Entry
        .EditFlag = EditFlag
      End With
    End Function

    '' Equals
    Public Function Equals(ByVal objInfo As CProgramPageName) As Boolean
      Dim compInfo As CProgramPageName
      compInfo = objInfo
      If (Index.Equals(compInfo.Index) = False) Then
        Equals = False
        Exit Function
      End If
      If (Name.Equals(compInfo.Name) = False) Then
        Equals = False
        Exit Function
      End If
      ' The entry flags are compared as Booleans; EditFlag is not compared, so two pages that
      ' differ only in edit state count as equal.
      If (IsEntry.Equals(compInfo.IsEntry) = False) Then
        Equals = False
        Exit Function
      End If
      Equals = True
    End Function

    ''' <summary>
    ''' With _DoInit False, the index and edit state are kept and only the name and entry flag are
    ''' cleared; with True, the page also returns to NotRegistered with an empty index.
    ''' </summary>
    Public Sub SetDefault(ByVal _DoInit As Boolean)
      If (_DoInit = True) Then
        myIndex = ""
        myEditFlag = Common.CEnumDefine.EEditFlag.NotRegistered
      End If
      myEntry = False
      myName = ""
    End Sub

    Public Function IsEntryByFlag() As Boolean
      Select Case EditFlag
        ' For example, EditFlag Appended with Entry "True" gives True; Deleted, NotRegistered or
        ' any other state gives False whatever the entry text.
        Case Common.CEnumDefine.EEditFlag.Modified, Common.CEnumDefine.EEditFlag.Appended, Common.CEnumDefine.EEditFlag.Registered
          If (IsEntry = True) Then
            Return True
          Else
            Return False
          End If
        Case Common.CEnumDefine.EEditFlag.Deleted
          Return False
      End Select
      Return False
    End Function

    Public Function IsEdited() As Boolean
      Select Case EditFlag
        ' Registered does not count as edited here, though IsEntryByFlag accepts it.
        Case Common.CEnumDefine.EEditFlag.Modified, Common.CEnumDefine.EEditFlag.Appended, Common.CEnumDefine.EEditFlag.Deleted
          Return True
      End Select
      Return False
    End Function

    Public Function IsError() As Boolean
      Select Case EditFlag
        Case Common.CEnumDefine.EEditFlag.OnError, Common.CEnumDefine.EEditFlag.OnErrorDuplicate
          Return True
        Case Else
          Return False
      End Select
    End Function

    Public Function IsExist() As Boolean
      IsExist = False
      ' Or evaluates both calls; the result is true for an entry in a modified, appended or
      ' registered state, or for either error state even without an entry.
      IsExist = (IsEntryByFlag() Or IsError())
    End Function

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsEntry() As Boolean
      Get
        Return myEntry
      End Get
      Set(ByVal Value As Boolean)
        myEntry = Value
      End Set
    End Property

    '' データクリア
    Public Sub ClearData()
      ' Clears only the name, leaving index, entry flag and edit state; SetDefault(False) clears
      ' the entry flag as well.
      Name = ""
    End Sub

  End Class

End Namespace
