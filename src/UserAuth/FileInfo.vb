' Holds user-authentication settings data objects: typed collections built on CollectionBase, a
' screen-information record, and a per-track record that pairs a track setting with its counter.
' Each class's Copy builds a new instance whose nested objects come from their own Copy calls, and
' each class's typed Equals overload compares members in a fixed order and returns False at the
' first difference. CTrackInfo turns its data into tab-separated header and record lines, and each
' record's column order must match the name list that the shared constructor builds. CTrackInfo's
' edit flag drives its entry, edit, error and delete queries, and CTrackInfoCollection combines
' those queries across all of its items.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.UserAuth.Parameter
Imports System.Xml.Serialization
Imports System.Text
Imports System.Collections.Specialized

Namespace UserAuth
#Region " CMiddleServerList class "
    ''' <summary>
    ''' MiddleServer設定情報コレクション
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
     <System.Xml.Serialization.XmlTypeAttribute(NameSpace:="DataObjectV511s.Device.UserAuth")> _
    Public Class CMiddleServerList
        Inherits System.Collections.CollectionBase

        ''' <summary>
        ''' The getter casts the stored object back to CMiddleServerControl. Both the getter and the
        ''' setter go through CollectionBase.List, so an index outside 0 to Count-1 throws
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Default Property Item(ByVal index As Integer) As CMiddleServerControl
            Get
                Return CType(List(index), CMiddleServerControl)
            End Get
            Set(ByVal Value As CMiddleServerControl)
                List(index) = Value
            End Set
        End Property
 
        ''' <summary>
        ''' Returns the position at which the new item was appended. That position equals the Count
        ''' from before the call.
        ''' </summary>
        Public Function Add(ByVal value As CMiddleServerControl) As Integer
            Add = List.Add(value) 
        End Function

        Public Function IndexOf(ByVal value As CMiddleServerControl) As Integer
            IndexOf = List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CMiddleServerControl)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' CollectionBase removes the first element that matches. If no element matches,
        ''' CollectionBase.List.Remove throws an ArgumentException.
        ''' </summary>
        Public Sub Remove(ByVal value As CMiddleServerControl)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CMiddleServerControl) As Boolean
            Contains = List.Contains(value)
        End Function

        ''' <summary>
        ''' Builds the new list by appending each element's Copy in index order, so the copy keeps
        ''' the same element order.
        ''' </summary>
        Public Function Copy() As CMiddleServerList
            Dim objInfo As New CMiddleServerList
            For i As Integer = 0 To Count - 1
                objInfo.Add(Me(i).Copy)
            Next
            Return objInfo
        End Function
        ''' <summary>
        ''' 同値判定処理
        ''' </summary>
        ''' <param name="objInfo">値設定先</param>
        ''' <returns>True:同値 False:非同値</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CMiddleServerList) As Boolean
            ' A Nothing argument is never equal. This check also stops objInfo.Count from being
            ' read on Nothing.
            If objInfo Is Nothing Then
                Return False
            End If
            '個数が異なったら非同値
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            ' The comparison is positional and depends on order. Two lists that hold the same
            ' items in a different order give False.
            For i As Integer = 0 To Me.Count - 1
                '同値判定
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next
            Return True         '全項目一致した場合
        End Function

    End Class
#End Region

