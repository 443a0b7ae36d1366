Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Density shift (CPermanentImageAdjust.DensityShift).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CDensityShift

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer creates this type through a public parameterless constructor, so this
        ''' empty one must stay when other constructors are added.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CDensityShift
            Return New CDensityShift
        End Function

        ''' <summary>
        ''' The class holds no fields, so any two instances match and the result is True for every
        ''' argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDensityShift) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
