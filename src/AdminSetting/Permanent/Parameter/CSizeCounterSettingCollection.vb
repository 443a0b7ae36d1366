Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Size counter settings (CCounter.SizeCounterSettingList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSizeCounterSettingCollection

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields are declared, so the copy is an empty new instance.
        ''' </summary>
        Public Function Copy() As CSizeCounterSettingCollection
            Return New CSizeCounterSettingCollection
        End Function

        ''' <summary>
        ''' With no content to compare, two instances are always reported equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSizeCounterSettingCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
