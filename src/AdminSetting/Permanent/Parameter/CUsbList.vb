Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' USB list of the box settings (CBox.UsbList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CUsbList

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There is nothing to duplicate, so Copy returns a new empty object.
        ''' </summary>
        Public Function Copy() As CUsbList
            Return New CUsbList
        End Function

        ''' <summary>
        ''' With no members, two instances always compare equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CUsbList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
