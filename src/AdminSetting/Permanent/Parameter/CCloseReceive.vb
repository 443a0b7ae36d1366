Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Closed-network reception (CPermanentFax.CloseReceive).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CCloseReceive

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class holds no data, so Copy just creates a new instance.
        ''' </summary>
        Public Function Copy() As CCloseReceive
            Return New CCloseReceive
        End Function

        ''' <summary>
        ''' Returns True for any argument, Nothing included, as there is no state.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCloseReceive) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
