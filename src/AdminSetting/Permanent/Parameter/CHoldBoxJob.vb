Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Held box jobs (CSecurity.HoldBoxJob).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CHoldBoxJob

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer builds the object through this constructor, which is why it takes no
        ''' parameters.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CHoldBoxJob
            Return New CHoldBoxJob
        End Function

        ''' <summary>
        ''' Every comparison succeeds, because the class carries no values.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHoldBoxJob) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
