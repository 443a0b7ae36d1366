Namespace AdminSetting.Network
    ''' <summary>
    ''' HTTP設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CHttp

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CHttp
            Return New CHttp
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHttp) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
