Namespace AdminSetting.Network
    ''' <summary>
    ''' 証明書検証設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CCertificateVerification

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CCertificateVerification
            Return New CCertificateVerification
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCertificateVerification) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
