' Describes the Active Directory domains used in user authentication: an indexed domain entry with
' an entry flag, a list of such entries, and a holder for a single domain. Each class copies and
' compares itself field by field, and the list deep-copies and compares its items position by
' position through those methods.
Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザー認証（ActiveDirectoryドメイン情報）
  ''' </summary>
  <Xml.Serialization.XmlType(TypeName:="ActiveDirectoryDomainInfo")> _
  Public Class CActiveDirectoryDomainInfo


    ''' <summary>
    ''' The defaults give a new entry the index "1", the entry flag as the text "False" and an empty
    ''' domain, so Equals can call String.Equals on each field without null checks as long as no
    ''' setter stores Nothing.
    ''' </summary>
    Private myIndex As String = "1"
    Private myEntry As String = CStr(False)
    Private myActiveDirectoryDomain As String = ""

#Region "Property"

    Public Property Index() As String
      Get
        Return myIndex
      End Get
      Set(ByVal Value As String)
        myIndex = Value
      End Set
    End Property

    ''' <summary>
    ''' Stored as text; the default is the text that CStr(False) produces.
    ''' </summary>
    Public Property Entry() As String
      Get
        Return myEntry
      End Get
      Set(ByVal Value As String)
        myEntry = Value
      End Set
    End Property

    Public Property ActiveDirectoryDomain() As String
      Get
        Return myActiveDirectoryDomain
      End Get
      Set(ByVal Value As String)
        myActiveDirectoryDomain = Value
      End Set
    End Property

#End Region '--------------------------------------------------------------- Property

#Region "Public Method"

    ''' <summary>
    ''' All three fields are immutable strings, so copying the references yields an independent
    ''' entry.
    ''' </summary>
    Public Function Copy() As CActiveDirectoryDomainInfo
      Dim ret As New CActiveDirectoryDomainInfo
      With ret
        .Index = Me.Index
        .Entry = Me.Entry
        .ActiveDirectoryDomain = Me.ActiveDirectoryDomain
      End With
      Return ret
    End Function

    ''' <summary>
    ''' String.Equals is ordinal and case-sensitive, so "Corp" and "corp" differ, and the Index and
    ''' Entry texts must match exactly as well.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CActiveDirectoryDomainInfo) As Boolean
      With objInfo
        If Me.Index.Equals(.Index) = False Then Return False
        If Me.Entry.Equals(.Entry) = False Then Return False
        If Me.ActiveDirectoryDomain.Equals(.ActiveDirectoryDomain) = False Then Return False
      End With

      Return True
    End Function

#End Region '-------------------------------------------------------- Public Method

  End Class

  ''' <summary>
  ''' ユーザー認証（ActiveDirectoryドメイン情報一覧）定義コレクション
  ''' </summary>
  <Xml.Serialization.XmlType(TypeName:="ActiveDirectoryDomainInfoList")> _
  Public Class CActiveDirectoryDomainInfoList
    Inherits CollectionBase

#Region "Public Property"

    ''' <summary>
    ''' 指定されたインデックスにある要素を取得または設定します。
    ''' </summary>
    ''' <value>インデックス</value>
    ''' <returns>list</returns>
    Default Public Property Item(ByVal index As Integer) As CActiveDirectoryDomainInfo
      Get
        ' Indexes out of range throw ArgumentOutOfRangeException from the underlying list.
        Return CType(MyBase.List(index), CActiveDirectoryDomainInfo)
      End Get
      Set(ByVal Value As CActiveDirectoryDomainInfo)
        MyBase.List(index) = Value
      End Set
    End Property

#End Region '-------------------------------------------------------- Public Property

