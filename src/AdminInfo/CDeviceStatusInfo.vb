' Bundles a device's status views (printer, scanner, system, power and temporary rescue), each
' held as a separate object created at construction. Copy and Equals handle the five parts
' uniformly. Copy builds a new instance and replaces each part with that part's own Copy. Equals
' compares the parts in declaration order, delegates to their Equals overloads and stops at the
' first mismatch.
Imports System.Xml.Serialization

Namespace AdminInfo
    ''' <summary>
    ''' 機器の状態情報を管理するデータクラスです。
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo")> _
    Public Class CDeviceStatusInfo

        ''' <summary>
        ''' Each part is created eagerly, so the getters on a new instance return empty objects
        ''' rather than Nothing.
        ''' </summary>
        Private myPrinterStatus As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPrinterStatus
        Private myScannerStatus As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CScannerStatus
        Private mySystemStatus As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CSystemStatus
        Private myPowerStatus As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPowerStatus
        Private myTemporaryRescue As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CTemporaryRescue

        ' ''' <summary>
        ' ''' プリンタ状態情報を取得します。
        ' ''' </summary>
        Public Property PrinterStatus() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPrinterStatus
            Get
                Return Me.myPrinterStatus
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPrinterStatus)
                ' The setters keep the given object by reference, so the caller and this instance
                ' share it afterwards.
                myPrinterStatus = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' スキャナー状態情報を取得します。
        ' ''' </summary>
        Public Property ScannerStatus() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CScannerStatus
            Get
                Return Me.myScannerStatus
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CScannerStatus)
                myScannerStatus = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' システムステータス情報を取得します。
        ' ''' </summary>
        Public Property SystemStatus() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CSystemStatus
            Get
                Return Me.mySystemStatus
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CSystemStatus)
                mySystemStatus = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' 電源ステータス情報を取得します。
        ' ''' </summary>
        Public Property PowerStatus() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPowerStatus
            Get
                Return Me.myPowerStatus
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CPowerStatus)
                myPowerStatus = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' テンポラリーレスキュー情報を取得します。
        ' ''' </summary>
        Public Property TemporaryRescue() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CTemporaryRescue
            Get
                Return Me.myTemporaryRescue
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Status.CTemporaryRescue)
                myTemporaryRescue = value
            End Set
        End Property

        ''' <summary>
        ''' The constructor's empty parts are replaced right away by copies of this instance's
        ''' parts. A part set to Nothing makes its Copy call throw.
        ''' </summary>
        Public Shadows Function Copy() As CDeviceStatusInfo
            Dim objInfo As New CDeviceStatusInfo()
            With objInfo
                .PrinterStatus = Me.PrinterStatus.Copy
                .ScannerStatus = Me.ScannerStatus.Copy
                .SystemStatus = Me.SystemStatus.Copy
                .PowerStatus = Me.PowerStatus.Copy
                .TemporaryRescue = Me.TemporaryRescue.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, because the With block reads its members. A False from an
        ''' earlier part means the later parts are not compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeviceStatusInfo) As Boolean
            With objInfo
                If Not Me.PrinterStatus.Equals(.PrinterStatus) Then Return False
                If Not Me.ScannerStatus.Equals(.ScannerStatus) Then Return False
                If Not Me.SystemStatus.Equals(.SystemStatus) Then Return False
                If Not Me.PowerStatus.Equals(.PowerStatus) Then Return False
                If Not Me.TemporaryRescue.Equals(.TemporaryRescue) Then Return False
            End With
            Return True
        End Function

    End Class

End Namespace
