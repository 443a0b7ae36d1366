Namespace AdminSetting.Network
    ''' <summary>
    ''' ネットワークFAX設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CNetworkFax

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CNetworkFax
            Return New CNetworkFax
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetworkFax) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