#Region "CScreenInf Class"
    ''' <summary>
    ''' Keeps one screen entry: an ID, a message, a type, a link button list and the authentication
    ''' settings it carries.
    ''' </summary>
    <Serializable()> _
    <System.Xml.Serialization.XmlTypeAttribute(NameSpace:="DataObjectV511s.Device.UserAuth")> _
    Public Class CScreenInf

        Public Property ID() As String
            Get
                Return myID
            End Get
            Set(ByVal value As String)
                myID = value
            End Set
        End Property
        ''' <summary>
        ''' The string fields start as "" rather than Nothing. This lets Equals call .Equals on them
        ''' directly in the default state.
        ''' </summary>
        Private myID As String = ""

        Public Property Message() As String
            Get
                Return myMessage
            End Get
            Set(ByVal value As String)
                myMessage = value
            End Set
        End Property
        Private myMessage As String = ""

        ''' <summary>
        ''' Journey Overview用　ID
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property
        Private myType As String = ""


        ''' <summary>
        ''' ValueのListを保持する
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LinkButtonList() As CLinkButtonList
            Get
                Return myLinkButtonList
            End Get
            Set(ByVal value As CLinkButtonList)
                myLinkButtonList = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as an empty list, so Copy and Equals can call methods on it without first
        ''' assigning it.
        ''' </summary>
        Private myLinkButtonList As New CLinkButtonList

        Public Property Autheintication() As CMiddleServerAuthentication
            Get
                Return myAutheintication
            End Get
            Set(ByVal value As CMiddleServerAuthentication)
                myAutheintication = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as a new instance for the same reason as the link button list: Copy and Equals
        ''' call into it without a Nothing check.
        ''' </summary>
        Private myAutheintication As New CMiddleServerAuthentication


        ''' <summary>
        ''' The string members are assigned directly. The link button list and the authentication
        ''' object are replaced by their own Copy results, so the new instance shares neither object
        ''' with this one.
        ''' </summary>
        Public Function Copy() As CScreenInf
            Dim objInfo As CScreenInf
            objInfo = New CScreenInf
            With objInfo
                .ID = Me.ID
                .Message = Me.Message
                .Type = Me.Type
                .LinkButtonList = Me.LinkButtonList.Copy()
                .Autheintication = Me.Autheintication.Copy
            End With

            Return objInfo
        End Function
        ''' <summary>
        ''' 同値判定処理
        ''' </summary>
        ''' <param name="objInfo">値設定先</param>
        ''' <returns>True:同値 False:非同値</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CScreenInf) As Boolean
            ' Compares ID, Message and Type with String.Equals, which is case-sensitive and
            ' ordinal. The two nested objects are then compared through their own Equals.
            With objInfo

                '同値判定
                If Me.ID.Equals(.ID) = False Then
                    Return False
                End If
                If Me.Message.Equals(.Message) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.LinkButtonList.Equals(.LinkButtonList) = False Then
                    Return False
                End If
                If Me.Autheintication.Equals(.Autheintication) = False Then
                    Return False
                End If
            End With
            Return True         '全項目一致した場合
        End Function


    End Class
#End Region


#Region " CTrackInfo "
    ''' <summary>
    ''' トラッキング設定情報クラス
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable(), System.Xml.Serialization.XmlTypeAttribute(Typename:="TrackInfo")> _
    Public Class CTrackInfo

