Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' TIFF setting (CPrintSetting.TiffSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CTiffSetting

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There is nothing to carry over, so Copy returns a new empty object.
        ''' </summary>
        Public Function Copy() As CTiffSetting
            Return New CTiffSetting
        End Function

        ''' <summary>
        ''' With no fields, any two instances are reported equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTiffSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
