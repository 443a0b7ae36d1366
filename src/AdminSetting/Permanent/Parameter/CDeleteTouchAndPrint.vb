Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Deletion of touch-and-print documents (CSecurity.DeleteTouchAndPrint).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CDeleteTouchAndPrint

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With nothing to carry over, Copy returns a fresh instance.
        ''' </summary>
        Public Function Copy() As CDeleteTouchAndPrint
            Return New CDeleteTouchAndPrint
        End Function

        ''' <summary>
        ''' Returns True for every argument, Nothing included, because the class holds no values.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDeleteTouchAndPrint) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
