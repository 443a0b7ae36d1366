Namespace AdminSetting.Permanent
    ''' <summary>
    ''' Administrator setting (CDevicePermanentSetting.Admin).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent")> Public Class CAdmin

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so a new instance is a full copy.
        ''' </summary>
        Public Function Copy() As CAdmin
            Return New CAdmin
        End Function

        ''' <summary>
        ''' Always True, even for a Nothing argument, because nothing is compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAdmin) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
