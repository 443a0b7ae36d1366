Namespace AdminSetting.Network
    ''' <summary>
    ''' BMLinks設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CBmlinksSetting

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CBmlinksSetting
            Return New CBmlinksSetting
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBmlinksSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
