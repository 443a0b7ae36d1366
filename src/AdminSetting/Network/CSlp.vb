Namespace AdminSetting.Network
    ''' <summary>
    ''' SLP設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Network")> Public Class CSlp

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CSlp
            Return New CSlp
        End Function

        ''' <summary>
        ''' No settings are held, so any two instances are equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSlp) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
