' Holds the alert settings as four members: three strings kept exactly as given and a nested
' report-item object. Copy builds a new instance member by member and hands the nested object to
' its own Copy. The typed Equals compares the same four members in the same order. A new setting
' therefore has to be added to the fields, Copy and Equals together, or copies and comparisons
' will disagree.
Namespace AdminSetting.Permanent
'''<summary>
'''Information of Alert
'''</summary>
Public Class CAlert
    ''' <summary>
    ''' Enable is a string, not a Boolean, and starts as the text "False"; nothing here parses it,
    ''' so any text is stored and compared as is.
    ''' </summary>
    Private myEnable As String = "False"
    Private myReportAddress As String = ""
    Private myReportTime As String = ""
    Private myReportItem As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter.CReportItem

    '''<summary>
    '''Set/Get Enable
    '''</summary>
    Public Property Enable() As String
        Get
            Return myEnable
        End Get
        Set(ByVal Value As String)
            myEnable = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ReportAddress
    '''</summary>
    Public Property ReportAddress() As String
        Get
            Return myReportAddress
        End Get
        Set(ByVal Value As String)
            myReportAddress = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ReportTime
    '''</summary>
    Public Property ReportTime() As String
        Get
            Return myReportTime
        End Get
        Set(ByVal Value As String)
            myReportTime = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ReportItem
    '''</summary>
    Public Property ReportItem() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter.CReportItem
        Get
            Return myReportItem
        End Get
        Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter.CReportItem)
            myReportItem = Value
        End Set
    End Property

    '''<summary>
    '''Copy object
    '''</summary>
    Public Function Copy() As CAlert
        Dim objCopy As New CAlert

        With objCopy
            .Enable = Enable
            .ReportAddress = ReportAddress
            .ReportTime = ReportTime
            ' Only the nested object is copied through its Copy; the strings are assigned
            ' directly, which is enough because .NET strings cannot be changed in place.
            .ReportItem = ReportItem.Copy
        End With

        Return objCopy
    End Function

    '''<summary>
    '''Compare values in each element between current object and setting object
    '''</summary>
    Public Overloads Function Equals(ByVal objInfo As CAlert) As Boolean
        With objInfo
            ' Returns at the first differing member. String.Equals is ordinal and case-sensitive,
            ' so "false" and "False" differ. This instance's members are receivers of Equals and
            ' must not be Nothing, while a Nothing member on objInfo just yields False.
            If (Me.Enable.Equals(.Enable) = False) Then Return False
            If (Me.ReportAddress.Equals(.ReportAddress) = False) Then Return False
            If (Me.ReportTime.Equals(.ReportTime) = False) Then Return False
            If (Me.ReportItem.Equals(.ReportItem) = False) Then Return False
        End With

        Return True
    End Function
End Class
End Namespace
