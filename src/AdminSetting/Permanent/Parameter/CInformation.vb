Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax information (CPermanentFax.Information).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CInformation

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer requires this parameterless public constructor to create the object from
        ''' XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CInformation
            Return New CInformation
        End Function

        ''' <summary>
        ''' Equality is trivially True, since there are no members to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInformation) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
