Namespace AdminSetting.Network
    ''' <summary>
    ''' OpenAPI設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class COpenAPISetting

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As COpenAPISetting
            Return New COpenAPISetting
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COpenAPISetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
