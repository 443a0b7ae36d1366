' Holds the data gathered for one device and a typed list of such records, both marked for XML
' serialization under the "DataObject" namespace. Each record has identifying strings (model,
' host, MAC, system identifier and name, firmware) and nested objects for device data, admin info,
' version info and constraints. The constructor gives every field an empty string or a fresh
' nested object. Copy and Equals then walk the same twelve properties in the same order and hand
' nested parts to their own Copy and Equals. Helper functions turn strings stored under DeviceData
' into enum values with fixed fallbacks, and the count helpers read only DeviceDataB02's address
' collections.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device
Imports DRADEVIO.bt.psa.v4.DataObjectV511s


Namespace Global.DRADEVIO.bt.psa.v4.DataObjectV511s
''' <summary>
''' MacAddress and the six object-valued properties are reachable only through this class, not
''' through IDevice.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObject")> _
Public Class CDevice
    Implements DRADEVIO.bt.psa.v2.DataObject.IDevice

#Region "プロパティ"

    Private myModelName As String                                                               '換算前の機器名
    Public Property ModelName() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.ModelName
        Set(ByVal Value As String)
            myModelName = Value
        End Set
        Get
            Return myModelName
        End Get
    End Property

    Private myHostAddress As String                                                             'ホストアドレス(IPアドレス)
    Public Property HostAddress() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.HostAddress
        Set(ByVal Value As String)
            myHostAddress = Value
        End Set
        Get
            Return myHostAddress
        End Get
    End Property

    Private myMacAddress As String                                                              'MACアドレス
    Public Property MacAddress() As String
        Set(ByVal Value As String)
            myMacAddress = Value
        End Set
        Get
            Return myMacAddress
        End Get
    End Property

    Private mySysObjectId As String                                                             'SysObjectId
    Public Property SysObjectId() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.SysObjectId
        Set(ByVal Value As String)
            mySysObjectId = Value
        End Set
        Get
            Return mySysObjectId
        End Get
    End Property

    Private mySysName As String                                                                 'SysName
    Public Property SysName() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.SysName
        Set(ByVal Value As String)
            mySysName = Value
        End Set
        Get
            Return mySysName
        End Get
    End Property

    Private myFWVersion As String                                                               'FWVersion
    Public Property FWVersion() As String Implements DRADEVIO.bt.psa.v2.DataObject.IDevice.FWVersion
        Set(ByVal Value As String)
            myFWVersion = Value
        End Set
        Get
            Return myFWVersion
        End Get
    End Property

    ''' <summary>
    ''' DeviceData is the only source read by the three WhatIsMy functions; DeviceDataB02 is the
    ''' only one read by the three count functions.
    ''' </summary>
    Private myDeviceData As Device.CDeviceData                                                  '機器から取得した情報
    Public Property DeviceData() As Device.CDeviceData
        Set(ByVal Value As Device.CDeviceData)
            myDeviceData = Value
        End Set
        Get
            DeviceData = myDeviceData
        End Get
    End Property

    Private myDeviceDataB01 As Device.CDeviceData                                               'Canon
    Public Property DeviceDataB01() As Device.CDeviceData
        Set(ByVal Value As Device.CDeviceData)
            myDeviceDataB01 = Value
        End Set
        Get
            DeviceDataB01 = myDeviceDataB01
        End Get
    End Property

    Private myDeviceDataB02 As Device.CDeviceData                                               'OKIC810
    Public Property DeviceDataB02() As Device.CDeviceData
        Set(ByVal Value As Device.CDeviceData)
            myDeviceDataB02 = Value
        End Set
        Get
            DeviceDataB02 = myDeviceDataB02
        End Get
    End Property

    Private myAdminDeviceInfo As Device.CDeviceAdminInfo
    Public Property AdminDeviceInfo() As Device.CDeviceAdminInfo
        Set(ByVal Value As Device.CDeviceAdminInfo)
            myAdminDeviceInfo = Value
        End Set
        Get
            AdminDeviceInfo = myAdminDeviceInfo
        End Get
    End Property

    Private myDeviceVersionInf As Device.CDeviceVersionInf
    Public Property DeviceVersionInf() As Device.CDeviceVersionInf
        Set(ByVal Value As Device.CDeviceVersionInf)
            myDeviceVersionInf = Value
        End Set
        Get
            DeviceVersionInf = myDeviceVersionInf
        End Get
    End Property

    Private myConstraintsDataList As Device.CConstraintsDataList
    Public Property ConstraintsDataList() As Device.CConstraintsDataList
        Set(ByVal Value As Device.CConstraintsDataList)
            myConstraintsDataList = Value
        End Set
        Get
            ConstraintsDataList = myConstraintsDataList
        End Get
    End Property
#End Region

#Region "Constructor"
    ''' <summary>
    ''' The non-Nothing defaults matter because Copy and Equals call methods on every property
    ''' without null checks, so a freshly built instance can be copied or compared at once;
    ''' assigning Nothing through a setter removes that guarantee.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '初期化
        myModelName = ""
        myHostAddress = ""
        myMacAddress = ""
        mySysObjectId = ""
        mySysName = ""
        myFWVersion = ""
        myDeviceData = New Device.CDeviceData
        myDeviceDataB01 = New Device.CDeviceData
        myDeviceDataB02 = New Device.CDeviceData
        myAdminDeviceInfo = New Device.CDeviceAdminInfo
        myDeviceVersionInf = New Device.CDeviceVersionInf
        myConstraintsDataList = New Device.CConstraintsDataList
    End Sub
#End Region

#Region "メソッド"
    '================================================================================
    '概要　：　コピーを作成のメソッド
    '------------------------------------------------------------------------------
    '戻値　：　Device　：　CDeviceのコピー
    '引数　：　なし
    '================================================================================
    Public Function Copy() As CDevice
        ' Strings are assigned directly because they are immutable, while each nested object goes
        ' through its own Copy instead of being assigned by reference.
        Dim myDevice As New CDevice
        With myDevice
            .ModelName = ModelName
            .HostAddress = HostAddress
            .MacAddress = MacAddress
            .SysObjectId = SysObjectId
            .SysName = SysName
            .FWVersion = FWVersion
            .DeviceData = DeviceData.Copy
            .DeviceDataB01 = DeviceDataB01.Copy
            .DeviceDataB02 = DeviceDataB02.Copy
            .AdminDeviceInfo = AdminDeviceInfo.Copy
            .DeviceVersionInf = DeviceVersionInf.Copy
            .ConstraintsDataList = ConstraintsDataList.Copy
        End With
        Copy = myDevice
    End Function

    '================================================================================
    '概要　：　プロパティ比較のメソッド
    '------------------------------------------------------------------------------
    '戻値　：　Boolean　：　比較結果
    '引数　：　objInfo　：　比較するオブジェクト
    '================================================================================
    Public Function Equals(ByVal objInfo As CDevice) As Boolean
        '各変数の比較
        With objInfo

            ' objInfo must not be Nothing, since its members are read straight away. String.Equals
            ' is ordinal and case-sensitive, so "Printer" against "printer" returns False here.
            ' Checking stops at the first difference.
            If Not (ModelName.Equals(.ModelName)) Then
                Return False
            End If
            If Not (HostAddress.Equals(.HostAddress)) Then
                Return False
            End If
            If Not (MacAddress.Equals(.MacAddress)) Then
                Return False
            End If
            If Not (SysObjectId.Equals(.SysObjectId)) Then
                Return False
            End If
            If Not (SysName.Equals(.SysName)) Then
                Return False
            End If
            If Not (FWVersion.Equals(.FWVersion)) Then
                Return False
            End If
            ' Nested parts are compared by their own Equals, in the same order that Copy copies
            ' them.
            If Not (DeviceData.Equals(.DeviceData)) Then
                Return False
            End If
            If Not (DeviceDataB01.Equals(.DeviceDataB01)) Then
                Return False
            End If
            If Not (DeviceDataB02.Equals(.DeviceDataB02)) Then
                Return False
            End If
            If Not (AdminDeviceInfo.Equals(.AdminDeviceInfo)) Then
                Return False
            End If
            If Not (DeviceVersionInf.Equals(.DeviceVersionInf)) Then
                Return False
            End If
            If Not (ConstraintsDataList.Equals(.ConstraintsDataList)) Then
                Return False
            End If
        End With
        Return True
    End Function

    Public Function WhatIsMyMarketArea() As Device.Common.CEnumDefine.MarketAreaType
        ' The chain assumes DeviceAdminSetting, DeviceDetailInfo and DeviceGeneralInfo are all
        ' non-Nothing on DeviceData.
        Dim myStr As String = myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.MarketArea
        Select Case (myStr)
            Case "Japan"
                Return Device.Common.CEnumDefine.MarketAreaType.Japan
            Case "NorthAmerica"
                Return Device.Common.CEnumDefine.MarketAreaType.NorthAmerica
            Case "Europe"
                Return Device.Common.CEnumDefine.MarketAreaType.Europe
            ' Any other text, including an empty string, gives NorthAmerica, so a result of
            ' NorthAmerica does not prove the stored text was "NorthAmerica".
            Case Else
                Return Device.Common.CEnumDefine.MarketAreaType.NorthAmerica
        End Select
    End Function

    Public Function WhatIsMyFoolsCap() As Device.Common.CEnumDefine.FoolsCapType
        Dim myStr As String = myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo.Fls
        Select Case (myStr)
            Case "Fls1"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls1
            Case "Fls2"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls2
            Case "Fls3"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls3
            Case "Fls4"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls4
            Case "Fls5"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls5
            Case "Fls6"
                Return Device.Common.CEnumDefine.FoolsCapType.Fls6
            ' Unrecognised text falls back to Fls1, the same result as a stored "Fls1".
            Case Else
                Return Device.Common.CEnumDefine.FoolsCapType.Fls1
        End Select
    End Function

    '文字列からEnumへ変換
    '検索キーと一致するパラメータを返す（※検索用の配列はソート済みのものを与える）
    '** 文字列検索は二分法で実装
    Private FaxMarketAreaTbl() As String = _
    {"AR", "AT", "AU", "BE", "BR", "CA", "CH", "CN", "DE", "DK", _
     "ES", "EU", "FI", "FR", "GB", "HK", "IE", "IT", "JP", "KR", _
     "MY", "NL", "NO", "NZ", "OT", "PL", "PT", "SA", "SE", "SG", _
     "TW", "US", "ZA"}


    ''' <summary>
    ''' B_SEARCH法により検索を行う
    ''' </summary>
    ''' <param name="key">検索文字列</param>
    ''' <returns>見つかった場合:該当インデックス / 見つからなかった場合:-1</returns>
    Private Function FaxMarketArea_BSearch(ByVal key As String) As Integer

        ' FaxMarketAreaTbl holds 33 two-letter codes in ascending order at positions 0 to 32. The
        ' position found becomes the result, so inserting a code anywhere but the end shifts every
        ' later index.
        Dim res As Integer = -1
        Dim L As Integer = 0
        ' For 33 entries the upper bound starts at 32.
        Dim U As Integer = FaxMarketAreaTbl.Length - 1
        Dim M As Integer
        Dim chk As Integer

        '規定の検索用配列でソートされていないと、二分法による検索は機能しません

        If key Is Nothing OrElse key = "" Then
            ' Nothing or an empty key returns -1 before any comparison is made.
            Return -1
        End If
        ' The midpoint is computed with floating division and CInt, which rounds .5 to the even
        ' integer. For example, L=17 and U=32 give 24.5, which becomes 24. The result always stays
        ' between L and U, so the loop ends once L passes U.
        While L <= U
            ' ・・・の中央位置を取得
            M = CInt((U + L) / 2)
            ' 検索対象と中央にある要素と比較
            chk = String.Compare(key, FaxMarketAreaTbl(M))
            If chk = 0 Then
                ' key と一致すればその時点で検索終了
                res = M
                Exit While
            ElseIf chk > 0 Then
                ' まだ大きいので中央より上を検索範囲とする
                L = M + 1
            Else
                ' 中央より下を検索範囲とする
                U = M - 1
            End If
        End While
        ' Tracing "JP": M=16 "IE" gives L=17; M=24 "OT" gives U=23; M=20 "MY" gives U=19; M=18
        ' matches, so 18 is returned.
        Return res
    End Function

    Public Function WhatIsMyFaxMarketArea() As Device.Common.CEnumDefine.FaxMarketAreaType

        '/* FaxMarketArea登録値→Enum変換 */
        Dim myGeneralInfo As Device.AdminSetting.DetailInfo.CDeviceGeneralInfo
        ' Reads the same DeviceData general-info chain as the other WhatIsMy functions and needs
        ' the same non-Nothing links.
        myGeneralInfo = myDeviceData.DeviceAdminSetting.DeviceDetailInfo.DeviceGeneralInfo
        Dim mycnt As Integer
        mycnt = FaxMarketArea_BSearch(myGeneralInfo.FaxMarketArea)
        If mycnt <> -1 Then
            ' The table position is cast straight to FaxMarketAreaType, so the enum values must
            ' follow the table order. For example, "JP" at position 18 becomes enum value 18.
            Return CType(mycnt, Device.Common.CEnumDefine.FaxMarketAreaType)
        End If
        ' A code that is Nothing, empty or absent from the table falls back to JP.
        Return Device.Common.CEnumDefine.FaxMarketAreaType.JP
    End Function
