Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax ID (CPermanentFax.FaxID).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CFaxID

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Produces a distinct object instead of returning Me, so callers never share one
        ''' reference.
        ''' </summary>
        Public Function Copy() As CFaxID
            Return New CFaxID
        End Function

        ''' <summary>
        ''' No fields exist, hence True for any argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxID) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
