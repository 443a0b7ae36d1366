Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Received-document print setting (CCommonPaperHandling.ReceivePrint).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CReceivePrint

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer instantiates this type through its public parameterless constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CReceivePrint
            Return New CReceivePrint
        End Function

        ''' <summary>
        ''' With no fields to compare, the typed Equals returns True for every argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CReceivePrint) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
