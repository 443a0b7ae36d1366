Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' PBX setting (CPermanentFax.Pbx).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPbx

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public constructor without arguments to create this object.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CPbx
            Return New CPbx
        End Function

        ''' <summary>
        ''' Always True, since nothing here can differ.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPbx) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
