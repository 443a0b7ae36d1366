Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' 自動原稿送り装置状態情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CAdfStatus

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Carries no fields, so a new instance is a complete copy.
        ''' </summary>
        Public Function Copy() As CAdfStatus
            Return New CAdfStatus
        End Function

        ''' <summary>
        ''' With no fields to compare, this returns True for any argument, including Nothing,
        ''' because objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAdfStatus) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
