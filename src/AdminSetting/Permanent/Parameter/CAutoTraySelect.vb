Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Automatic tray selection (CCommonPaperHandling.AutoTraySelect).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CAutoTraySelect

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' No fields exist, so returning a new instance gives a full copy.
        ''' </summary>
        Public Function Copy() As CAutoTraySelect
            Return New CAutoTraySelect
        End Function

        ''' <summary>
        ''' Returns True for every argument, Nothing included, since there is nothing to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CAutoTraySelect) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
