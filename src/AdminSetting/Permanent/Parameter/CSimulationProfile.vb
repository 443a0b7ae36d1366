Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' ICC simulation profile (CIccProfile.SimulationProfile).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSimulationProfile

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class has no members, so Copy just returns a fresh object.
        ''' </summary>
        Public Function Copy() As CSimulationProfile
            Return New CSimulationProfile
        End Function

        ''' <summary>
        ''' Nothing is stored to compare, so this returns True for any argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSimulationProfile) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
