' Collects the status of a device's parts: feed and output tray lists, Adf, platen, key device,
' Hdd, toner list and Rds. Each of these is held in its own object. All eight fields are created
' with New, so a fresh instance holds empty parts instead of Nothing. Copy assembles a new
' instance from each part's Copy. Equals checks the parts in declaration order and returns False
' at the first one that differs.
Imports System.Xml.Serialization

Namespace AdminInfo
    ''' <summary>
    ''' 機器の部位状態情報を管理するデータクラスです。
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo")> _
    Public Class CDevicePartStatus

        ''' <summary>
        ''' Every part starts as its own new instance. A setter can swap in another object, which is
        ''' then held by reference, not copied.
        ''' </summary>
        Private myFeedTrayStatusList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CFeedTrayStatusList
        Private myOutputTrayStatusList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.COutputTrayStatusList
        Private myAdf As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CAdfStatus
        Private myPlaten As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CPlaten
        Private myKeyDevice As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CKeyDevice
        Private myHdd As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CHdd
        Private myTonerStatusList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CTonerStatusList
        Private myRds As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CRds

        ' ''' <summary>
        ' ''' 給紙トレイ状態情報一覧を取得します。
        ' ''' </summary>
        Public Property FeedTrayStatusList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CFeedTrayStatusList
            Get
                Return Me.myFeedTrayStatusList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CFeedTrayStatusList)
                myFeedTrayStatusList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' 排紙トレイ状態情報一覧を取得します。
        ' ''' </summary>
        Public Property OutputTrayStatusList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.COutputTrayStatusList
            Get
                Return Me.myOutputTrayStatusList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.COutputTrayStatusList)
                myOutputTrayStatusList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' 自動原稿送り装置状態情報を取得します。
        ' ''' </summary>
        Public Property Adf() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CAdfStatus
            Get
                Return Me.myAdf
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CAdfStatus)
                myAdf = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' プラテン状態情報を取得します。
        ' ''' </summary>
        Public Property Platen() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CPlaten
            Get
                Return Me.myPlaten
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CPlaten)
                myPlaten = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' キーデバイス状態情報を取得します。
        ' ''' </summary>
        Public Property KeyDevice() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CKeyDevice
            Get
                Return Me.myKeyDevice
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CKeyDevice)
                myKeyDevice = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' HDD状態情報を取得します。
        ' ''' </summary>
        Public Property Hdd() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CHdd
            Get
                Return Me.myHdd
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CHdd)
                myHdd = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' トナー状態情報一覧を取得します。
        ' ''' </summary>
        Public Property TonerStatusList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CTonerStatusList
            Get
                Return Me.myTonerStatusList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CTonerStatusList)
                myTonerStatusList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' RDS状態情報を取得します。
        ' ''' </summary>
        Public Property Rds() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CRds
            Get
                Return Me.myRds
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.PartStatus.CRds)
                myRds = value
            End Set
        End Property

        ''' <summary>
        ''' The empty parts that the new instance was built with are replaced by copies of this
        ''' instance's parts. Any part that was set to Nothing makes its Copy call throw
        ''' NullReferenceException.
        ''' </summary>
        Public Shadows Function Copy() As CDevicePartStatus
            Dim objInfo As New CDevicePartStatus()
            With objInfo
                .FeedTrayStatusList = Me.FeedTrayStatusList.Copy
                .OutputTrayStatusList = Me.OutputTrayStatusList.Copy
                .Adf = Me.Adf.Copy
                .Platen = Me.Platen.Copy
                .KeyDevice = Me.KeyDevice.Copy
                .Hdd = Me.Hdd.Copy
                .TonerStatusList = Me.TonerStatusList.Copy
                .Rds = Me.Rds.Copy()
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. Each check runs the part's Equals overload on this instance
        ''' with the other instance's part as argument, so a Nothing part on this side throws, while
        ''' a Nothing part on the other side is passed to that overload.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDevicePartStatus) As Boolean
            With objInfo
                If Not Me.FeedTrayStatusList.Equals(.FeedTrayStatusList) Then Return False
                If Not Me.OutputTrayStatusList.Equals(.OutputTrayStatusList) Then Return False
                If Not Me.Adf.Equals(.Adf) Then Return False
                If Not Me.Platen.Equals(.Platen) Then Return False
                If Not Me.KeyDevice.Equals(.KeyDevice) Then Return False
                If Not Me.Hdd.Equals(.Hdd) Then Return False
                If Not Me.TonerStatusList.Equals(.TonerStatusList) Then Return False
                ' Rds is compared last, so any earlier mismatch returns before it is touched.
                If Not Me.Rds.Equals(.Rds) Then Return False
            End With
            Return True
        End Function

    End Class

End Namespace
