' Holds address-book data for a device: a collection of CAbbr entries, three small setting
' holders, a group entry class CGroupAbbr and a collection of group entries. Each class has a Copy
' that builds a fresh instance field by field, calling Copy on nested objects, and an Equals
' overload that compares field by field and stops at the first mismatch. Both collections wrap
' CollectionBase's untyped List with typed accessors. They work out their counts and their error
' or edit state by scanning each element's EditFlag on every call. CGroupAbbr also flattens itself
' into a tab-separated package record, whose column order follows a header list filled once by its
' shared constructor.
Imports System.Runtime.Serialization

Imports DRADEVIO.bt.psa.v2.DataObject
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address.Parameter

Namespace Address
    ''' <summary>
    ''' AbbrコレクションKCR3で新規追加されたオブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable(), System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Address")> _
    Public Class CAbbrCollection
        Inherits CollectionBase
        Implements ICopyPastable
#Region "定数"
        ''' <summary>
        ''' コレクションの最大件数
        ''' </summary>
        ''' <remarks></remarks>
        Public Const COUNT_MAX As Integer = 2000
#End Region

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' コレクションのインデクサ
        ''' </summary>
        ''' <param name="index">対象インデックス</param>
        ''' <value></value>
        ''' <returns>指定インデックスのオブジェクト</returns>
        ''' <remarks></remarks>
        Public Default Property Item(ByVal index As Integer) As CAbbr
            Get
                ' Casts the untyped CollectionBase entry back to CAbbr. An index outside 0 to
                ' Count-1 throws from the underlying list, and a stored Nothing comes back as
                ' Nothing.
                Return (CType(List(index), CAbbr))
            End Get
            Set(ByVal Value As CAbbr)
                ' Replaces the entry at that position, so Count does not change; the previous
                ' CAbbr is only dropped from the collection, not altered.
                List(index) = Value
            End Set
        End Property

#End Region

#Region "コレクション操作"
        ''' <summary>
        ''' コレクションに追加します（AddRangeがサポートされていない為）
        ''' </summary>
        ''' <param name="value">追加するオブジェクト</param>
        ''' <returns>追加位置のインデックスを返します</returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CAbbr) As Integer
            ' Returns the position the value was placed at, which is the old Count; for example, 3
            ' when three entries were already present. COUNT_MAX is not checked here, so callers
            ' that must keep to the 2000-entry cap compare Count against it before adding.
            Return (List.Add(value))
        End Function
        ''' <summary>
        ''' コレクション内のインデックスを取得する
        ''' </summary>
        ''' <param name="value">検索するオブジェクト</param>
        ''' <returns>対象オブジェクトのインデックスを返します</returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CAbbr) As Integer
            ' Uses the list's own IndexOf, which compares through Object-level Equals rather than
            ' the typed Equals overloads in this file. It returns -1 when the value is absent.
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' コレクションに挿入
        ''' </summary>
        ''' <param name="index">挿入するインデックス</param>
        ''' <param name="value">追加するオブジェクト</param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CAbbr)
            ' Moves the entry at index and every later entry up by one place. An index equal to
            ' Count appends at the end; a larger one throws.
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' コレクションから対象オブジェクトを削除する
        ''' </summary>
        ''' <param name="value">削除するオブジェクト</param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CAbbr)
            ' Removes only the first entry that IndexOf would find. A value that is not present is
            ' ignored without error.
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' コレクション内に指定オブジェクトが存在しているか調べる
        ''' </summary>
        ''' <param name="value">検索するオブジェクト</param>
        ''' <returns>含まれている場合：True含まれていない場合：False</returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CAbbr) As Boolean
            ' Follows the same matching rule as IndexOf. A separate CAbbr with equal contents is
            ' found only if its Object-level Equals says so.
            Return (List.Contains(value))
        End Function
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAbbrCollection
            ' Builds an independent collection by calling Copy on every element in order, whatever
            ' its EditFlag, so editing an element of the result leaves this collection untouched.
            ' An empty source gives an empty collection.
            Dim obj As New CAbbrCollection()
            'コレクションの全要素を調べ、コピー要素が登録されているものを返却する

            Dim intCnt As Integer
            For intCnt = 0 To Count - 1

                obj.Add(Me(intCnt).Copy)

            Next
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CAbbrCollectionオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAbbrCollection) As Boolean
            '全ての要素が等しい場合のみTrue
            If objInfo Is Nothing Then
                ' A missing argument never equals this collection, even when this collection is
                ' empty.
                Return False
            ElseIf objInfo.Count <> Count Then
                ' Collections of different lengths fail here, before any element is compared.
                Return False
            End If

            '各要素を順次比較（1Loop=1要素）
            Dim intCnt As Integer
            For intCnt = 0 To Count - 1
                ' Compares position by position through the argument's element Equals. The same
                ' entries in another order return False; for example, [A,B] against [B,A] fails at
                ' index 0.
                If Not (objInfo.Item(intCnt).Equals(Me.Item(intCnt))) Then Return (False)
            Next

            Return (True)
        End Function

        ''' <summary>
        ''' エントリーされている件数（小規模なので毎回都度算出）
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetEntryCount() As Integer
            ' Counts only entries whose EditFlag is Registered; Modified, Appended and error
            ' entries are left out. For example, flags Registered, Modified, Registered give 2.
            Dim intCnt As Integer = 0
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).EditFlag = EEditFlag.Registered Then
                    intCnt += 1
                End If
            Next
            Return (intCnt)

        End Function

        ''' <summary>
        ''' エントリーしている件数数を取得する為の関数（指定送信方式に限定）
        ''' </summary>
        ''' <param name="CountSendMode">カウント対象の送信方式</param>
        ''' <returns>該当方式の件数</returns>
        ''' <remarks></remarks>
        Public Function GetEntryCount(ByVal CountSendMode As String) As Integer
            ' A Nothing or empty mode returns 0 at once, so this overload never counts entries by
            ' a blank send mode.
            If CountSendMode Is Nothing OrElse "".Equals(CountSendMode) Then Return 0

            Dim intCount As Integer = 0
            For intLoop As Integer = 0 To Count - 1
                ' Both tests must pass: the entry is Registered, and its SendMode matches the
                ' given text exactly. For example, mode "A" over (Registered,"A"), (Modified,"A")
                ' and (Registered,"B") gives 1. AndAlso skips the SendConfiguration lookup for
                ' entries that are not Registered, but Registered entries must have a non-Nothing
                ' SendConfiguration and AddressInfo.
                If Me(intLoop).EditFlag = EEditFlag.Registered AndAlso _
                        CountSendMode.Equals(Me(intLoop).SendConfiguration.AddressInfo.SendMode) Then intCount += 1
            Next
            Return (intCount)
        End Function

        ''' <summary>
        ''' コレクション内のデータでエラーが存在する場合にTrueを返す
        ''' </summary>
        ''' <returns>エラーがある場合True/無い場合False</returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Stops at the first element that reports an error; an empty collection returns False.
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).IsError Then
                    Return (True)
                End If
            Next
            Return (False)
        End Function
        ''' <summary>
        ''' 未編集でないデータが存在する場合、TRUEを返す。何かしら編集されている場合=True
        ''' </summary>
        ''' <returns>処理結果：編集有:TRUE 編集無：False</returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' Uses the same early exit as IsError, driven by each element's IsEdited; an empty
            ' collection returns False.
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).IsEdited Then
                    Return (True)
                End If
            Next
            Return (False)
        End Function

        ''' <summary>
        ''' AbbrNoをキーとしてオブジェクトを抽出して返す
        ''' </summary>
        ''' <param name="key">AbbrNo</param>
        ''' <value></value>
        ''' <returns>該当するCAbbrオブジェクト、見つからない場合nothingを返す</returns>
        ''' <remarks></remarks>
        Public ReadOnly Property ItemByAbbrNo(ByVal key As String) As CAbbr
            Get
                ' Scans in order and returns the first entry whose AbbrNo equals key, so when
                ' numbers are duplicated the lower index wins. key must not be Nothing, because
                ' Equals is called on it.
                For intLoop As Integer = 0 To Count - 1
                    If key.Equals(Me(intLoop).AbbrNo) Then
                        Return (Me(intLoop))
                    End If
                Next
                Return (Nothing)
            End Get
        End Property