#Region " Member "
        ''' <summary>トラッキング情報</summary>
        ''' <remarks></remarks>
        Public Property TrackSetting() As CTrackSetting
            Get
                Return myTrackSetting
            End Get
            Set(ByVal value As CTrackSetting)
                myTrackSetting = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as a new instance so that Copy, Equals and SetDefault can call into it without
        ''' first assigning it.
        ''' </summary>
        Private myTrackSetting As New CTrackSetting

        ''' <summary>トラッキング情報</summary>
        ''' <remarks></remarks>
        Public Property TrackCounter() As CTrackCounter
            Get
                Return myTrackCounter
            End Get
            Set(ByVal value As CTrackCounter)
                myTrackCounter = value
            End Set
        End Property
        Private myTrackCounter As New CTrackCounter

        ''' <summary>編集フラグ</summary>
        ''' <remarks></remarks>
        Public Property EditFlag() As EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As EEditFlag)
                myEditFlag = value
            End Set
        End Property
        ''' <summary>
        ''' A new track starts as NotRegistered. For that value, IsEntry, IsEdited, IsError and
        ''' IsDeleted all return False.
        ''' </summary>
        Private myEditFlag As EEditFlag = EEditFlag.NotRegistered

        Public Property ExecuteCounterClear() As String
            Get
                Return myExecuteCounterClear
            End Get
            Set(ByVal value As String)
                myExecuteCounterClear = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the flag as the text "False" or "True" rather than as a Boolean. This string is
        ''' the form that XML serialization writes, because the Boolean wrapper
        ''' IsExecuteCounterClear is marked XmlIgnore.
        ''' </summary>
        Private myExecuteCounterClear As String = CStr(False)

#End Region

#Region " Method "

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' 全importのインスタンス生成処理
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CTrackInfo
            ' EditFlag and IsDisplayValue are copied here even though Equals does not compare
            ' them. A copy is therefore equal to its source and also keeps the same state.
            Dim objInfo As New CTrackInfo
            With objInfo
                .TrackSetting = Me.TrackSetting.Copy()
                .TrackCounter = Me.TrackCounter.Copy()
                .EditFlag = Me.EditFlag
                .ExecuteCounterClear = Me.ExecuteCounterClear
                .IsDisplayValue = Me.IsDisplayValue
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' 同値判定処理
        ''' </summary>
        ''' <param name="objInfo">値設定先</param>
        ''' <returns>True:同値 False:非同値</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CTrackInfo) As Boolean
            ' Only TrackSetting, TrackCounter and ExecuteCounterClear decide equality. Two tracks
            ' that differ only in EditFlag or display state compare equal.
            With objInfo

                '同値判定
                If (Me.TrackSetting.Equals(.TrackSetting) = False) Then Return False
                If (Me.TrackCounter.Equals(.TrackCounter) = False) Then Return False
                If (Me.ExecuteCounterClear.Equals(.ExecuteCounterClear) = False) Then Return False

            End With
            Return True         '全項目一致した場合
        End Function
        ''' <summary>
        ''' Resets the nested setting and counter in place and returns the flags to their initial
        ''' values. The existing object references are kept, not replaced.
        ''' </summary>
        Public Sub SetDefault()

            myTrackSetting.SetDefault()              ' As CTrackSetting
            myTrackCounter.SetDefault()              ' As CTrackCounter

            ' フラグの初期化  V4.0
            myEditFlag = EEditFlag.NotRegistered

            ' パラメータの初期化 V4.0
            myExecuteCounterClear = CStr(False)
            myIsDisplay = True

        End Sub

        ''' <summary>
        ''' Counts Registered together with the three pending-change states, so an item that is
        ''' stored and not yet changed also counts as an entry.
        ''' </summary>
        Public Function IsEntry() As Boolean
            Select Case myEditFlag

                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted, EEditFlag.Registered
                    ' If facts are genuine.
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Same as IsEntry but without Registered, so it is True only for pending Modified,
        ''' Appended or Deleted changes.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case myEditFlag

                Case EEditFlag.Modified, EEditFlag.Appended, EEditFlag.Deleted
                    ' If facts are genuine.
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Covers both error states. NotRegistered and every entry state return False.
        ''' </summary>
        Public Function IsError() As Boolean

            Select Case myEditFlag
                Case EEditFlag.OnError, EEditFlag.OnErrorDuplicate

                    '' If facts are genuine.
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        Public Function IsDeleted() As Boolean

            Select Case myEditFlag
                Case EEditFlag.Deleted

                    '' If facts are genuine.
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        ''' <summary>
        ''' True for any item that is either an entry or in error, so only the remaining flag
        ''' values, such as NotRegistered, give False. Or evaluates both calls, which is harmless
        ''' because neither changes state.
        ''' </summary>
        Public Function IsExist() As Boolean
            Return IsEntry() Or IsError()
        End Function

#End Region

        ''' <summary>
        ''' ExecuteCounterClearの設定/取得を行う
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnoreAttribute()> _
        Public Property IsExecuteCounterClear() As Boolean
            Get
                ' CBool parses the stored text. The "True" and "False" that the setter writes
                ' convert back exactly.
                Return CBool(myExecuteCounterClear)
            End Get
            Set(ByVal value As Boolean)
                myExecuteCounterClear = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' 一覧の表示非表示フラグを設定/取得
        ''' at Common.CTrackItemListView.vb
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <XmlIgnoreAttribute()> _
        Public Property IsDisplayValue() As Boolean
            Get
                ' Marked XmlIgnore, so XML serialization does not write it. After a round trip
                ' through XML it comes back as the field default, True.
                Return Me.myIsDisplay
            End Get
            Set(ByVal value As Boolean)
                Me.myIsDisplay = value
            End Set
        End Property
        Private myIsDisplay As Boolean = True

