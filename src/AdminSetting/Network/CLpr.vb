' Holds the LPR settings: an enable flag stored as the text "False" by default, a port number kept
' as a string, and a list of queues. Copy clones the queue list through its own Copy so the result
' does not share it with the source. Equals compares the two strings ordinally and then defers to
' the queue list's Equals.
Option Explicit On
Option Strict On

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter
Namespace AdminSetting.Network
    ' Class name: CLpr
    ' <summary>
    ' </summary>
    ' <remarks>Information of Lpr</remarks>
    <System.Xml.Serialization.XmlType("Lpr")> _
    Public Class CLpr

        ' <summary>
        ' Definition of member variables
        ' </summary>
        Private myEnable As String = "False"
        ''' <summary>
        ''' The port starts as an empty string, and no numeric check is made here.
        ''' </summary>
        Private myPortNo As String = ""
        Private myQueueList As New CLprQueueList()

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
        Public Property PortNo() As String
            Get
                Return Me.myPortNo
            End Get
            Set(ByVal Value As String)
                Me.myPortNo = Value
            End Set
        End Property
        Public Property QueueList() As CLprQueueList
            Get
                Return Me.myQueueList
            End Get
            Set(ByVal Value As CLprQueueList)
                Me.myQueueList = Value
            End Set

        End Property
        ' <summary>
        ' Definition of method
        ' </summary>
        Public Function Copy() As CLpr
            Dim r As New CLpr

            With r
                .Enable = Me.Enable
                .PortNo = Me.PortNo
                ' The queue list is cloned rather than shared, so edits to the copy's queues do
                ' not reach the original.
                .QueueList = Me.QueueList.Copy()
            End With

            Return r
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing; the comparison stops at the first field that differs.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLpr) As Boolean
            Dim tmpObj As CLpr = objInfo

            If Me.Enable.Equals(tmpObj.Enable) = False Then Return False
            If Me.PortNo.Equals(tmpObj.PortNo) = False Then Return False
            If Me.QueueList.Equals(tmpObj.QueueList) = False Then Return False

            Return True
        End Function

    End Class

End Namespace
