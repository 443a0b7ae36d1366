Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Device name and address setting (CSystemPermanentSetting.DeviceNameAddrSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CDeviceNameAddrSetting

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns a new, separate instance; with no state to carry over, the copy equals its
        ''' source under the typed Equals below.
        ''' </summary>
        Public Function Copy() As CDeviceNameAddrSetting
            Return New CDeviceNameAddrSetting
        End Function

        ''' <summary>
        ''' This is Overloads, not Overrides: a call through an Object-typed reference reaches
        ''' Object.Equals and compares references instead of returning True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeviceNameAddrSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
