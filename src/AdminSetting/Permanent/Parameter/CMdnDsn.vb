Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' MDN/DSN setting (CPermanentIfax.MdnDsn).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CMdnDsn

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to deserialize the
        ''' type.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CMdnDsn
            Return New CMdnDsn
        End Function

        ''' <summary>
        ''' No fields exist, so every comparison yields True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMdnDsn) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
