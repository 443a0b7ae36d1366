Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Network fax report setting (CNetworkFaxPermanentInf.Report, CPermanentNetworkFax.NetworkFaxReport).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CNetworkFaxReport

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each call creates a separate object; with no fields there is nothing else to transfer,
        ''' and the typed Equals reports it equal to the source.
        ''' </summary>
        Public Function Copy() As CNetworkFaxReport
            Return New CNetworkFaxReport
        End Function

        ''' <summary>
        ''' Returns True unconditionally, but only through this typed overload; an Object-typed call
        ''' compares references.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetworkFaxReport) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