#Region " Package Method "
        ''' <summary>
        ''' These name lists are shared by all instances and are built once by the shared
        ''' constructor, before any shared member is first used.
        ''' </summary>
        Private Shared m_PackageDataName As StringCollection
        Private Shared m_CounterPackageDataName As StringCollection

        ''' <summary>
        ''' The order of the names added here is the column order. GetPackageDataRecord and
        ''' GetCounterPackageDataRecord append their values in this same sequence: 17 package
        ''' columns and 5 counter columns.
        ''' </summary>
        Shared Sub New()
            ' CSV出力用ヘッダ作成
            m_PackageDataName = New StringCollection()
            m_PackageDataName.Add("ChangePassFlg")
            m_PackageDataName.Add("Password")
            m_PackageDataName.Add("TrackID")
            m_PackageDataName.Add("TrackName")
            m_PackageDataName.Add("BoxNumberLimitOn")
            m_PackageDataName.Add("BoxNumberLimit")
            m_PackageDataName.Add("TotalPrintLimitOn")
            m_PackageDataName.Add("TotalPrintLimit")
            m_PackageDataName.Add("BwPrintLimitOn")
            m_PackageDataName.Add("BwPrintPrint")
            m_PackageDataName.Add("BwPrintLimit")
            m_PackageDataName.Add("ColorPrintLimitOn")
            m_PackageDataName.Add("ColorPrintPrint")
            m_PackageDataName.Add("ColorPrintLimit")
            m_PackageDataName.Add("ColorSend")
            ' The record writer leaves this column empty: it appends a bare tab at this position.
            m_PackageDataName.Add("TrackType")  'empty... 
            m_PackageDataName.Add("TrackInfo")

            m_CounterPackageDataName = New StringCollection()
            m_CounterPackageDataName.Add("TrackID")
            ' Unlike the package record, the counter record fills this column from
            ' TrackSetting.TrackType.
            m_CounterPackageDataName.Add("TrackType")  'empty... 
            m_CounterPackageDataName.Add("TotalPrintCount")
            m_CounterPackageDataName.Add("BwPrintCount")
            m_CounterPackageDataName.Add("ColorPrintCount")

        End Sub

        ''' <summary>
        ''' CSV用パッケージヘッダと区切り文字を取得
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Shared Function GetPackageHeader() As String
            ' Joins every name except the last with a trailing tab and then appends the last name
            ' with no tab. With the counter list this gives TrackID, tab, TrackType, tab, and so
            ' on up to ColorPrintCount. The fields are separated by tabs even though the summary
            ' says CSV.
            Dim strBuf As New StringBuilder
            For i As Integer = 0 To m_PackageDataName.Count - 2
                strBuf.Append(m_PackageDataName(i) + Constants.vbTab)
            Next
            strBuf.Append(m_PackageDataName((m_PackageDataName.Count - 1)))

            Return strBuf.ToString()
        End Function
        ''' <summary>
        ''' CSV用カウンターパッケージヘッダと区切り文字を取得
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Shared Function GetCounterPackageHeader() As String
            ' Uses the same join as GetPackageHeader, applied to the five counter column names.
            Dim strBuf As New StringBuilder

            For i As Integer = 0 To m_CounterPackageDataName.Count - 2
                strBuf.Append(m_CounterPackageDataName(i) + Constants.vbTab)
            Next
            strBuf.Append(m_CounterPackageDataName((m_CounterPackageDataName.Count - 1)))

            Return strBuf.ToString()
        End Function

        ''' <summary>
        ''' CSV用データ行の出力イメージ
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetPackageDataRecord() As String
            ' Produces one value per header column, in the same order and with the same tabs, so
            ' changing either list means changing the other too.
            Dim strBuf As New StringBuilder
            ' Only Nothing yields False. An empty-string password still writes True into the
            ' ChangePassFlg column.
            If Me.TrackSetting.TrackPassword Is Nothing Then
                ' パスワード無し
                strBuf.Append(Boolean.FalseString + Constants.vbTab)
            Else
                ' パスワード設定
                strBuf.Append(Boolean.TrueString + Constants.vbTab)
            End If

            ' Where the password is Nothing, string concatenation in VB treats it as an empty
            ' string, so the column is written empty.
            strBuf.Append(Me.TrackSetting.TrackPassword + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TrackID + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TrackName + Constants.vbTab)
            ' The result of IsLimitOn() is joined with &, which writes it as its text form.
            strBuf.Append(Me.TrackSetting.BoxNumberLimit.IsLimitOn() & Constants.vbTab)
            strBuf.Append(Me.TrackSetting.BoxNumberLimit.Limit + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TotalPrint.LimitOn + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TotalPrint.Limit + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.BwPrint.LimitOn + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.BwPrint.Print + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.BwPrint.Limit + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.ColorPrint.LimitOn + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.ColorPrint.Print + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.ColorPrint.Limit + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.ColorSend.Send + Constants.vbTab)
            ' A bare tab gives an empty value for the TrackType column. This keeps TrackInfo in
            ' the seventeenth position.
            strBuf.Append(Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TrackInfo)
            Return strBuf.ToString()
        End Function
        ''' <summary>
        ''' CSV用カウンターデータ行の出力イメージ
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetCounterPackageDataRecord() As String
            ' Starts with TrackID and TrackType, then appends three counts looked up by counter
            ' type. Any type not found leaves its column empty.
            Dim strBuf As New StringBuilder

            strBuf.Append(Me.TrackSetting.TrackID + Constants.vbTab)
            strBuf.Append(Me.TrackSetting.TrackType + Constants.vbTab)

            Dim totalCount As String = ""
            Dim BwCount As String = ""
            Dim FullColorCount As String = ""
            ' Scans the counter list and keeps the Count of each item whose type is Total, Bw or
            ' FullColor. The FullColor value fills the ColorPrintCount column. If a type appears
            ' more than once, a later item overwrites an earlier one.
            For i As Integer = 0 To Me.TrackCounter.TotalCounterList.Count - 1
                If Me.TrackCounter.TotalCounterList(i).CounterType = "Total" Then
                    totalCount = Me.TrackCounter.TotalCounterList(i).Count
                End If
                If Me.TrackCounter.TotalCounterList(i).CounterType = "Bw" Then
                    BwCount = Me.TrackCounter.TotalCounterList(i).Count
                End If
                If Me.TrackCounter.TotalCounterList(i).CounterType = "FullColor" Then
                    FullColorCount = Me.TrackCounter.TotalCounterList(i).Count
                End If
                ' Stops early once all three values are non-empty. A found Count that is "" does
                ' not count as found. Example: items Bw=10, Total=30, FullColor=20 give the tail
                ' "30", tab, "10", tab, "20".
                If totalCount.Length > 0 AndAlso BwCount.Length > 0 AndAlso FullColorCount.Length > 0 Then

                    Exit For
                End If
            Next
            ' The last count has no trailing tab, matching GetCounterPackageHeader.
            strBuf.Append(totalCount + Constants.vbTab)
            strBuf.Append(BwCount + Constants.vbTab)
            strBuf.Append(FullColorCount)

            Return strBuf.ToString()
        End Function

#End Region

    End Class
#End Region


#Region " TrackInfoCollection Class "
    ''' <summary>
    ''' CTrackInfoCollection
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
   <System.Xml.Serialization.XmlTypeAttribute(NameSpace:="DataObjectV511s.Device.UserAuth")> _
    Public Class CTrackInfoCollection : Inherits CollectionBase
        Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable

        ''' <summary>
        ''' The getter casts the stored object to CTrackInfo. Both the getter and the setter throw
        ''' for an index outside 0 to Count-1.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CTrackInfo
            Get
                Return CType(Me.List.Item(index), CTrackInfo)
            End Get
            Set(ByVal value As CTrackInfo)
                Me.List.Item(index) = value
            End Set
        End Property
        Public Function Add(ByVal value As CTrackInfo) As Integer
            Return Me.List.Add(value)
        End Function
        ''' <summary>
        ''' CTrackInfo only overloads Equals for its own type and does not override Equals(Object).
        ''' IndexOf, Contains and Remove therefore match by reference, not by value.
        ''' </summary>
        Public Function IndexOf(ByVal value As CTrackInfo) As Integer
            Return Me.List.IndexOf(value)
        End Function
        Public Sub Insert(ByVal index As Integer, ByVal value As CTrackInfo)
            Me.List.Insert(index, value)
        End Sub
        Public Sub Remove(ByVal value As CTrackInfo)
            Me.List.Remove(value)
        End Sub
        Public Function Contains(ByVal value As CTrackInfo) As Boolean
            Return (Me.List.Contains(value))
        End Function
        ''' <summary>
        ''' Builds a new collection from each item's Copy, so edit flags and display state are
        ''' carried over in the same order.
        ''' </summary>
        Public Function Copy() As CTrackInfoCollection
            Dim objInfo As New CTrackInfoCollection
            For i As Integer = 0 To Me.Count - 1
                objInfo.Add(Me(i).Copy)
            Next
            Return objInfo
        End Function
        ''' <summary>
        ''' 同値判定処理
        ''' </summary>
        ''' <param name="objInfo">値設定先</param>
        ''' <returns>True:同値 False:非同値</returns>
        ''' <remarks></remarks>
        Public Overloads Function Equals(ByVal objInfo As CTrackInfoCollection) As Boolean
            ' A Nothing argument is never equal, and returning here stops Count from being read on
            ' Nothing.
            If objInfo Is Nothing Then
                Return False
            End If
            '個数が異なったら非同値
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            ' Compares items in pairs at the same index through CTrackInfo.Equals. Because of
            ' that, EditFlag and display state do not affect the result.
            For i As Integer = 0 To Me.Count - 1
                '同値判定
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next
            Return True         '全項目一致した場合
        End Function
        ''' <summary>
        ''' Skips any item whose TrackID text fails IsNumeric. It returns the first item whose
        ''' numeric value matches, so "007" matches 7, and it returns Nothing when no item matches.
        ''' </summary>
        Public ReadOnly Property ItemByTrackID(ByVal TrackID As Integer) As CTrackInfo

            Get
                For i As Integer = 0 To Count - 1
                    If IsNumeric(Me(i).TrackSetting.TrackID) Then
                        If Convert.ToInt32(Me(i).TrackSetting.TrackID) = TrackID Then
                            Return Me(i)
                        End If
                    End If
                Next
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property ItemByTrackName(ByVal TrackName As String) As CTrackInfo

            Get
                ' Nothing and "" never match any item. The loop compares names with case-sensitive
                ' String.Equals and returns the first item that matches.
                If TrackName Is Nothing OrElse TrackName.Equals("") Then Return Nothing
                For i As Integer = 0 To Count - 1
                    If TrackName.Equals(Me(i).TrackSetting.TrackName) Then
                        Return Me(i)
                    End If
                Next
                Return Nothing
            End Get
        End Property
