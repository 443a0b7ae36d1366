' Groups a nested device name/address setting object with a KeyMode string. The constructor makes
' both of them non-Nothing. Copy duplicates the nested object through its own Copy. Equals
' compares the nested object first and then KeyMode, using ordinal comparison.
Imports System
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
    Public Class CSystemPermanentSetting
        Private myDeviceNameAddrSetting As CDeviceNameAddrSetting
        Private myKeyMode As String

        Public Property DeviceNameAddrSetting() As CDeviceNameAddrSetting
            Get
                Return myDeviceNameAddrSetting
            End Get
            Set(ByVal value As CDeviceNameAddrSetting)
                myDeviceNameAddrSetting = value
            End Set
        End Property
        Public Property KeyMode() As String
            Get
                Return myKeyMode
            End Get
            Set(ByVal value As String)
                myKeyMode = value
            End Set
        End Property

        Public Sub New()
            myDeviceNameAddrSetting = New CDeviceNameAddrSetting
            myKeyMode = ""
        End Sub

        ''' <summary>
        ''' DeviceNameAddrSetting must be non-Nothing here. The fresh object created by the
        ''' constructor is replaced by the copy.
        ''' </summary>
        Public Function Copy() As CSystemPermanentSetting
            Dim tmpCSystemPermanentSetting As New CSystemPermanentSetting
            With tmpCSystemPermanentSetting
                .DeviceNameAddrSetting = Me.DeviceNameAddrSetting.Copy
                .KeyMode = Me.KeyMode
            End With

            Return tmpCSystemPermanentSetting
        End Function

        ''' <summary>
        ''' Returns False at the first difference. A Nothing objInfo, or a Nothing KeyMode or
        ''' DeviceNameAddrSetting on this instance, throws NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSystemPermanentSetting) As Boolean
            With objInfo
                If DeviceNameAddrSetting.Equals(.DeviceNameAddrSetting) = False Then
                    Return False
                End If
                If KeyMode.Equals(.KeyMode) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
    End Class
End Namespace
