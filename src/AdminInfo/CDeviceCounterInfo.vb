' Groups the counter data of a device into five parts: total, copy, print and scan/fax counter
' lists, plus a detail counter object. It is serialized under the XML namespace set in its XmlType
' attribute. Every field starts as a new empty instance, so the getters return an object rather
' than Nothing until a setter replaces it. Copy builds a new instance from each part's own Copy.
' Equals walks the same parts in the same order, delegates to each part's Equals and stops at the
' first difference.
Imports System.Xml.Serialization

Namespace AdminInfo
    ''' <summary>
    ''' カウンタ情報を管理するデータクラスです。
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo")> _
    Public Class CDeviceCounterInfo
        ''' <summary>
        ''' The parts are created at construction, so a new instance already holds empty lists and
        ''' an empty detail object.
        ''' </summary>
        Private myTotalCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CTotalCounterInfoList
        Private myCopyCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CCopyCounterInfoList

        Private myPrintCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CPrintCounterInfoList
        Private myScanFaxCounterInfoList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CScanFaxCounterInfoList
        Private myDetailCounterInfo As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CDetailCounterInfo

        ' ''' <summary>
        ' ''' 合計カウンタ情報一覧を取得します。
        ' ''' </summary>
        Public Property TotalCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CTotalCounterInfoList
            Get
                Return Me.myTotalCounterInfoList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CTotalCounterInfoList)
                ' The setters store the given object by reference without copying it, and they
                ' accept Nothing.
                myTotalCounterInfoList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' コピーカウンタ情報一覧を取得します。
        ' ''' </summary>
        Public Property CopyCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CCopyCounterInfoList
            Get
                Return Me.myCopyCounterInfoList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CCopyCounterInfoList)
                myCopyCounterInfoList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' プリントカウンタ情報一覧を取得します。
        ' ''' </summary>
        Public Property PrintCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CPrintCounterInfoList
            Get
                Return Me.myPrintCounterInfoList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CPrintCounterInfoList)
                myPrintCounterInfoList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' スキャンカウンタ情報一覧を取得します。
        ' ''' </summary>
        Public Property ScanFaxCounterInfoList() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CScanFaxCounterInfoList
            Get
                Return Me.myScanFaxCounterInfoList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CScanFaxCounterInfoList)
                myScanFaxCounterInfoList = value
            End Set
        End Property

        ' ''' <summary>
        ' ''' 詳細項目情報一覧を取得します。
        ' ''' </summary>
        Public Property DetailCounterInfo() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CDetailCounterInfo
            Get
                Return Me.myDetailCounterInfo
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.Counter.CDetailCounterInfo)
                myDetailCounterInfo = value
            End Set
        End Property

        ''' <summary>
        ''' Each part is copied through its own Copy; a part that was set to Nothing makes this
        ''' throw NullReferenceException.
        ''' </summary>
        Public Shadows Function Copy() As CDeviceCounterInfo
            Dim objInfo As New CDeviceCounterInfo
            With objInfo
                .TotalCounterInfoList = Me.TotalCounterInfoList.Copy
                .CopyCounterInfoList = Me.CopyCounterInfoList.Copy
                .PrintCounterInfoList = Me.PrintCounterInfoList.Copy
                .ScanFaxCounterInfoList = Me.ScanFaxCounterInfoList.Copy
                .DetailCounterInfo = Me.DetailCounterInfo.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. Each check calls this instance's part with the other's part
        ''' as argument, so equality depends on how each part compares its contents.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeviceCounterInfo) As Boolean
            With objInfo
                If Not Me.TotalCounterInfoList.Equals(.TotalCounterInfoList) Then Return False
                If Not Me.CopyCounterInfoList.Equals(.CopyCounterInfoList) Then Return False
                If Not Me.PrintCounterInfoList.Equals(.PrintCounterInfoList) Then Return False
                If Not Me.ScanFaxCounterInfoList.Equals(.ScanFaxCounterInfoList) Then Return False
                If Not Me.DetailCounterInfo.Equals(.DetailCounterInfo) Then Return False
            End With
            Return True
        End Function

    End Class

End Namespace
