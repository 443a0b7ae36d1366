Namespace AdminSetting.Permanent
''' <summary>
''' Holds a date-time setting made of a common-time value and a summer-time parameter, with copying,
''' field-wise comparison and an update from a System.DateTime. Equals checks the time first, then
''' summer time, and returns False at the first mismatch.
''' </summary>
Public Class CDateTimeSetting

    ''' <summary>
    ''' Both parts are created with the object, so a new instance can be updated, copied or compared
    ''' without setting either property first.
    ''' </summary>
    Private myComDateTime As New Device.Common.CCommonTime
    Private mySummerTime As New Parameter.CSummerTime

    Public Property ComDateTime() As Device.Common.CCommonTime
        Get
            Return myComDateTime
        End Get
        Set(ByVal value As Device.Common.CCommonTime)
            myComDateTime = value
        End Set
    End Property

    Public Property SummerTime() As Parameter.CSummerTime
        Get
            Return mySummerTime
        End Get
        Set(ByVal value As Parameter.CSummerTime)
            mySummerTime = value
        End Set
    End Property

    Public Function Copy() As CDateTimeSetting
        Dim obj As New CDateTimeSetting

        With obj
            ' Each part is filled with its own Copy result rather than this object's reference.
            .ComDateTime = Me.ComDateTime.Copy
            .SummerTime = Me.SummerTime.Copy
        End With

        Return obj
    End Function

    ''' <summary>
    ''' This overloads Equals rather than overriding it, so calls made through an Object reference
    ''' use the inherited Equals instead. objInfo must not be Nothing, because its members are read
    ''' directly.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CDateTimeSetting) As Boolean

        With objInfo
            If (Me.ComDateTime.Equals(.ComDateTime) = False) Then Return False
            If (Me.SummerTime.Equals(.SummerTime) = False) Then Return False
        End With

        Return True
    End Function

    ''' <summary>
    ''' Copies year through minute as plain numbers without padding: month 3 becomes "3", minute 7
    ''' becomes "7", and the hour runs 0 to 23. Seconds are dropped and SummerTime is left
    ''' unchanged. ComDateTime must not be Nothing.
    ''' </summary>
    Public Sub Update(ByVal _DateTime As System.DateTime)
        Me.ComDateTime.Year = _DateTime.Year.ToString()
        Me.ComDateTime.Month = _DateTime.Month.ToString()
        Me.ComDateTime.Day = _DateTime.Day.ToString()
        Me.ComDateTime.Hour = _DateTime.Hour.ToString()
        Me.ComDateTime.Minute = _DateTime.Minute.ToString()
    End Sub

End Class
End Namespace
