Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Header/footer stamps (CHeaderFooterInf.HeaderFooterStampList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CHeaderFooterStampList

#Region "Methods"

        ''' <summary>
        ''' This constructor must remain public and take no arguments for XmlSerializer to create
        ''' the type.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CHeaderFooterStampList
            Return New CHeaderFooterStampList
        End Function

        ''' <summary>
        ''' Two instances of a class with no fields are indistinguishable, so this returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHeaderFooterStampList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
