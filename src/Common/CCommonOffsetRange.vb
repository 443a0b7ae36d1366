Namespace Common
    ''' <summary>
    ''' 共通 取得範囲
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Common")> Public Class CCommonOffsetRange

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no members, so Copy returns a bare new instance.
        ''' </summary>
        Public Function Copy() As CCommonOffsetRange
            Return New CCommonOffsetRange
        End Function

        ''' <summary>
        ''' Any two instances are equal because none holds state.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonOffsetRange) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
