Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Weekly timer overtime (CWeeklyTimer.OverTime).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class COverTime

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer creates this type through a public constructor that takes no parameters.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As COverTime
            Return New COverTime
        End Function

        ''' <summary>
        ''' No fields exist, so every comparison returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COverTime) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
