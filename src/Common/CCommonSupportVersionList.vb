Namespace Common
    ''' <summary>
    ''' 共通 対応バージョン一覧
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Common")> Public Class CCommonSupportVersionList

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With no fields to carry over, Copy just builds a new empty instance.
        ''' </summary>
        Public Function Copy() As CCommonSupportVersionList
            Return New CCommonSupportVersionList
        End Function

        ''' <summary>
        ''' Always True, even for Nothing, since nothing in objInfo is ever read or compared.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonSupportVersionList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
