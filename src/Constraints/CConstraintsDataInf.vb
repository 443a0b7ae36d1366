Namespace Constraints
    ''' <summary>
    ''' 制約データ情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Constraints")> Public Class CConstraintsDataInf

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CConstraintsDataInf
            ' The class holds no data, so Copy only creates a new instance.
            Return New CConstraintsDataInf
        End Function

        Public Overloads Function Equals(ByVal objInfo As CConstraintsDataInf) As Boolean
            ' Returns True for every argument, including Nothing, because objInfo is never read.
            Return True
        End Function

#End Region

    End Class
End Namespace