#Region "Public Method"

    ''' <summary>
    ''' CActiveDirectoryDomainInfoオブジェクトを追加する
    ''' </summary>
    ''' <param name="value">CActiveDirectoryDomainInfoオブジェクト</param>
    ''' <returns>追加位置のインデックス</returns>
    Public Function Add(ByVal value As CActiveDirectoryDomainInfo) As Integer
      Return MyBase.List.Add(value)
    End Function

    ''' <summary>
    ''' 引数で渡されたオブジェクトがリスト内にあれば、そのインデックスを返す
    ''' </summary>
    ''' <param name="value">インデックスを調べるオブジェクト</param>
    ''' <returns>見つかったインデックス。見つからない場合は-1</returns>
    Public Function IndexOf(ByVal value As CActiveDirectoryDomainInfo) As Integer
      ' Lookup uses the list's default equality; the Equals that takes a
      ' CActiveDirectoryDomainInfo does not override Object.Equals, so only the same instance is
      ' found.
      Return MyBase.List.IndexOf(value)
    End Function

    ''' <summary>
    ''' CActiveDirectoryDomainInfoオブジェクトをcollection内の specified インデックス位置に挿入する。
    ''' </summary>
    ''' <param name="index">挿入するインデックス</param>
    ''' <param name="value">CActiveDirectoryDomainInfoオブジェクト</param>
    Public Sub Insert(ByVal index As Integer, ByVal value As CActiveDirectoryDomainInfo)
      MyBase.List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' CActiveDirectoryDomainInfoオブジェクトをcollection内から削除する
    ''' </summary>
    ''' <param name="value">CActiveDirectoryDomainInfoオブジェクト</param>
    Public Sub Remove(ByVal value As CActiveDirectoryDomainInfo)
      MyBase.List.Remove(value)
    End Sub

    ''' <summary>
    ''' CActiveDirectoryDomainInfoオブジェクトがcollectionに含まれているかを判断する
    ''' </summary>
    ''' <param name="value">CActiveDirectoryDomainInfoオブジェクト</param>
    ''' <returns>含まれている場合はTrue、それ以外はFalse</returns>
    Public Function Contains(ByVal value As CActiveDirectoryDomainInfo) As Boolean
      Return MyBase.List.Contains(value)
    End Function

    ''' <summary>
    ''' データをコピーする
    ''' </summary>
    ''' <returns>コピーされたデータ</returns>
    Public Function Copy() As CActiveDirectoryDomainInfoList
      ' Each item is duplicated with its own Copy, so the new list shares no entries with this
      ' one.
      Dim CopyData As New CActiveDirectoryDomainInfoList()
      For index As Integer = 0 To Me.Count - 1
        CopyData.Add(Item(index).Copy())
      Next
      Return CopyData
    End Function

    ''' <summary>
    ''' データを比較する
    ''' </summary>
    ''' <param name="objInfo">比較するデータ</param>
    ''' <returns>同一の場合"True"異なる場合"False"</returns>
    Public Function Equals(ByVal objInfo As CActiveDirectoryDomainInfoList) As Boolean
      ' Equal only for the same count and pairwise equal items in the same order.
      If objInfo Is Nothing Then Return False
      If objInfo.Count <> Me.Count Then Return False
      For index As Integer = 0 To Me.Count - 1
        If objInfo.Item(index).Equals(Me.Item(index)) = False Then _
          Return False

      Next
      Return True
    End Function

#End Region '-------------------------------------------------------- Public Method

  End Class

  ''' <summary>
  ''' ユーザー認証（ActiveDirectoryドメイン情報）
  ''' </summary>
  <Xml.Serialization.XmlType(TypeName:="ActiveDirectoryInfo")> _
  Public Class CActiveDirectoryInfo


    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so Equals can compare it directly.
    ''' </summary>
    Private myActiveDirectoryDomain As String = ""

#Region "Property"

    Public Property ActiveDirectoryDomain() As String
      Get
        Return myActiveDirectoryDomain
      End Get
      Set(ByVal Value As String)
        myActiveDirectoryDomain = Value
      End Set
    End Property

#End Region '--------------------------------------------------------------- Property

#Region "Public Method"

    Public Function Copy() As CActiveDirectoryInfo
      Dim ret As New CActiveDirectoryInfo
      With ret
        .ActiveDirectoryDomain = Me.ActiveDirectoryDomain
      End With
      Return ret
    End Function

    Public Function Equals(ByVal objInfo As CActiveDirectoryInfo) As Boolean
      With objInfo
        If Me.ActiveDirectoryDomain.Equals(.ActiveDirectoryDomain) = False Then Return False
      End With

      Return True
    End Function

#End Region '-------------------------------------------------------- Public Method

  End Class

End Namespace
