Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Audit log setting (CSecurity.InspectLog).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CInspectLog

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer creates the object through this parameterless constructor, so it must stay
        ''' public.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CInspectLog
            Return New CInspectLog
        End Function

        ''' <summary>
        ''' Returns True for any argument, as there are no fields to differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInspectLog) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
