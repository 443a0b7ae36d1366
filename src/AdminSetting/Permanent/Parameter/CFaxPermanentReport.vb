Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax report setting (CPermanentFax.Report).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CFaxPermanentReport

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' A fresh instance is enough for a copy because there is no state to duplicate.
        ''' </summary>
        Public Function Copy() As CFaxPermanentReport
            Return New CFaxPermanentReport
        End Function

        ''' <summary>
        ''' Returns True unconditionally, since two instances of a field-less class cannot differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxPermanentReport) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
