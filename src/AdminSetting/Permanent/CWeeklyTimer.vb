' Holds weekly timer settings: an Enable flag stored as Boolean text, a collection of per-entry
' settings and three nested objects. The constructor creates every nested object so that Copy and
' Equals can call into each one without null checks. Copy duplicates them through their own Copy,
' and Equals compares them in declaration order, stopping at the first mismatch. IsEnable is the
' Boolean view over Enable and is excluded from XML.
Imports System

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
    ''' <summary>
    ''' XmlType gives the serialized type the name "WeeklyTimer" instead of the class name.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="WeeklyTimer")> _
    Public Class CWeeklyTimer

        Private myEnable As String
        Private myWeeklyTimerSettingList As CWeeklyTimerSettingCollection
        Private myLunchTime As CLunchTime
        Private myOverTime As COverTime
        Private myPermission As CPermission

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property
        Public Property WeeklyTimerSettingList() As CWeeklyTimerSettingCollection
            Get
                Return myWeeklyTimerSettingList
            End Get
            Set(ByVal value As CWeeklyTimerSettingCollection)
                myWeeklyTimerSettingList = value
            End Set
        End Property
        Public Property LunchTime() As CLunchTime
            Get
                Return myLunchTime
            End Get
            Set(ByVal value As CLunchTime)
                myLunchTime = value
            End Set
        End Property
        Public Property OverTime() As COverTime
            Get
                Return myOverTime
            End Get
            Set(ByVal value As COverTime)
                myOverTime = value
            End Set
        End Property
        Public Property Permission() As CPermission
            Get
                Return myPermission
            End Get
            Set(ByVal value As CPermission)
                myPermission = value
            End Set
        End Property

        Public Sub New()
            ' Starts as the literal "False", the same text CStr(False) produces, so IsEnable's
            ' CBool can parse it.
            myEnable = "False"
            myWeeklyTimerSettingList = New CWeeklyTimerSettingCollection
            myLunchTime = New CLunchTime
            myOverTime = New COverTime
            myPermission = New CPermission
        End Sub

        Public Function Copy() As CWeeklyTimer
            Dim tmpCWeeklyTimer As New CWeeklyTimer
            With tmpCWeeklyTimer
                .Enable = Me.Enable
                ' Each nested property must be non-Nothing here; otherwise the copy stops with
                ' NullReferenceException.
                .WeeklyTimerSettingList = Me.WeeklyTimerSettingList.Copy
                .LunchTime = Me.LunchTime.Copy
                .OverTime = Me.OverTime.Copy
                .Permission = Me.Permission.Copy
            End With

            Return tmpCWeeklyTimer
        End Function

        ''' <summary>
        ''' Enable is compared ordinally, so "False" and "false" count as different here even though
        ''' IsEnable's CBool reads both as False. Nested objects defer to their own Equals.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWeeklyTimer) As Boolean
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If WeeklyTimerSettingList.Equals(.WeeklyTimerSettingList) = False Then
                    Return False
                End If
                If LunchTime.Equals(.LunchTime) = False Then
                    Return False
                End If
                If OverTime.Equals(.OverTime) = False Then
                    Return False
                End If
                If Permission.Equals(.Permission) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property IsEnable() As Boolean
            Get
                ' Enable must hold text CBool accepts. An empty string throws
                ' InvalidCastException.
                Return CBool(myEnable)
            End Get
            Set(ByVal Value As Boolean)
                ' Writes "True" or "False", which keeps the field in the same form the constructor
                ' and the getter use.
                myEnable = CStr(Value)
            End Set
        End Property

    End Class
End Namespace
