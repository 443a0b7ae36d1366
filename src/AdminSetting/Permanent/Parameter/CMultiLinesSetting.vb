Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Multi-line setting (CPermanentFax.MultiLinesSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CMultiLinesSetting

#Region "Methods"

        ''' <summary>
        ''' A public constructor taking no parameters is what XmlSerializer uses to create this
        ''' object.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CMultiLinesSetting
            Return New CMultiLinesSetting
        End Function

        ''' <summary>
        ''' The class has no fields, so two instances always compare equal and this returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMultiLinesSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
