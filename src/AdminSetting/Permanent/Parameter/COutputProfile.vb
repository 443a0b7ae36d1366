Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' ICC output profile (CIccProfile.OutputProfile).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class COutputProfile

#Region "Methods"

        ''' <summary>
        ''' The public parameterless constructor lets XmlSerializer build this object while
        ''' deserializing.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As COutputProfile
            Return New COutputProfile
        End Function

        ''' <summary>
        ''' With no state present, every pair of instances compares equal and the result is True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COutputProfile) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