#Region " このクラス独自のメソッド "
        ''' <summary>
        ''' Addされているデータの件数
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetEntryCount() As Integer
            ' Counts only items whose flag is exactly Registered. Modified, Appended and Deleted
            ' items, which IsEntry accepts, are not counted here.
            Dim iCount As Integer = 0
            For i As Integer = 0 To Count - 1
                If Me(i).EditFlag = EEditFlag.Registered Then
                    iCount += 1
                End If
            Next
            Return iCount
        End Function

        ''' <summary>エラー有無チェック処理</summary>
        ''' <returns> True:Error発生 ／ False:Error無し</returns>
        Public Function IsError() As Boolean
            ' Returns True at the first item in error. An empty collection gives False.
            For i As Integer = 0 To Me.Count - 1
                If Me(i).IsError() = True Then
                    Return True
                End If
            Next
            Return False         'Error無し
        End Function

        ''' <summary>編集(変更,追加,削除)有無チェック処理</summary>
        ''' <returns> True:編集済み ／ False:未編集</returns>
        Public Function IsEdited() As Boolean
            ' Stops at the first item with a pending change. An empty collection, or one that
            ' holds only Registered and NotRegistered items, gives False.
            For i As Integer = 0 To Me.Count - 1
                If Me(i).IsEdited() = True Then
                    Return True
                End If
            Next
            Return False         '未編集
        End Function