#End Region

        ''' <summary>
        ''' 該当クラスのバージョンを示すtVersionキーを返す
        ''' </summary>
        ''' <returns>tVersionキー</returns>
        ''' <remarks></remarks>
        Public Function VersionKey() As String Implements ICopyPastable.VersionKey
            ' Returns a fixed key that matches the DataObjectV511s prefix used in this file's
            ' XmlType namespaces. It does not depend on the collection's contents.
            Return ("DataObjectV511s")
        End Function

        ''' <summary>
        ''' クローン
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            ' Delegates to Copy, so Clone gives the same element-by-element copy, typed as Object.
            Return (Copy())
        End Function


        ''' <summary>
        ''' バイナリシリアライズ時に呼ばれる関数、 TypeFrom2_4として保存する
        ''' </summary>
        ''' <param name="info"></param>
        ''' <param name="context"></param>
        ''' <remarks>バイナリシリアライズ時に呼ばれる</remarks>
        Public Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements System.Runtime.Serialization.ISerializable.GetObjectData
            'V2.4の型で保存
            info.SetType(GetType(CAbbrCollection))
        End Sub

        ''' <summary>
        ''' PushPull用のデータ操作ボタンの有効・無効有無を設定するための関数
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function DataCount() As Integer Implements ICopyPastable.DataCount
            ' Counts every stored element whatever its EditFlag, unlike GetEntryCount, which
            ' counts only Registered ones.
            Return (Count)
        End Function

#Region "S/MIME有効データ件数"
        ''' <summary>
        ''' S/MIME有効データ件数を算出する
        ''' </summary>
        ''' <returns>有効データ件数</returns>
        ''' <remarks></remarks>
        Public Function GetSmimeDataCount() As Integer
            ' Counts entries whose certificate data has a length above zero, regardless of their
            ' EditFlag. Every element's SendConfiguration and AddressInfo are read, so neither may
            ' be Nothing.
            Dim intCnt As Integer = 0
            For Each obj As CAbbr In Me.List
                ' The Nothing test must come first: AndAlso skips the Length read when
                ' CertificationData is Nothing.
                If Not obj.SendConfiguration.AddressInfo.CertificationData Is Nothing AndAlso _
                    obj.SendConfiguration.AddressInfo.CertificationData.Length > 0 Then
                    intCnt += 1
                End If
            Next
            Return (intCnt)
        End Function
