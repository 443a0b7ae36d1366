Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Deletion of box documents (CSecurity.DeleteBoxDocument).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CDeleteBoxDocument

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no fields, so a new instance serves as the copy.
        ''' </summary>
        Public Function Copy() As CDeleteBoxDocument
            Return New CDeleteBoxDocument
        End Function

        ''' <summary>
        ''' Always True, even when passed Nothing, since no state is compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeleteBoxDocument) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