#End Region

#Region " ICopyPastable メンバ "

        ''' <summary>
        ''' このオブジェクトが適用するバージョンを表すキーを返します。
        ''' </summary>
        ''' <returns>バージョンキー</returns>
        ''' <remarks></remarks>
        Public Function VersionKey() As String Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.VersionKey
            ' Returns a fixed key that is the same for every instance of this collection.
            Return "DataObjectV511s"
        End Function

        ''' <summary>
        ''' 複製を返します。
        ''' </summary>
        ''' <returns>複製</returns>
        ''' <remarks>
        ''' 捨てられるオブジェクトのフィールドや、一時利用するフィールド等、
        ''' 必要に応じて実装者が実装します。
        ''' </remarks>
        Public Overloads Function Clone() As Object Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.Clone
            ' Returns the Copy result typed as Object, so callers must cast it back to
            ' CTrackInfoCollection.
            Return Copy()
        End Function

        ''' <summary>
        ''' シリアライズ時に呼び出されます。バージョンを表す型を指定します。
        ''' </summary>
        ''' <param name="info">シリアライズ情報</param>
        ''' <param name="context">シリアライズコンテキスト</param>
        Public Sub GetObjectData(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext) Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.GetObjectData
            '保存時にバージョンをセットする
            info.SetType(GetType(CTrackInfoCollection))
        End Sub

        ''' <summary>
        ''' データ数を返します。
        ''' </summary>
        ''' <returns>データ数</returns>
        Public Function DataCount() As Integer Implements DRADEVIO.bt.psa.v2.DataObject.ICopyPastable.DataCount
            ' Counts every item regardless of its edit flag. This differs from GetEntryCount,
            ' which counts only Registered items.
            Return Me.Count
        End Function

#End Region

    End Class
#End Region

End Namespace
