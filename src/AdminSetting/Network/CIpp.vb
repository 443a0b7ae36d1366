' Holds the IPP network settings as a serializable data object: string flags, three descriptive
' text fields, an authentication object, and lists of printer URIs and operations. Callers edit
' the values through the properties, clone the whole tree with Copy, and detect changes by
' comparing two instances with Equals. Copy and Equals both reach into the three nested objects,
' relying on each of them to supply its own Copy and Equals. The two flags are kept as the strings
' "True"/"False" so they serialize as text. IsEnable and IsAcceptingJob give a Boolean view of
' those strings that is left out of the XML.
Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter
Namespace AdminSetting.Network
    ' Class name: CIpp
    ' <summary>
    ' </summary>
    ' <remarks>Information of Ipp</remarks>
    <System.Xml.Serialization.XmlType("Ipp")> _
    Public Class CIpp

        ''' <summary>
        ''' Upper bounds for the printer URI and operation lists; nothing in this class compares the
        ''' lists against them.
        ''' </summary>
        Public Const PrinterUriList_MAX As Integer = 6
        Public Const OperationList_MAX As Integer = 6

        ' <summary>
        ' Definition of member variables
        ' </summary>
        Private myEnable As String = "False"
        Private myPrinterName As String = ""
        Private myLocation As String = ""
        Private myInfo As String = ""
        ''' <summary>
        ''' Flag strings start as "False" and the text fields start empty, so a new instance
        ''' compares and serializes without any null handling.
        ''' </summary>
        Private myAcceptingJob As String = "False"
        ''' <summary>
        ''' The nested objects are created here so that Copy and Equals can call into them at once;
        ''' assigning Nothing through a setter would make those calls throw NullReferenceException.
        ''' </summary>
        Private myIppAuthentication As New CIppAuthentication
        Private myPrinterUriList As New CPrinterUriList()
        Private myOperationList As New COperationList()


        ' <summary>
        ' Definition of properties
        ' </summary>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property
        Public Property PrinterName() As String
            Get
                Return Me.myPrinterName
            End Get
            Set(ByVal Value As String)
                Me.myPrinterName = Value
            End Set
        End Property
        Public Property Location() As String
            Get
                Return Me.myLocation
            End Get
            Set(ByVal Value As String)
                Me.myLocation = Value
            End Set
        End Property
        Public Property Info() As String
            Get
                Return Me.myInfo
            End Get
            Set(ByVal Value As String)
                Me.myInfo = Value
            End Set
        End Property
        Public Property AcceptingJob() As String
            Get
                Return Me.myAcceptingJob
            End Get
            Set(ByVal Value As String)
                Me.myAcceptingJob = Value
            End Set
        End Property
        Public Property IppAuthentication() As CIppAuthentication
            Get
                Return Me.myIppAuthentication
            End Get
            Set(ByVal Value As CIppAuthentication)
                Me.myIppAuthentication = Value
            End Set
        End Property
        Public Property PrinterUriList() As CPrinterUriList
            Get
                Return Me.myPrinterUriList
            End Get
            Set(ByVal Value As CPrinterUriList)
                Me.myPrinterUriList = Value
            End Set
        End Property
        Public Property OperationList() As COperationList
            Get
                Return Me.myOperationList
            End Get
            Set(ByVal Value As COperationList)
                Me.myOperationList = Value
            End Set
        End Property

        ' <summary>
        ' Definition of method
        ' </summary>
        Public Function Copy() As CIpp
            Dim r As New CIpp

            ' Plain strings are assigned directly, while each nested object is cloned through its
            ' own Copy, so the result does not share the parent's nested instances.
            With r
                .Enable = Me.Enable
                .PrinterName = Me.PrinterName
                .Location = Me.Location
                .Info = Me.Info
                .AcceptingJob = Me.AcceptingJob
                .IppAuthentication = Me.IppAuthentication.Copy()
                .PrinterUriList = Me.PrinterUriList.Copy()
                .OperationList = Me.OperationList.Copy()
            End With

            Return r
        End Function

        ''' <summary>
        ''' Field-by-field comparison. This is an Overloads, not an Overrides, so a caller holding
        ''' the value as Object still gets Object.Equals. objInfo must not be Nothing, because its
        ''' members are read without a check.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIpp) As Boolean
            Dim tmpObj As CIpp = objInfo

            ' String.Equals is ordinal and case-sensitive, so "false" does not equal "False"; the
            ' first mismatch returns immediately.
            If Me.Enable.Equals(tmpObj.Enable) = False Then Return False
            If Me.PrinterName.Equals(tmpObj.PrinterName) = False Then Return False
            If Me.Location.Equals(tmpObj.Location) = False Then Return False
            If Me.Info.Equals(tmpObj.Info) = False Then Return False
            If Me.AcceptingJob.Equals(tmpObj.AcceptingJob) = False Then Return False
            ' The nested objects are compared through their own Equals methods, so their notion of
            ' equality decides the result here.
            If Me.IppAuthentication.Equals(tmpObj.IppAuthentication) = False Then Return False
            If Me.PrinterUriList.Equals(tmpObj.PrinterUriList) = False Then Return False
            If Me.OperationList.Equals(tmpObj.OperationList) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' XmlIgnore keeps this Boolean view out of the XML, so only the Enable string is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                ' CBool parses the text: "True" or "False" in any case, or a number such as "0" or
                ' "1". Any other text throws InvalidCastException.
                Return CBool(Me.Enable)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr(True) yields "True", so a value set here reads back unchanged through
                ' CBool.
                Me.Enable = CStr(Value)
            End Set
        End Property
        <System.Xml.Serialization.XmlIgnore()> _
        Public Property IsAcceptingJob() As Boolean
            Get
                Return CBool(Me.AcceptingJob)
            End Get
            Set(ByVal Value As Boolean)
                ' CStr(False) yields "False", which is the same string as the field's default.
                Me.AcceptingJob = CStr(Value)
            End Set
        End Property


    End Class

End Namespace