#End Region

    End Class

    ''' <summary>
    ''' AddressConfigurationオブジェクトに追加された
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Address")> _
    Public Class CAddressConfiguration
#Region "メンバ変数"
        '''' <summary>
        '''' 対応有無
        '''' </summary>
        '''' <remarks></remarks>
        Private mySupport As String = ""
        ''' <summary>
        ''' 抄紙最大数
        ''' </summary>
        ''' <remarks></remarks>
        Private myMaxValue As String = ""
        ''' <summary>
        ''' ユーザー編集すか、各数
        ''' </summary>
        ''' <remarks></remarks>
        Private myUserEdit As String = ""

#End Region

#Region "プロパティ"
        ''' <summary>
        ''' 対応有無
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Support() As String
            Get
                ' The three settings are plain strings that start empty. No validation is applied,
                ' so any text, including Nothing, can be stored.
                Return (mySupport)
            End Get
            Set(ByVal Value As String)
                mySupport = Value
            End Set
        End Property
        ''' <summary>
        ''' 抄紙最大数
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MaxValue() As String
            Get
                Return (myMaxValue)
            End Get
            Set(ByVal Value As String)
                myMaxValue = Value
            End Set
        End Property
        ''' <summary>
        ''' ユーザー編集すか、各数
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property UserEdit() As String
            Get
                Return (myUserEdit)
            End Get
            Set(ByVal Value As String)
                myUserEdit = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' インスタンスのDeepCopyを行う
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CAddressConfiguration
            ' Copying the three string fields is enough for a fully independent copy, because
            ' strings cannot be changed in place.
            Dim obj As New CAddressConfiguration()
            With obj
                .Support = Me.Support
                .MaxValue = Me.MaxValue
                .UserEdit = Me.UserEdit
            End With
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CAddressConfigurationオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CAddressConfiguration) As Boolean
            ' objInfo and this instance's three fields must not be Nothing, since Equals is called
            ' on them. Each comparison is exact and case-sensitive, so "1" and " 1" differ.
            With objInfo
                If Not Me.Support.Equals(.Support) Then Return (False)
                If Not Me.MaxValue.Equals(.MaxValue) Then Return (False)
                If Not Me.UserEdit.Equals(.UserEdit) Then Return (False)
            End With
            Return (True)

        End Function
    End Class

    ''' <summary>
    ''' CopyConfigurationを示すオブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Address")> _
    Public Class CCopyConfiguration
#Region "メンバ変数"
        ''' <summary>
        ''' 対応有無
        ''' </summary>
        ''' <remarks></remarks>
        Private mySupport As String = ""
        ''' <summary>
        ''' 抄紙最大数
        ''' </summary>
        ''' <remarks></remarks>
        Private myMaxValue As String = ""

#End Region

#Region "プロパティ"
        ''' <summary>
        ''' 対応有無
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Support() As String
            Get
                ' Same shape as CAddressConfiguration, without the UserEdit setting; both values
                ' start as empty strings.
                Return (mySupport)
            End Get
            Set(ByVal Value As String)
                mySupport = Value
            End Set
        End Property
        ''' <summary>
        ''' 抄紙最大数
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MaxValue() As String
            Get
                Return (myMaxValue)
            End Get
            Set(ByVal Value As String)
                myMaxValue = Value
            End Set
        End Property


#End Region

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' インスタンスのDeepCopyを行う
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CCopyConfiguration
            ' Two string fields are copied and there are no nested objects, so the result shares
            ' nothing mutable with this instance.
            Dim obj As New CCopyConfiguration()
            With obj
                .Support = Me.Support
                .MaxValue = Me.MaxValue
            End With
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CCopyConfigurationオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CCopyConfiguration) As Boolean
            ' Same preconditions as the other string-field Equals: the argument and both fields of
            ' this instance must not be Nothing.
            With objInfo
                If Not Me.Support.Equals(.Support) Then Return (False)
                If Not Me.MaxValue.Equals(.MaxValue) Then Return (False)
            End With
            Return (True)

        End Function
    End Class

    ''' <summary>
    ''' DefulatAddressSettingを示すオブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Address")> _
    Public Class CDefulatAddressSetting
#Region "メンバ変数"
        ''' <summary>
        ''' 登録先選択状態時デフォルト指定されている登録なしスキャン
        ''' </summary>
        ''' <remarks></remarks>
        Private myDefaultScanJob As New CProgramKey
        ''' <summary>
        ''' 登録先選択状態時デフォルト指定されている登録なしFAX
        ''' </summary>
        ''' <remarks></remarks>
        Private myDefaultFaxJob As New CProgramKey
        ''' <summary>
        ''' その他送信時のデフォルト設定
        ''' </summary>
        ''' <remarks></remarks>
        Private myDefaultSendJob As New CSendJobInf

