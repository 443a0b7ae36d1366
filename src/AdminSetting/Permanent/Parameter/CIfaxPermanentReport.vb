Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Internet fax report setting (CPermanentIfax.Report).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CIfaxPermanentReport

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returning a new object keeps the copy a distinct reference even though it has nothing to
        ''' carry.
        ''' </summary>
        Public Function Copy() As CIfaxPermanentReport
            Return New CIfaxPermanentReport
        End Function

        ''' <summary>
        ''' No fields are present, so this returns True whatever instance is given.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxPermanentReport) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
