Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' USB print setting (CPrintSetting.UsbPrint).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CUsbPrint

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class has no fields, so a fresh instance is the copy.
        ''' </summary>
        Public Function Copy() As CUsbPrint
            Return New CUsbPrint
        End Function

        ''' <summary>
        ''' Returns True for any argument, as there is no state to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CUsbPrint) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
