Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel system auto reset (CPanel.SystemAutoReset).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSystemAutoReset

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields are defined, so copying means creating a fresh instance.
        ''' </summary>
        Public Function Copy() As CSystemAutoReset
            Return New CSystemAutoReset
        End Function

        ''' <summary>
        ''' Every instance equals every other, because the class stores nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSystemAutoReset) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
