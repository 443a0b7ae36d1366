Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax line parameters (CPermanentFax.CircuitParameter).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CCircuitParameter

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields exist, so a new instance is a full copy.
        ''' </summary>
        Public Function Copy() As CCircuitParameter
            Return New CCircuitParameter
        End Function

        ''' <summary>
        ''' Always True, even for Nothing, because nothing is compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCircuitParameter) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
