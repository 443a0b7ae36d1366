Namespace AdminSetting.Network
    ''' <summary>
    ''' Bonjour設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CBonjour

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CBonjour
            Return New CBonjour
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBonjour) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
