Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Paper feed tray settings (CPaperFeedTray.TraySettingList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CTraySettingCollection

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class stores nothing, so a new instance is a complete copy.
        ''' </summary>
        Public Function Copy() As CTraySettingCollection
            Return New CTraySettingCollection
        End Function

        ''' <summary>
        ''' No content exists to compare, so this returns True for every argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTraySettingCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
