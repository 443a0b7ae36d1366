Namespace Address.Parameter
    ''' <summary>
    ''' 仕上げ設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFinishing

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class has no state to carry, so any new instance is a full copy.
        ''' </summary>
        Public Function Copy() As CFinishing
            Dim Obj As New CFinishing
            Return Obj
        End Function

        ''' <summary>
        ''' Always returns True, even for Nothing, because objInfo is never dereferenced.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFinishing) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
