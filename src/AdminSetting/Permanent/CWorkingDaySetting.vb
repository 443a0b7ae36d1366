Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Working day setting (CDevicePermanentSetting.WorkingDaySetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent")> Public Class CWorkingDaySetting

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With no fields to carry over, Copy just returns a new instance.
        ''' </summary>
        Public Function Copy() As CWorkingDaySetting
            Return New CWorkingDaySetting
        End Function

        ''' <summary>
        ''' Returns True for any argument, Nothing included, since there is no state to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWorkingDaySetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