#End Region

#Region "プロパティ"
        ''' <summary>
        ''' 登録先選択状態時デフォルト指定されている登録なしスキャン
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DefaultScanJob() As CProgramKey
            Get
                ' All three job settings are created by the field initializers, so a new instance
                ' never returns Nothing here unless a setter has stored Nothing.
                Return (myDefaultScanJob)
            End Get
            Set(ByVal Value As CProgramKey)
                myDefaultScanJob = Value
            End Set
        End Property
        ''' <summary>
        ''' 登録先選択状態時デフォルト指定されている登録なしFAX
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DefaultFaxJob() As CProgramKey
            Get
                Return (myDefaultFaxJob)
            End Get
            Set(ByVal Value As CProgramKey)
                myDefaultFaxJob = Value
            End Set
        End Property
        ''' <summary>
        ''' その他送信時のデフォルト設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DefaultSendJob() As CSendJobInf
            Get
                Return (myDefaultSendJob)
            End Get
            Set(ByVal Value As CSendJobInf)
                myDefaultSendJob = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' インスタンスのDeepCopyを行う
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CDefulatAddressSetting
            ' Calls Copy on each nested setting, so the new instance shares no CProgramKey or
            ' CSendJobInf object with this one. All three settings must be non-Nothing.
            Dim obj As New CDefulatAddressSetting()
            With obj
                .DefaultScanJob = Me.DefaultScanJob.Copy
                .DefaultFaxJob = Me.DefaultFaxJob.Copy
                .DefaultSendJob = Me.DefaultSendJob.Copy
            End With
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CDefulatAddressSettingオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CDefulatAddressSetting) As Boolean
            ' Delegates to each nested object's Equals in the order scan, fax, send, and stops at
            ' the first mismatch. objInfo must not be Nothing.
            With objInfo
                If Not Me.DefaultScanJob.Equals(.DefaultScanJob) Then Return (False)
                If Not Me.DefaultFaxJob.Equals(.DefaultFaxJob) Then Return (False)
                If Not Me.DefaultSendJob.Equals(.DefaultSendJob) Then Return (False)
            End With
            Return (True)

        End Function
    End Class

    ''' <summary>
    ''' グループAbbr情報を含むクラス
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(TypeName:="GroupAbbr")> _
    Public Class CGroupAbbr

#Region "定数"
        '機種種類定数：白黒
        Public Const Model_Monochrome As String = "Monochrome"
        '機種種類定数：カラー
        Public Const Model_Color As String = "Color"
        '機能種類定数：Scan
        Public Const SEND_GROUP_SCAN As String = "Scan"
        '機能種類定数：Fax
        Public Const SEND_GROUP_FAX As String = "Fax"

        ''' <summary>
        ''' Abbr番号の桁数
        ''' </summary>
        ''' <remarks></remarks>
        Public Const LENGTH_NUMBER As Integer = 3

        ''' <summary>
        ''' 画像設定なし
        ''' </summary>
        ''' <remarks></remarks>
        Public Const IMAGE_NOTSET As String = "NotSet"

        ''' <summary>
        ''' アイコン
        ''' </summary>
        ''' <remarks></remarks>
        Public Const IMAGE_ICON As String = "Icon"
#End Region

