Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel reset before the next job (CPanel.NextJobReset).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CNextJobReset

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs this constructor public and parameterless in order to instantiate
        ''' the type.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CNextJobReset
            Return New CNextJobReset
        End Function

        ''' <summary>
        ''' True for every argument, since the class holds no values to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNextJobReset) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
