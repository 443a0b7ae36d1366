Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' General print setting (CPrintSetting.GeneralSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CGeneralSetting

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer instantiates the type through this public parameterless constructor before
        ''' applying any XML content.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CGeneralSetting
            Return New CGeneralSetting
        End Function

        ''' <summary>
        ''' With nothing to compare, this always reports equality, whichever instance is passed.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CGeneralSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
