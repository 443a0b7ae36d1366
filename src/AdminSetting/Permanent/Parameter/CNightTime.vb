Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Night time setting (CPermanentFax.NightTime).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CNightTime

#Region "Methods"

        ''' <summary>
        ''' Required by XmlSerializer, which creates the instance without arguments.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CNightTime
            Return New CNightTime
        End Function

        ''' <summary>
        ''' No members exist, so any comparison returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNightTime) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
