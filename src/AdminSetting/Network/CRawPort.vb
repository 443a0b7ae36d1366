Namespace AdminSetting.Network
    ''' <summary>
    ''' RAWポート設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CRawPort

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CRawPort
            Return New CRawPort
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CRawPort) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
