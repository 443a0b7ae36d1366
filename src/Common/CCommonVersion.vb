Namespace Common
    ''' <summary>
    ''' 共通 バージョン
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Common")> Public Class CCommonVersion

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CCommonVersion
            ' Without state to duplicate, the copy is just a new instance.
            Return New CCommonVersion
        End Function

        Public Overloads Function Equals(ByVal objInfo As CCommonVersion) As Boolean
            ' Gives True for any argument, Nothing too, since objInfo is never read.
            Return True
        End Function

#End Region

    End Class
End Namespace