#Region "メンバ変数"
        '各種データ格納変数定義
        'Abbr番号
        Private myGroupAbbrNo As String = ""
        '名称
        Private myName As String = ""
        '機能種類
        Private mySendGroup As String = ""
        'メンバー設定
        Private myAbbrNoList As New CAbbrNoList()
        '編集フラグ：EDITFLAGクラス型
        Private myEditFlag As EEditFlag = EEditFlag.NotRegistered
        '機種：MONOCHROME/COLOR
        Private myModel As String = Model_Monochrome
        'UseReferLicence/ReferGroupNo/ReferPossibleLevel
        Private myReferLicence As New CReferLicence
        ''' <summary>
        ''' アドレス種類
        ''' </summary>
        ''' <remarks></remarks>
        Private myAddressKind As String = ""
        '画像指定種類
        Private myImageType As String = IMAGE_ICON
        '画像アイコン番号
        Private myIconID As String = "1"
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' Abbr番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property GroupAbbrNo() As String
            Get
                ' Stored without padding; DispGroupAbbrNo adds leading zeros for display.
                ' CGroupAbbrCollection.ContainsKey matches on this raw text, so "7" and "007"
                ' count as different keys.
                Return (myGroupAbbrNo)
            End Get
            Set(ByVal Value As String)
                myGroupAbbrNo = Value
            End Set
        End Property
        ''' <summary>
        ''' 名称
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return (myName)
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property
        ''' <summary>
        ''' 機能種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property SendGroup() As String
            Get
                Return (mySendGroup)
            End Get
            Set(ByVal Value As String)
                mySendGroup = Value
            End Set
        End Property
        ''' <summary>
        ''' メンバー設定
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Xml.Serialization.XmlArrayItem("AbbrNo")> Public Property AbbrNoList() As CAbbrNoList
            Get
                ' Holds the member AbbrNo values. XML output names each item AbbrNo, and
                ' GetPackageDataRecord joins the values with colons.
                Return (myAbbrNoList)
            End Get
            Set(ByVal Value As CAbbrNoList)
                myAbbrNoList = Value
            End Set
        End Property
        ''' <summary>
        ''' 編集フラグ：EDITFLAGクラス型
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EditFlag() As EEditFlag
            Get
                ' This flag alone decides IsEntry, IsEdited, IsError and IsExist, and the
                ' collection's counts depend on it. A new record starts as NotRegistered.
                Return (myEditFlag)
            End Get
            Set(ByVal Value As EEditFlag)
                myEditFlag = Value
            End Set
        End Property
        ''' <summary>
        ''' 機種：MONOCHROME/COLOR
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Model() As String
            Get
                Return (myModel)
            End Get
            Set(ByVal Value As String)
                myModel = Value
            End Set
        End Property
        ''' <summary>
        ''' 使用制限設定一括
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ReferLicence() As CReferLicence
            Get
                Return (myReferLicence)
            End Get
            Set(ByVal Value As CReferLicence)
                myReferLicence = Value
            End Set
        End Property
        ''' <summary>
        ''' アドレス種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property AddressKind() As String
            Get
                Return (myAddressKind)
            End Get
            Set(ByVal Value As String)
                myAddressKind = Value
            End Set
        End Property
        ''' <summary>
        ''' 画像指定種類
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ImageType() As String
            Get
                Return (myImageType)
            End Get
            Set(ByVal Value As String)
                myImageType = Value
            End Set
        End Property
        ''' <summary>
        ''' 画像アイコン番号
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IconID() As String
            Get
                Return (myIconID)
            End Get
            Set(ByVal Value As String)
                myIconID = Value
            End Set
        End Property
