Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Alert report items (CAlert.ReportItem).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CReportItem

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' With no fields, a new instance is a complete copy.
        ''' </summary>
        Public Function Copy() As CReportItem
            Return New CReportItem
        End Function

        ''' <summary>
        ''' No state exists to differ, so this always returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CReportItem) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
