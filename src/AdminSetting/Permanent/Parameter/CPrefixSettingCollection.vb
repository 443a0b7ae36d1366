Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Scan prefix settings (CScan.PrefixSettingList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPrefixSettingCollection

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' A new instance stands in as the copy, since this class holds no items or fields to
        ''' duplicate.
        ''' </summary>
        Public Function Copy() As CPrefixSettingCollection
            Return New CPrefixSettingCollection
        End Function

        ''' <summary>
        ''' There is nothing to compare, so the method returns True for any argument passed.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPrefixSettingCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
