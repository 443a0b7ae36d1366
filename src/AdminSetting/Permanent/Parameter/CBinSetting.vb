Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Output bin setting (CCommonPaperHandling.BinSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CBinSetting

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class carries no data, so a new instance is an exact copy.
        ''' </summary>
        Public Function Copy() As CBinSetting
            Return New CBinSetting
        End Function

        ''' <summary>
        ''' Always True, whatever is passed, even Nothing, since no state exists.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBinSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
