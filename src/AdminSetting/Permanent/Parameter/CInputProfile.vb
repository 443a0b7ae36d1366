Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' ICC input profile (CIccProfile.InputProfile).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CInputProfile

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Hands back a separate, field-less instance, which the typed Equals treats as equal to
        ''' this one.
        ''' </summary>
        Public Function Copy() As CInputProfile
            Return New CInputProfile
        End Function

        ''' <summary>
        ''' There is no state to compare, so the answer is always True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInputProfile) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
