Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' TSI configuration 2 (CTsi.TsiConfiguration2).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CTsiConfiguration2

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no fields, so a copy is simply a fresh instance.
        ''' </summary>
        Public Function Copy() As CTsiConfiguration2
            Return New CTsiConfiguration2
        End Function

        ''' <summary>
        ''' Holds no state, so the comparison always returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTsiConfiguration2) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
