' Groups the input, output and simulation ICC profile settings into one object that can be
' duplicated and compared. Copy and Equals walk the three members in the same order and hand each
' one to that member type's own Copy or Equals. A new profile member therefore has to be added to
' both methods.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
    Public Class CIccProfile
        'ICCプロファイル

#Region "Fields"
        ''' <summary>
        ''' Each member starts as a new default instance, so the getters return a non-Nothing object
        ''' until a caller assigns Nothing through a setter.
        ''' </summary>
        Private myInputProfile As New CInputProfile
        Private myOutputProfile As New COutputProfile
        Private mySimulationProfile As New CSimulationProfile
#End Region

#Region "Property"
        Public Property InputProfile() As CInputProfile
            Get
                Return myInputProfile
            End Get
            Set(ByVal value As CInputProfile)
                myInputProfile = value
            End Set
        End Property
        Public Property OutputProfile() As COutputProfile
            Get
                Return myOutputProfile
            End Get
            Set(ByVal value As COutputProfile)
                myOutputProfile = value
            End Set
        End Property
        Public Property SimulationProfile() As CSimulationProfile
            Get
                Return mySimulationProfile
            End Get
            Set(ByVal value As CSimulationProfile)
                mySimulationProfile = value
            End Set
        End Property

#End Region

#Region "Method"
        Public Function Copy() As CIccProfile
            Dim wkObj As New CIccProfile
            With wkObj
                .InputProfile = Me.InputProfile.Copy
                .OutputProfile = Me.OutputProfile.Copy
                .SimulationProfile = Me.SimulationProfile.Copy
            End With
            Return wkObj
        End Function

        ''' <summary>
        ''' Stops at the first profile that differs, checking input, then output, then simulation.
        ''' objInfo must not be Nothing, because its members are read through With.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIccProfile) As Boolean
            With objInfo
                If Not Me.InputProfile.Equals(.InputProfile) Then
                    Return False
                End If
                If Not Me.OutputProfile.Equals(.OutputProfile) Then
                    Return False
                End If
                If Not Me.SimulationProfile.Equals(.SimulationProfile) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region


    End Class
End Namespace
