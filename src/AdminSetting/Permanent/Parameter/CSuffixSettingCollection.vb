Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Scan suffix settings (CScan.SuffixSettingList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSuffixSettingCollection

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' With no fields to duplicate, Copy returns a bare new instance.
        ''' </summary>
        Public Function Copy() As CSuffixSettingCollection
            Return New CSuffixSettingCollection
        End Function

        ''' <summary>
        ''' There is nothing stored to differ, so any two instances compare equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSuffixSettingCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
