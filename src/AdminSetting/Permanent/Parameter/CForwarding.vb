Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax forwarding (CPermanentFax.Forwarding, Forwarding2).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CForwarding

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each call yields a separate object rather than Me, so a reference comparison between
        ''' source and copy is False.
        ''' </summary>
        Public Function Copy() As CForwarding
            Return New CForwarding
        End Function

        ''' <summary>
        ''' The class has no fields, so the typed comparison is True for any input.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CForwarding) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