#End Region

    ''' <summary>
    ''' Returns the same copy as Copy, typed as Object.
    ''' </summary>
    Function Clone() As Object Implements System.ICloneable.Clone
        Return Copy()
    End Function

    ''' <summary>
    ''' Returns a constant equal to the last segment of this namespace, whatever the instance holds.
    ''' </summary>
    Public Function Key() As String
        Return ("DataObjectV511s")
    End Function

    Public Function GetAbbrCount() As Integer
        ' Exit Function in an Integer function returns the default 0, so a missing DeviceDataB02,
        ' Address or collection gives the same 0 as an empty collection.
        If Me.DeviceDataB02 Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address.AbbrCollection Is Nothing Then
            Exit Function
        End If
        Return Me.DeviceDataB02.Address.AbbrCollection.GetEntryCount
    End Function

    Public Function GetGroupAbbrCount() As Integer
        ' Same Nothing checks and 0 result as GetAbbrCount, applied to GroupAbbrCollection.
        If Me.DeviceDataB02 Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address.GroupAbbrCollection Is Nothing Then
            Exit Function
        End If
        Return Me.DeviceDataB02.Address.GroupAbbrCollection.GetEntryCount
    End Function

    Public Function GetProgramKeyCount() As Integer
        ' Same Nothing checks and 0 result as GetAbbrCount, applied to ProgramKeyCollection.
        If Me.DeviceDataB02 Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address Is Nothing Then
            Exit Function
        End If
        If Me.DeviceDataB02.Address.ProgramKeyCollection Is Nothing Then
            Exit Function
        End If
        Return Me.DeviceDataB02.Address.ProgramKeyCollection.GetEntryCount
    End Function