#End Region

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region "オブジェクト比較/コピー"
        ''' <summary>
        ''' インスタンスのDeepCopyを行う
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CGroupAbbr
            ' AbbrNoList and ReferLicence are copied through their own Copy, and the other fields
            ' are strings or an enum, so the two records share no mutable object. EditFlag is
            ' carried over even though Equals ignores it.
            Dim obj As New CGroupAbbr()
            With obj
                .GroupAbbrNo = Me.GroupAbbrNo
                .Name = Me.Name
                .EditFlag = Me.EditFlag
                .SendGroup = Me.SendGroup
                .AbbrNoList = Me.AbbrNoList.Copy
                .Model = Me.Model
                .ReferLicence = Me.ReferLicence.Copy()
                .AddressKind = Me.AddressKind
                .ImageType = Me.ImageType
                .IconID = Me.IconID
            End With
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CGroupAbbrオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CGroupAbbr) As Boolean
            ' Compares nine fields in order and leaves out EditFlag, so two records that differ
            ' only in edit state compare equal. objInfo and every compared field of this instance
            ' must be non-Nothing.
            With objInfo
                If Not Me.GroupAbbrNo.Equals(.GroupAbbrNo) Then Return (False)
                If Not Me.Name.Equals(.Name) Then Return (False)
                If Not Me.SendGroup.Equals(.SendGroup) Then Return (False)
                If Not Me.AbbrNoList.Equals(.AbbrNoList) Then Return (False)
                If Not Me.Model.Equals(.Model) Then Return (False)
                If Not Me.ReferLicence.Equals(.ReferLicence) Then Return (False)
                If Not Me.AddressKind.Equals(.AddressKind) Then Return (False)
                If Not Me.ImageType.Equals(.ImageType) Then Return (False)
                If Not Me.IconID.Equals(.IconID) Then Return (False)
            End With
            Return (True)

        End Function

        ''' <summary>
        ''' 章印かする処理
        ''' </summary>
        ''' <param name="_DoInit">ＩＤとフラグを初期化する、Copyの場合はFALSEにする</param>
        ''' <remarks></remarks>
        Public Sub SetDefault(ByVal _DoInit As Boolean)
            ' With _DoInit False the number and edit state are kept, so a copied record keeps its
            ' identity while its content goes back to the defaults.
            If _DoInit Then
                myGroupAbbrNo = ""
                myEditFlag = EEditFlag.NotRegistered
            End If
            myName = ""
            mySendGroup = ""
            ' The member list is replaced with a new object, while ReferLicence is reset in place.
            ' Code holding the old list keeps its members; code holding the ReferLicence sees the
            ' reset.
            myAbbrNoList = New CAbbrNoList
            myModel = Model_Monochrome
            myReferLicence.SetDefault()
            ' A reset sets AddressKind to Public, whereas a newly constructed record has it empty.
            myAddressKind = "Public"
            myImageType = IMAGE_ICON
            myIconID = "1"
        End Sub
        ''' <summary>
        ''' 表示用のグループAbbr番号
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Xml.Serialization.XmlIgnore()> Public ReadOnly Property DispGroupAbbrNo() As String
            Get
                ' Numeric values are padded on the left to three digits; for example, "7" becomes
                ' "007" and "45" becomes "045". Longer values such as "1234" pass through
                ' unchanged, and empty or non-numeric values give an empty string.
                If IsNumeric(myGroupAbbrNo) Then
                    Return (myGroupAbbrNo.PadLeft(LENGTH_NUMBER, "0"c))
                Else
                    Return ("")
                End If
            End Get
        End Property

        ''' <summary>
        ''' エントリー対象か否か判別する
        ''' </summary>
        ''' <returns>エントリー対象  :True, エントリー対象外:False</returns>
        ''' <remarks></remarks>
        Public Function IsEntry() As Boolean
            ' Registered, Modified and Appended count as entries; Deleted, NotRegistered and the
            ' error states do not.
            Select Case myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Registered
                    Return (True)
                Case Else
                    Return (False)
            End Select
        End Function
        ''' <summary>
        ''' 編集状態(未編集でない状態）を返す
        ''' </summary>
        ''' <returns>編集されている：True,されていない：False</returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' Registered does not count as edited, while Deleted does. So a loaded, unchanged
            ' record is an entry but not edited, and a deleted record is edited but not an entry.
            Select Case myEditFlag
                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    Return (True)
                Case Else
                    Return (False)
            End Select
        End Function
        ''' <summary>
        ''' オブジェクトがエラー状態かどうかを返す
        ''' </summary>
        ''' <returns>エラー間ならTrue、そうでないならFalse</returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Both a plain error and a duplicate error report True.
            Select Case myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate
                    Return (True)
                Case Else
                    Return (False)
            End Select

        End Function
        ''' <summary>
        ''' データが存在しているのかを調べる
        ''' </summary>
        ''' <returns>存在している場合にTrue</returns>
        ''' <remarks></remarks>
        Public Function IsExist() As Boolean
            ' A record exists when it is an entry or in error, so NotRegistered and Deleted
            ' records are treated as absent. Or evaluates both calls, which only read the flag.
            Return (IsEntry() Or IsError)
        End Function
        ''' <summary>
        ''' 機能種類
        ''' </summary>
        ''' <returns>機能種類の種類</returns>
        ''' <remarks></remarks>
        Public Function WhatIsMySendGroup() As SendGroupType
            ' Maps the stored text to the enum through the Scan and Fax constants; any other
            ' value, including an empty string, gives DoNotCare.
            Select Case mySendGroup
                Case SEND_GROUP_SCAN
                    Return (SendGroupType.Scan)
                Case SEND_GROUP_FAX
                    Return (SendGroupType.Fax)
                Case Else
                    Return (SendGroupType.DoNotCare)
            End Select

        End Function
        ''' <summary>
        ''' 対象レコードがスキャングループか否かをTRUE/FALSEで返す
        ''' </summary>
        ''' <returns>対象レコードがスキャングループの場合：True/そうでない場合：False</returns>
        ''' <remarks></remarks>
        Public Function IsSendGroupScan() As Boolean
            ' True only when the stored text equals SEND_GROUP_SCAN.
            If WhatIsMySendGroup() = SendGroupType.Scan Then Return (True)
            Return (False)
        End Function
        ''' <summary>
        ''' 対象レコードがファクスグループか否かをTRUE/FALSEで返す
        ''' </summary>
        ''' <returns>対象レコードがファクスグループの場合：True/そうでない場合：False</returns>
        ''' <remarks></remarks>
        Public Function IsSendGroupFax() As Boolean
            ' True only when the stored text equals SEND_GROUP_FAX.
            If WhatIsMySendGroup() = SendGroupType.Fax Then Return (True)
            Return (False)
        End Function

        ''' <summary>
        ''' 機種：MONOCHROME/COLORの種類を返す
        ''' </summary>
        ''' <returns>機種種類</returns>
        ''' <remarks></remarks>
        Public Function WhatIsMyTargetModel() As TargetModelType
            ' Only the two model constants are mapped. For any other text no Return runs, and the
            ' function yields the default value of TargetModelType.
            Select Case myModel
                Case Model_Monochrome
                    Return (TargetModelType.Monochrome)
                Case Model_Color
                    Return (TargetModelType.Color)
            End Select
        End Function
#End Region

#Region "xmlパッケージ作成サポート関数/メンバ"
        '''' <summary>
        '''' パッケージデータ作成時に必要なデータ項目リスト
        '''' </summary>
        '''' <remarks></remarks>
        Private Shared m_PackageDataName As New Specialized.StringCollection
        ''' <summary>
        ''' Runs once, before the class is first used. The order here is the header's column order,
        ''' and it must match the order of the fields written by GetPackageDataRecord.
        ''' </summary>
        Shared Sub New()
            m_PackageDataName.Add("GroupNo")
            m_PackageDataName.Add("Name")
            m_PackageDataName.Add("SendGroup")
            m_PackageDataName.Add("UseReferLicence")
            m_PackageDataName.Add("ReferGroupNo")
            m_PackageDataName.Add("ReferPossibleLevel")
            m_PackageDataName.Add("AbbrNoList")
            m_PackageDataName.Add("AddressKind")
            m_PackageDataName.Add("ImageType")
            m_PackageDataName.Add("IconID")
        End Sub
        ''' <summary>
        ''' パッケージ情報ヘッダーデータを返す
        ''' </summary>
        ''' <returns>パッケージャデータ作成時に必要なデータ項目</returns>
        ''' <remarks></remarks>
        Public Shared Function GetPackageHeader() As String
            Dim objBuf As New System.Text.StringBuilder
            ' Adds a tab after every name but the last, then adds the last name alone, so the ten
            ' names give nine tabs and no trailing tab.
            For intLoop As Integer = 0 To m_PackageDataName.Count - 2
                objBuf.Append(m_PackageDataName(intLoop) & vbTab)
            Next
            objBuf.Append(m_PackageDataName(m_PackageDataName.Count - 1))

            Return (objBuf.ToString)
        End Function
        ''' <summary>
        ''' パッケージデータ作成時の自分自身のデータレコードを返す
        ''' </summary>
        ''' <returns>データレコード</returns>
        ''' <remarks></remarks>
        Public Function GetPackageDataRecord() As String
            Dim objBuf As New System.Text.StringBuilder
            ' Writes ten tab-separated fields in the header's order. GroupAbbrNo fills the GroupNo
            ' column without padding, and the SendGroup column always gets the literal Send, not
            ' the SendGroup property.
            objBuf.Append(GroupAbbrNo & vbTab)
            objBuf.Append(Name & vbTab)
            objBuf.Append("Send" & vbTab)
            objBuf.Append(ReferLicence.UseReferLicence & vbTab)
            objBuf.Append(ReferLicence.ReferGroupNo & vbTab)
            objBuf.Append(ReferLicence.ReferPossibleLevel & vbTab)
            'AbbrNoListを加工する
            Dim objBuf2 As New System.Text.StringBuilder
            ' Joins the member numbers with colons and no trailing separator; for example, 001,
            ' 005 and 012 become 001:005:012. One member gives just that number, and an empty list
            ' gives an empty field.
            For intLoop As Integer = 0 To AbbrNoList.Count - 2
                objBuf2.Append(AbbrNoList(intLoop) & ":")
            Next
            If AbbrNoList.Count > 0 Then objBuf2.Append(AbbrNoList(AbbrNoList.Count - 1))
            objBuf.Append(objBuf2.ToString)
            ' Closes the member-list column even when it is empty, which keeps the later columns
            ' in line with the header.
            objBuf.Append(vbTab)
            'ここまで
            objBuf.Append(AddressKind & vbTab)
            objBuf.Append(ImageType & vbTab)
            ' The last field has no trailing tab, matching GetPackageHeader.
            objBuf.Append(IconID)
            Return (objBuf.ToString)
        End Function
#End Region

    End Class

    ''' <summary>
    ''' GroupAbbrコレクションKCR3で新規追加されたオブジェクト
    ''' </summary>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Address")> _
    Public Class CGroupAbbrCollection
        Inherits CollectionBase

#Region "定数"
        ''' <summary>
        ''' コレクションの最大件数
        ''' </summary>
        ''' <remarks></remarks>
        Public Const COUNT_MAX As Integer = 2000
#End Region

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
        End Sub
#End Region

#Region "プロパティ"
        ''' <summary>
        ''' コレクションのインデクサ
        ''' </summary>
        ''' <param name="index">対象インデックス</param>
        ''' <value></value>
        ''' <returns>指定インデックスのオブジェクト</returns>
        ''' <remarks></remarks>
        Public Default Property Item(ByVal index As Integer) As CGroupAbbr
            Get
                ' Casts the untyped stored entry back to CGroupAbbr; an index outside 0 to Count-1
                ' throws from the underlying list.
                Return (CType(List(index), CGroupAbbr))
            End Get
            Set(ByVal Value As CGroupAbbr)
                List(index) = Value
            End Set
        End Property

#End Region

#Region "コレクション操作"
        ''' <summary>
        ''' コレクションに追加します（AddRangeがサポートされていない為）
        ''' </summary>
        ''' <param name="value">追加するオブジェクト</param>
        ''' <returns>追加位置のインデックスを返します</returns>
        ''' <remarks></remarks>
        Public Function Add(ByVal value As CGroupAbbr) As Integer
            ' Returns the new entry's position, which equals the old Count. COUNT_MAX is not
            ' checked here, so callers that must keep to the cap compare Count against it before
            ' adding.
            Return (List.Add(value))
        End Function
        ''' <summary>
        ''' コレクション内のインデックスを取得する
        ''' </summary>
        ''' <param name="value">検索するオブジェクト</param>
        ''' <returns>対象オブジェクトのインデックスを返します</returns>
        ''' <remarks></remarks>
        Public Function IndexOf(ByVal value As CGroupAbbr) As Integer
            ' Matches through Object-level Equals, not CGroupAbbr's typed Equals overload, and
            ' returns -1 when the value is absent.
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' コレクションに挿入
        ''' </summary>
        ''' <param name="index">挿入するインデックス</param>
        ''' <param name="value">追加するオブジェクト</param>
        ''' <remarks></remarks>
        Public Sub Insert(ByVal index As Integer, ByVal value As CGroupAbbr)
            List.Insert(index, value)
        End Sub
        ''' <summary>
        ''' コレクションから対象オブジェクトを削除する
        ''' </summary>
        ''' <param name="value">削除するオブジェクト</param>
        ''' <remarks></remarks>
        Public Sub Remove(ByVal value As CGroupAbbr)
            List.Remove(value)
        End Sub
        ''' <summary>
        ''' コレクション内に指定オブジェクトが存在しているか調べる
        ''' </summary>
        ''' <param name="value">検索するオブジェクト</param>
        ''' <returns>含まれている場合：True含まれていない場合：False</returns>
        ''' <remarks></remarks>
        Public Function Contains(ByVal value As CGroupAbbr) As Boolean
            Return (List.Contains(value))
        End Function
        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns>自身のOBJECT正常Copy時自身のCopy、失敗時NOTHINGを返す</returns>
        ''' <remarks></remarks>
        Public Function Copy() As CGroupAbbrCollection
            ' Calls Copy on each element in order, whatever its EditFlag, so the result owns
            ' separate member lists and ReferLicence objects.
            Dim obj As New CGroupAbbrCollection()
            'コレクションの全要素を調べ、コピー要素が登録されているものを返却する

            Dim intCnt As Integer
            For intCnt = 0 To Count - 1

                obj.Add(Me(intCnt).Copy)

            Next
            Return (obj)
        End Function
        ''' <summary>
        ''' 自身のOBJECTと引数のClass内部が全て等しいか。(各プロパティ全て一致が条件）
        ''' </summary>
        ''' <param name="objInfo">CGroupAbbrCollectionオブジェクト</param>
        ''' <returns>値が全て等しい：True,１つでも異なる場合:FALSE</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CGroupAbbrCollection) As Boolean
            '全ての要素が等しい場合のみTrue
            If objInfo Is Nothing Then
                ' A missing argument never equals this collection, even an empty one.
                Return False
            ElseIf objInfo.Count <> Count Then
                Return False
            End If

            '各要素を順次比較（1Loop=1要素）
            Dim intCnt As Integer
            For intCnt = 0 To Count - 1
                ' Compares element by element in order, using the typed CGroupAbbr Equals, so edit
                ' flags are ignored but order matters.
                If Not (objInfo.Item(intCnt).Equals(Me.Item(intCnt))) Then Return (False)
            Next

            Return (True)
        End Function

        ''' <summary>
        ''' エントリーされている件数（小規模なので毎回都度算出）
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetEntryCount() As Integer
            ' Counts Registered records only; Modified and Appended records are left out, although
            ' IsEntry treats them as entries.
            Dim intCnt As Integer = 0
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).EditFlag = EEditFlag.Registered Then
                    intCnt += 1
                End If
            Next
            Return (intCnt)

        End Function
        ''' <summary>
        ''' コレクション内のデータでエラーが存在する場合にTrueを返す
        ''' </summary>
        ''' <returns>エラーがある場合True/無い場合False</returns>
        ''' <remarks></remarks>
        Public Function IsError() As Boolean
            ' Stops at the first record in an error state; an empty collection returns False.
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).IsError Then
                    Return (True)
                End If
            Next
            Return (False)
        End Function
        ''' <summary>
        ''' 未編集でないデータが存在する場合、TRUEを返す。何かしら編集されている場合=True
        ''' </summary>
        ''' <returns>処理結果：編集有:TRUE 編集無：False</returns>
        ''' <remarks></remarks>
        Public Function IsEdited() As Boolean
            ' Stops at the first Modified, Appended or Deleted record; Registered-only contents
            ' return False.
            For intLoop As Integer = 0 To Count - 1
                If Me(intLoop).IsEdited Then
                    Return (True)
                End If
            Next
            Return (False)
        End Function
        ''' <summary>
        ''' 指定インスタンスの指定タグIDをコレクション内に持つインスタンスが存在するか否かをTrue/Falseで返す
        ''' </summary>
        ''' <param name="target">対象とするインスタンス</param>
        ''' <returns>存在する場合:True,しない場合：False</returns>
        ''' <remarks></remarks>
        Public Function ContainsKey(ByVal target As CGroupAbbr) As Boolean
            ' A Nothing target or a blank number returns False at once, so records that are not
            ' yet numbered never clash.
            If target Is Nothing OrElse target.GroupAbbrNo Is Nothing OrElse target.GroupAbbrNo.Equals("") Then Return (False)

            For intLoop As Integer = 0 To Count - 1
                ' Matches on GroupAbbrNo text only, not on object identity or other fields. A
                ' target that is already stored finds itself, so a duplicate check on a stored
                ' record returns True.
                If target.GroupAbbrNo.Equals(Me(intLoop).GroupAbbrNo) Then
                    Return (True)
                End If
            Next
            Return (False)

        End Function

#End Region


    End Class
End Namespace
