Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Output tray priority (CCommonPaperHandling.OutputTrayPriority).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class COutputTrayPriority

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns a distinct instance rather than Me; because there are no fields, nothing else
        ''' needs copying.
        ''' </summary>
        Public Function Copy() As COutputTrayPriority
            Return New COutputTrayPriority
        End Function

        ''' <summary>
        ''' The typed comparison always yields True, since the class carries no data that could
        ''' differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COutputTrayPriority) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
