Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Weekly timer settings (CWeeklyTimer.WeeklyTimerSettingList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CWeeklyTimerSettingCollection

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields are declared, so copying just creates a new empty instance.
        ''' </summary>
        Public Function Copy() As CWeeklyTimerSettingCollection
            Return New CWeeklyTimerSettingCollection
        End Function

        ''' <summary>
        ''' There is nothing stored that could differ, so this always returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWeeklyTimerSettingCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
