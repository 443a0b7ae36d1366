' Pairs a device serial number with the list of function statuses for that device, serialized as
' the EnableFunctionInfo XML type. Copy takes the serial text as is and copies the list through
' the list's own Copy. Equals compares the serial ordinally before delegating to the list's
' Equals.
Imports System.Xml.Schema
Imports System.Xml.Serialization
Namespace AdminInfo
    ''' <summary>
    ''' 有効機能情報を管理するデータクラスです。
    ''' </summary>
    <XmlTypeAttribute(TypeName:="EnableFunctionInfo")> _
    Public Class CEnableFunctionInfo
        Private myDeviceSerialNumber As String = ""
        ''' <summary>
        ''' The XmlArray settings on FunctionStatusList write this list with unqualified names, each
        ''' entry as a FunctionStatus element.
        ''' </summary>
        Private myFunctionStatusList As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.EnableFunctionInfo.CFunctionStatusList

        ''' <summary>
        ''' 機器の製品シリアル番号を取得します。
        ''' </summary>
        Public Property DeviceSerialNumber As String
            Get
                Return myDeviceSerialNumber
            End Get
            Set(ByVal value As String)
                myDeviceSerialNumber = value
            End Set
        End Property

        ''' <summary>
        ''' //EnableFunctionInfo/FunctionStatusList を編集できるリストを取得します。
        ''' </summary>
        <XmlArray(Form:=XmlSchemaForm.Unqualified), _
         XmlArrayItem(ElementName:="FunctionStatus", Type:=GetType(DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.EnableFunctionInfo.CFunctionStatus), Form:=XmlSchemaForm.Unqualified)> _
        Public Property FunctionStatusList As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.EnableFunctionInfo.CFunctionStatusList
            Get
                Return myFunctionStatusList
            End Get
            Set(ByVal value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.EnableFunctionInfo.CFunctionStatusList)
                myFunctionStatusList = value
            End Set
        End Property

        Public Shadows Function Copy() As CEnableFunctionInfo
            Dim objInfo As New CEnableFunctionInfo
            With objInfo
                .DeviceSerialNumber = Me.DeviceSerialNumber
                .FunctionStatusList = Me.FunctionStatusList.Copy
            End With
            Return objInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CEnableFunctionInfo) As Boolean
            With objInfo
                ' objInfo must not be Nothing. Since the serial starts as empty text, two fresh
                ' instances match here and are then decided by the list comparison.
                If Not Me.DeviceSerialNumber.Equals(.DeviceSerialNumber) Then Return False
                If Not Me.FunctionStatusList.Equals(.FunctionStatusList) Then Return False
            End With
            Return True
        End Function

    End Class

End Namespace
