Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' PC-fax setting (CPermanentFax.PCFaxSetting, PCFaxSetting2).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPCFaxSetting

#Region "Methods"

        ''' <summary>
        ''' This public parameterless constructor is what XmlSerializer calls to instantiate the
        ''' class.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CPCFaxSetting
            Return New CPCFaxSetting
        End Function

        ''' <summary>
        ''' Equality holds for any argument because the class has no members to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPCFaxSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
