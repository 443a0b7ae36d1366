Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Biometric authentication device setting (CAuthDeviceSetting.BiometricAuthSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CBiometricAuthSetting

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Without fields to carry over, Copy returns a fresh instance.
        ''' </summary>
        Public Function Copy() As CBiometricAuthSetting
            Return New CBiometricAuthSetting
        End Function

        ''' <summary>
        ''' Returns True for any argument, including Nothing, because the class holds no values.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBiometricAuthSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
