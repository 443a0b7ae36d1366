Namespace Address.Parameter
    ''' <summary>
    ''' プログラムページ名称情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CProgramPageNameInf

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CProgramPageNameInf
            Dim Obj As New CProgramPageNameInf
            Return Obj
        End Function

        Public Overloads Function Equals(ByVal objInfo As CProgramPageNameInf) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
