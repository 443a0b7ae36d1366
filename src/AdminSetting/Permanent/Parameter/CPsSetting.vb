Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' PS setting (CPrintSetting.PsSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPsSetting

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer requires this public parameterless constructor to create the object from
        ''' XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CPsSetting
            Return New CPsSetting
        End Function

        ''' <summary>
        ''' No fields exist, so the result is True for any argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPsSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
