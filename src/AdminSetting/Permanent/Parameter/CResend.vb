Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Resend setting (CPermanentFax.Resend).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CResend

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no members, so a copy is a bare new instance.
        ''' </summary>
        Public Function Copy() As CResend
            Return New CResend
        End Function

        ''' <summary>
        ''' Returns True for any argument because there is nothing to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CResend) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
