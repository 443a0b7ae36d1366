Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' AMS selection of the copy settings (CCopySetting.AmsSelect).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CAmsSelect

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields exist, so a fresh instance serves as the copy.
        ''' </summary>
        Public Function Copy() As CAmsSelect
            Return New CAmsSelect
        End Function

        ''' <summary>
        ''' Any argument, even Nothing, compares equal because the class holds nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAmsSelect) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
