' Defines the device-level data objects that group per-area information types into trees of child
' objects for XML serialization. CDeviceData holds authentication, address, admin-setting and box
' objects; CDeviceAdminSetting and CDeviceBox each hold four children, CDeviceAdminInfo eight and
' CDeviceVersionInf two. Each constructor creates every child, each Copy rebuilds the tree by
' calling Copy on every child, and each typed Equals walks the children in declaration order and
' stops at the first one that differs. CDeviceData also maps the panel unit text in its admin
' setting to a UnitType value.
Imports System
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Box
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version

''' <summary>
''' 管理情報
''' </summary>
''' <history>
''' 11.02.10 PJT名 DeviceAdminInfo クラス作成
''' </history>
<System.Xml.Serialization.XmlTypeAttribute(Namespace := "DataObjectV511s.Device")> _
Public Class CDeviceAdminInfo

#Region "Fields"

    ''' <summary>
    ''' The constructor creates every field, and Copy and Equals call methods on each without
    ''' checks. Assigning Nothing through one of these properties therefore makes those methods
    ''' throw NullReferenceException.
    ''' </summary>
    Private myStatusInfo As CDeviceStatusInfo
    Private myCounterInfo As CDeviceCounterInfo
    Private myStorageInf As CStorageInf
    Private myTbsCertificateInf As CTbsCertificateInf
    Private myConsumableList As CConsumableList
    Private myDevicePartStatus As CDevicePartStatus
    Private myEnableFunctionInfo As CEnableFunctionInfo
    Private myEnableFunctionInfo2 As CEnableFunctionInfo2

#End Region

#Region "Properties"
    ''' <summary>
    ''' The setter stores the reference it is given, so the caller and this object then share that
    ''' child. Call Copy first if the two must stay independent.
    ''' </summary>
    Public Property StatusInfo() As CDeviceStatusInfo
        Get
            Return myStatusInfo
        End Get
        Set(ByVal value As CDeviceStatusInfo)
            myStatusInfo = value
        End Set
    End Property

    Public Property CounterInfo() As CDeviceCounterInfo
        Get
            Return myCounterInfo
        End Get
        Set(ByVal value As CDeviceCounterInfo)
            myCounterInfo = value
        End Set
    End Property

    Public Property StorageInf() As CStorageInf
        Get
            Return myStorageInf
        End Get
        Set(ByVal value As CStorageInf)
            myStorageInf = value
        End Set
    End Property

    Public Property TbsCertificateInf() As CTbsCertificateInf
        Get
            Return myTbsCertificateInf
        End Get
        Set(ByVal value As CTbsCertificateInf)
            myTbsCertificateInf = value
        End Set
    End Property

    Public Property ConsumableList() As CConsumableList
        Get
            Return myConsumableList
        End Get
        Set(ByVal value As CConsumableList)
            myConsumableList = value
        End Set
    End Property

    Public Property DevicePartStatus() As CDevicePartStatus
        Get
            Return myDevicePartStatus
        End Get
        Set(ByVal value As CDevicePartStatus)
            myDevicePartStatus = value
        End Set
    End Property

    Public Property EnableFunctionInfo() As CEnableFunctionInfo
        Get
            Return myEnableFunctionInfo
        End Get
        Set(ByVal value As CEnableFunctionInfo)
            myEnableFunctionInfo = value
        End Set
    End Property

    Public Property EnableFunctionInfo2() As CEnableFunctionInfo2
        Get
            Return myEnableFunctionInfo2
        End Get
        Set(ByVal value As CEnableFunctionInfo2)
            myEnableFunctionInfo2 = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 コンストラクタ
    ''' </history>
    Public Sub New()
        ' XmlSerializer needs a public parameterless constructor. Creating every child here also
        ' means any property absent from the XML keeps a constructed child instead of Nothing.
        myStatusInfo = New CDeviceStatusInfo
        myCounterInfo = New CDeviceCounterInfo
        myStorageInf = New CStorageInf
        myTbsCertificateInf = New CTbsCertificateInf
        myConsumableList = New CConsumableList
        myDevicePartStatus = New CDevicePartStatus
        myEnableFunctionInfo = New CEnableFunctionInfo
        myEnableFunctionInfo2 = New CEnableFunctionInfo2
    End Sub
    ''' <summary>
    ''' 複製を作成します
    ''' </summary>
    ''' <returns>複製を返します</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 複製作成メンバ作成
    ''' </history>
    Public Function Copy() As CDeviceAdminInfo

        Dim Obj As New CDeviceAdminInfo

        With Obj
            ' Each child is cloned by its own Copy, so how deep the clone goes in each branch
            ' depends on that child's Copy. Assigning the property directly instead would share
            ' the instance with the source.
            .StatusInfo = StatusInfo.Copy
            .CounterInfo = CounterInfo.Copy
            .StorageInf = StorageInf.Copy
            .TbsCertificateInf = TbsCertificateInf.Copy
            .ConsumableList = ConsumableList.Copy
            .DevicePartStatus = DevicePartStatus.Copy()
            .EnableFunctionInfo = EnableFunctionInfo.Copy()
            .EnableFunctionInfo2 = EnableFunctionInfo2.Copy
        End With

        Return Obj

    End Function
    ''' <summary>
    ''' 比較をします
    ''' </summary>
    ''' <param name="objInfo">比較対象オブジェクト</param>
    ''' <returns>True=同じ,False=異なる</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 比較メンバ作成
    ''' </history>
    Public Function Equals(ByVal objInfo As CDeviceAdminInfo) As Boolean
        ' Passing Nothing throws at the first member access here rather than returning False. This
        ' typed overload does not override Object.Equals, so comparisons made through Object stay
        ' reference-based.
        With objInfo

            ' Children are compared in declaration order. A mismatch in StatusInfo returns False
            ' without examining the other seven.
            If Not StatusInfo.Equals(.StatusInfo) Then
                Return False
            End If
            If Not CounterInfo.Equals(.CounterInfo) Then
                Return False
            End If
            If Not StorageInf.Equals(.StorageInf) Then
                Return False
            End If
            If Not TbsCertificateInf.Equals(.TbsCertificateInf) Then
                Return False
            End If
            If Not ConsumableList.Equals(.ConsumableList) Then
                Return False
            End If
            If Not DevicePartStatus.Equals(.DevicePartStatus) Then
                Return False
            End If
            If Not EnableFunctionInfo.Equals(.EnableFunctionInfo) Then
                Return False
            End If
            If Not EnableFunctionInfo2.Equals(.EnableFunctionInfo2) Then
                Return False
            End If


        End With

        ' Reached only when all eight child comparisons reported equal.
        Return True

    End Function
#End Region

End Class
''' <summary>
''' 管理設定 情報
''' </summary>
''' <history>
''' 11.02.10 PJT名 DeviceAdminSetting クラス作成
''' </history>
<System.Xml.Serialization.XmlTypeAttribute(Namespace := "DataObjectV511s.Device")> _
Public Class CDeviceAdminSetting

#Region "Fields"

    ''' <summary>
    ''' All four children are created in the constructor and are dereferenced by Copy and Equals
    ''' without null checks.
    ''' </summary>
    Private myDeviceDetailInfo As CDeviceDetailInfo
    Private myPermanentSetting As CDevicePermanentSetting
    Private myInterfaceSetting As CInterfaceSetting
    Private myNetworkSetting As CDeviceNetworkSetting

#End Region

#Region "Properties"

    Public Property DeviceDetailInfo() As CDeviceDetailInfo
        Get
            Return myDeviceDetailInfo
        End Get
        Set(ByVal value As CDeviceDetailInfo)
            myDeviceDetailInfo = value
        End Set
    End Property

    Public Property PermanentSetting() As CDevicePermanentSetting
        Get
            Return myPermanentSetting
        End Get
        Set(ByVal value As CDevicePermanentSetting)
            myPermanentSetting = value
        End Set
    End Property

    Public Property InterfaceSetting() As CInterfaceSetting
        Get
            Return myInterfaceSetting
        End Get
        Set(ByVal value As CInterfaceSetting)
            myInterfaceSetting = value
        End Set
    End Property

    Public Property NetworkSetting() As CDeviceNetworkSetting
        Get
            Return myNetworkSetting
        End Get
        Set(ByVal value As CDeviceNetworkSetting)
            myNetworkSetting = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 コンストラクタ
    ''' </history>
    Public Sub New()
        ' These objects are built before any caller or the serializer touches the instance.
        ' WhatIsMyUnitType in CDeviceData relies on PermanentSetting existing.
        myDeviceDetailInfo = New CDeviceDetailInfo
        myPermanentSetting = New CDevicePermanentSetting
        myInterfaceSetting = New CInterfaceSetting
        myNetworkSetting = New CDeviceNetworkSetting
    End Sub
    ''' <summary>
    ''' 複製を作成します
    ''' </summary>
    ''' <returns>複製を返します</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 複製作成メンバ作成
    ''' </history>
    Public Function Copy() As CDeviceAdminSetting

        Dim Obj As New CDeviceAdminSetting

        With Obj
            ' Each branch is cloned through its own Copy, so the new CDeviceAdminSetting holds no
            ' child reference of the source.
            .DeviceDetailInfo = DeviceDetailInfo.Copy
            .PermanentSetting = PermanentSetting.Copy
            .InterfaceSetting = InterfaceSetting.Copy
            .NetworkSetting = NetworkSetting.Copy
        End With

        Return Obj

    End Function
    ''' <summary>
    ''' 比較をします
    ''' </summary>
    ''' <param name="objInfo">比較対象オブジェクト</param>
    ''' <returns>True=同じ,False=異なる</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 比較メンバ作成
    ''' </history>
    Public Function Equals(ByVal objInfo As CDeviceAdminSetting) As Boolean
        With objInfo

            ' The comparison runs DeviceDetailInfo, PermanentSetting, InterfaceSetting, then
            ' NetworkSetting. What counts as equal inside each one is decided by that child's
            ' Equals.
            If Not DeviceDetailInfo.Equals(.DeviceDetailInfo) Then
                Return False
            End If
            If Not PermanentSetting.Equals(.PermanentSetting) Then
                Return False
            End If
            If Not InterfaceSetting.Equals(.InterfaceSetting) Then
                Return False
            End If
            If Not NetworkSetting.Equals(.NetworkSetting) Then
                Return False
            End If


        End With

        Return True

    End Function
#End Region

End Class
''' <summary>
''' ボックス　情報
''' </summary>
''' <history>
''' 11.02.10 PJT名 DeviceBox クラス作成
''' </history>
<System.Xml.Serialization.XmlTypeAttribute(Namespace := "DataObjectV511s.Device")> _
Public Class CDeviceBox

#Region "Fields"

    ''' <summary>
    ''' The three box lists and the configuration object are created in the constructor and cloned
    ''' and compared as whole units through their own methods.
    ''' </summary>
    Private myUserBoxList As CUserBoxList
    Private myRelayBoxList As CRelayBoxList
    Private myBulletinBoardBoxList As CBulletinBoardBoxList
    Private myBoxConfigurationInfo As CSystemBoxConfiguration

#End Region

#Region "Properties"

    Public Property UserBoxList() As CUserBoxList
        Get
            Return myUserBoxList
        End Get
        Set(ByVal value As CUserBoxList)
            myUserBoxList = value
        End Set
    End Property

    Public Property RelayBoxList() As CRelayBoxList
        Get
            Return myRelayBoxList
        End Get
        Set(ByVal value As CRelayBoxList)
            myRelayBoxList = value
        End Set
    End Property
    Public Property BulletinBoardBoxList() As CBulletinBoardBoxList
        Get
            Return myBulletinBoardBoxList
        End Get
        Set(ByVal value As CBulletinBoardBoxList)
            myBulletinBoardBoxList = value
        End Set
    End Property
    Public Property BoxConfigurationInfo() As CSystemBoxConfiguration
        Get
            Return myBoxConfigurationInfo
        End Get
        Set(ByVal value As CSystemBoxConfiguration)
            myBoxConfigurationInfo = value
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 コンストラクタ
    ''' </history>
    Public Sub New()
        ' Creating empty lists here lets Copy and Equals run on a fresh CDeviceBox before any
        ' boxes have been added.
        myUserBoxList = New CUserBoxList
        myRelayBoxList = New CRelayBoxList
        myBulletinBoardBoxList = New CBulletinBoardBoxList
        myBoxConfigurationInfo = New CSystemBoxConfiguration
    End Sub
    ''' <summary>
    ''' 複製を作成します
    ''' </summary>
    ''' <returns>複製を返します</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 複製作成メンバ作成
    ''' </history>
    Public Function Copy() As CDeviceBox

        Dim Obj As New CDeviceBox

        With Obj
            ' Each list is cloned through its own Copy instead of being assigned, so adding a box
            ' to the clone's list cannot reach the source through a shared list instance.
            .UserBoxList = UserBoxList.Copy
            .RelayBoxList = RelayBoxList.Copy
            .BulletinBoardBoxList = BulletinBoardBoxList.Copy
            .BoxConfigurationInfo = BoxConfigurationInfo.Copy
        End With

        Return Obj

    End Function
    ''' <summary>
    ''' 比較をします
    ''' </summary>
    ''' <param name="objInfo">比較対象オブジェクト</param>
    ''' <returns>True=同じ,False=異なる</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 比較メンバ作成
    ''' </history>
    Public Function Equals(ByVal objInfo As CDeviceBox) As Boolean
        With objInfo

            ' UserBoxList is compared first. How list contents and order count toward equality is
            ' left to that list type's Equals.
            If Not UserBoxList.Equals(.UserBoxList) Then
                Return False
            End If
            If Not RelayBoxList.Equals(.RelayBoxList) Then
                Return False
            End If
            If Not BulletinBoardBoxList.Equals(.BulletinBoardBoxList) Then
                Return False
            End If
            If Not BoxConfigurationInfo.Equals(.BoxConfigurationInfo) Then
                Return False
            End If

        End With
        ' All four box children matched.
        Return True
    End Function
#End Region

End Class
''' <summary>
''' ComImageDevice 情報
''' </summary>
''' <history>
''' 11/02/10 PJT名 DeviceData クラス作成
''' </history>
<System.Xml.Serialization.XmlTypeAttribute(Namespace := "DataObjectV511s.Device")> _
Public Class CDeviceData

#Region "Fields"

    ''' <summary>
    ''' This is the root of the device tree. Each field is created in the constructor and cloned and
    ''' compared recursively, so replacing one with Nothing breaks Copy, Equals and, for the admin
    ''' setting, WhatIsMyUnitType.
    ''' </summary>
    Private myAuthentication As CAuthentication
    Private myAddress As CAddress
    Private myDeviceAdminSetting As CDeviceAdminSetting
    Private myDeviceBox As CDeviceBox