End Class

''' <summary>
''' A typed wrapper over CollectionBase's inner list that casts entries back to CDevice on read.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObject")> _
Public Class CDeviceList
    Inherits CollectionBase

#Region "プロパティ"
    Default Public Property Item(ByVal index As Integer) As CDevice
        Get
            Item = CType(List(index), CDevice)
        End Get
        Set(ByVal value As CDevice)
            List(index) = value
        End Set
    End Property
#End Region

#Region "メソッド"

    ''' <summary>
    ''' Returns the position at which the inner list stored the new entry.
    ''' </summary>
    Function Add(ByVal value As CDevice) As Integer
        Add = List.Add(value)
    End Function

    ''' <summary>
    ''' IndexOf, Remove and Contains use the inner list's Object.Equals. CDevice only overloads
    ''' Equals for a CDevice argument, so these match by reference, not by property values.
    ''' </summary>
    Function IndexOf(ByVal value As CDevice) As Integer
        IndexOf = List.IndexOf(value)
    End Function

    Sub Insert(ByVal index As Integer, ByVal value As CDevice)
        List.Insert(index, value)
    End Sub

    Sub Remove(ByVal value As CDevice)
        List.Remove(value)
    End Sub

    Function Contains(ByVal value As CDevice) As Boolean
        Contains = List.Contains(value)
    End Function

#End Region

#Region "Copy"

    ''' <summary>
    ''' Builds a new list in the same order, with each element passed through CDevice.Copy, so the
    ''' two lists share no CDevice instances.
    ''' </summary>
    Public Function Copy() As CDeviceList
        Dim objInfo As CDeviceList = New CDeviceList
        Dim i As Integer
        For i = 0 To Count - 1
            objInfo.Add(Me(i).Copy)
        Next
        Copy = objInfo
    End Function

#End Region

#Region "Equals"

    ''' <summary>
    ''' Returns False for Nothing or a different Count. Two empty lists are equal. Elements are
    ''' compared position by position with the CDevice Equals overload, so the same devices in a
    ''' different order do not count as equal.
    ''' </summary>
    Public Function Equals(ByVal objInfo As CDeviceList) As Boolean
        '格納された内容の件数により処理分け
        If objInfo Is Nothing Then
            Return False
        ElseIf Not (objInfo.Count = Count) Then
            Return False

        Else
            Dim i As Integer
            For i = 0 To Count - 1
                ' The argument list's element calls Equals on this list's element, so the
                ' argument's elements must not be Nothing.
                If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                    Return False
                End If
            Next
        End If

        Return True

    End Function
#End Region

    
End Class
End Namespace
