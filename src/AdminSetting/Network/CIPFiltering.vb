Namespace AdminSetting.Network
    ''' <summary>
    ''' IPフィルタリング設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CIPFiltering

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CIPFiltering
            Return New CIPFiltering
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIPFiltering) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
