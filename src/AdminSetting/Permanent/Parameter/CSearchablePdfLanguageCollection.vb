Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Searchable PDF languages (CScan.SearchablePdfLanguageList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSearchablePdfLanguageCollection

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class holds no fields, so copying produces an empty new instance.
        ''' </summary>
        Public Function Copy() As CSearchablePdfLanguageCollection
            Return New CSearchablePdfLanguageCollection
        End Function

        ''' <summary>
        ''' There is no content to compare, so every call returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSearchablePdfLanguageCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
