Namespace AdminSetting.InterfaceSetting
    ''' <summary>
    ''' 無線LANインターフェース設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> Public Class CWireless

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CWireless
            Return New CWireless
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWireless) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
