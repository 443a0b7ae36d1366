Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel auto reset (CPanel.AutoReset).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CAutoReset

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so Copy simply creates a new instance.
        ''' </summary>
        Public Function Copy() As CAutoReset
            Return New CAutoReset
        End Function

        ''' <summary>
        ''' Equality is unconditional. Any argument, including Nothing, returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAutoReset) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
