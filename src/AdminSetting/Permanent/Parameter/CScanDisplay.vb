Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel scan display (CPanel.ScanDisplay).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CScanDisplay

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Having no fields, the class copies as a plain new instance.
        ''' </summary>
        Public Function Copy() As CScanDisplay
            Return New CScanDisplay
        End Function

        ''' <summary>
        ''' Any two instances compare equal because none hold state.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CScanDisplay) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
