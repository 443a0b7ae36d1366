Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Network fax setting (CNetworkFaxPermanentInf.NetworkFaxSetting, CPermanentNetworkFax.NetworkFaxSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CNetworkFaxSetting

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer depends on this public parameterless constructor to create the object
        ''' before reading the element's content.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CNetworkFaxSetting
            Return New CNetworkFaxSetting
        End Function

        ''' <summary>
        ''' Two instances of this field-less class cannot differ, so the method always reports
        ''' equality.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetworkFaxSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
