Namespace Address
    ''' <summary>
    ''' その他送信時のデフォルト設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address")> Public Class CSendJobInf

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class holds no fields, so a copy is just a new instance.
        ''' </summary>
        Public Function Copy() As CSendJobInf
            Dim Obj As New CSendJobInf
            Return Obj
        End Function

        ''' <summary>
        ''' With no state to compare, this returns True for any argument, Nothing included.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSendJobInf) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