#End Region

#Region "Properties"
    Public Property Authentication() As CAuthentication
        Get
            Return myAuthentication
        End Get
        Set(ByVal value As CAuthentication)
            myAuthentication = value
        End Set
    End Property

    Public Property Address() As CAddress
        Get
            Return myAddress
        End Get
        Set(ByVal value As CAddress)
            myAddress = value
        End Set
    End Property

    Public Property DeviceAdminSetting() As CDeviceAdminSetting
        Get
            Return myDeviceAdminSetting
        End Get
        Set(ByVal value As CDeviceAdminSetting)
            myDeviceAdminSetting = value
        End Set
    End Property

    Public Property DeviceBox() As CDeviceBox
        Get
            Return myDeviceBox
        End Get
        Set(ByVal value As CDeviceBox)
            myDeviceBox = value
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 コンストラクタ
    ''' </history>
    Public Sub New()

        ' The whole child tree, including the nested admin-setting and box objects, is built here.
        ' A new CDeviceData therefore never starts with Nothing branches.
        myAuthentication = New CAuthentication
        myAddress = New CAddress
        myDeviceAdminSetting = New CDeviceAdminSetting
        myDeviceBox = New CDeviceBox

    End Sub
    ''' <summary>
    ''' 複製を作成します
    ''' </summary>
    ''' <returns>複製を返します</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 複製作成メンバ作成
    ''' </history>
    Public Function Copy() As CDeviceData

        Dim Obj As New CDeviceData

        With Obj
            ' Copying the root triggers Copy down every branch, which makes it the heaviest call
            ' in this tree.
            .Authentication = Authentication.Copy
            .Address = Address.Copy
            .DeviceAdminSetting = DeviceAdminSetting.Copy
            .DeviceBox = DeviceBox.Copy
        End With

        Return Obj

    End Function
    ''' <summary>
    ''' 比較をします
    ''' </summary>
    ''' <param name="objInfo">比較対象オブジェクト</param>
    ''' <returns>True=同じ,False=異なる</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 比較メンバ作成
    ''' </history>
    Public Function Equals(ByVal objInfo As CDeviceData) As Boolean
        With objInfo

            ' Comparison stops at the first differing branch. When authentication differs, the
            ' address, admin-setting and box subtrees are never visited.
            If Not Authentication.Equals(.Authentication) Then
                Return False
            End If
            If Not Address.Equals(.Address) Then
                Return False
            End If
            If Not DeviceAdminSetting.Equals(.DeviceAdminSetting) Then
                Return False
            End If
            If Not DeviceBox.Equals(.DeviceBox) Then
                Return False
            End If

        End With

        Return True

    End Function
    ''' <summary>
    ''' デバイスの単位を返します
    ''' </summary>
    ''' <returns>Metric ,Inch ,InchFraction  デフォルトMetric</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.03.09 PJT名
    ''' </history>
    Public Function WhatIsMyUnitType() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType
        ' This has no initial assignment, but every branch of the Select Case assigns it. The
        ' result is therefore always one of the three UnitType members below.
        Dim rtnUnitType As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType

        ' The unit text is read through DeviceAdminSetting.PermanentSetting.Panel. The constructor
        ' creates the first two levels, but replacing either with Nothing through a setter makes
        ' this line throw.
        Select Case myDeviceAdminSetting.PermanentSetting.Panel.Unit
            Case "Metric"
                rtnUnitType = DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType.Metric
            Case "Inch"
                rtnUnitType = DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType.Inch
            Case "InchFraction"
                rtnUnitType = DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType.InchFraction
            ' Any text other than the three exact strings falls back to Metric, including the
            ' empty string, Nothing or a spelling such as 'mm'. An unrecognised unit thus yields
            ' Metric instead of an error.
            Case Else
                rtnUnitType = DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CEnumDefine.UnitType.Metric
        End Select
        Return rtnUnitType
    End Function
#End Region

End Class
''' <summary>
''' デバイスバージョン
''' </summary>
''' <history>
''' 11.02.10 PJT名 DeviceVersionInf クラス作成
''' </history>
<System.Xml.Serialization.XmlTypeAttribute(Namespace := "DataObjectV511s.Device")> _
Public Class CDeviceVersionInf

#Region "Fields"

    ''' <summary>
    ''' Both version children are created in the constructor and cloned and compared through their
    ''' own methods.
    ''' </summary>
    Private myMIBVersionInf As CMibVersionInf
    Private myOpenApiVersionInf As COpenAPIVersionInf

#End Region

#Region "Properties"
    Public Property MIBVersionInf() As CMibVersionInf
        Get
            Return myMIBVersionInf
        End Get
        Set(ByVal value As CMibVersionInf)
            myMIBVersionInf = value
        End Set
    End Property

    Public Property OpenApiVersionInf() As COpenAPIVersionInf
        Get
            Return myOpenApiVersionInf
        End Get
        Set(ByVal value As COpenAPIVersionInf)
            myOpenApiVersionInf = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 コンストラクタ
    ''' </history>
    Public Sub New()
        ' Creating both children here keeps Copy and Equals from dereferencing Nothing on a new
        ' instance.
        myMIBVersionInf = New CMibVersionInf
        myOpenApiVersionInf = New COpenAPIVersionInf
    End Sub
    ''' <summary>
    ''' 複製を作成します
    ''' </summary>
    ''' <returns>複製を返します</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 複製作成メンバ作成
    ''' </history>
    Public Function Copy() As CDeviceVersionInf

        Dim Obj As New CDeviceVersionInf

        With Obj
            ' Each version child is cloned rather than shared, so the new CDeviceVersionInf holds
            ' no reference from the source.
            .MIBVersionInf = MIBVersionInf.Copy
            .OpenApiVersionInf = OpenApiVersionInf.Copy
        End With

        Return Obj

    End Function
    ''' <summary>
    ''' 比較をします
    ''' </summary>
    ''' <param name="objInfo">比較対象オブジェクト</param>
    ''' <returns>True=同じ,False=異なる</returns>
    ''' <remarks></remarks>
    ''' <history>
    ''' 11.02.10 PJT名 比較メンバ作成
    ''' </history>
    Public Function Equals(ByVal objInfo As CDeviceVersionInf) As Boolean
        With objInfo

            ' The MIB version is compared before the OpenAPI version, and the first mismatch
            ' returns False.
            If Not MIBVersionInf.Equals(.MIBVersionInf) Then
                Return False
            End If
            If Not OpenApiVersionInf.Equals(.OpenApiVersionInf) Then
                Return False
            End If

        End With

        ' True when both version children reported equal.
        Return True
    End Function
#End Region

End Class
