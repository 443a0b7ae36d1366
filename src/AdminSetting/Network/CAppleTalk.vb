Namespace AdminSetting.Network
    ''' <summary>
    ''' AppleTalk設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CAppleTalk

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CAppleTalk
            Return New CAppleTalk
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAppleTalk) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
