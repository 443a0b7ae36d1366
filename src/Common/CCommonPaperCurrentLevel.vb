Namespace Common
    ''' <summary>
    ''' 共通 用紙残量
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Common")> Public Class CCommonPaperCurrentLevel

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no fields, so a copy is simply a fresh instance.
        ''' </summary>
        Public Function Copy() As CCommonPaperCurrentLevel
            Return New CCommonPaperCurrentLevel
        End Function

        ''' <summary>
        ''' Returns True for every argument, Nothing included, because there is no state to compare
        ''' and objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonPaperCurrentLevel) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
