Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Automatic erase of the scanner image area (CScannerImageArea.AutoErase).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CAutoErase

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class holds no data, so a new instance is an exact copy.
        ''' </summary>
        Public Function Copy() As CAutoErase
            Return New CAutoErase
        End Function

        ''' <summary>
        ''' Always returns True, even for Nothing, because no fields are compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAutoErase) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
