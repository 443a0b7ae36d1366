' Holds the network fax permanent settings as two parts, a report part and a setting part, each
' created as a default instance. Copy rebuilds both parts through their own Copy methods. Equals
' returns True only when both parts report equal through their own Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
    Public Class CNetworkFaxPermanentInf
        'ファクス設定 N/W-Fax設定
#Region "Fields"
        Private myReport As New CNetworkFaxReport
        Private myNetworkFaxSetting As New CNetworkFaxSetting
#End Region

#Region "Property"

        Public Property Report() As CNetworkFaxReport
            Get
                Return myReport
            End Get
            Set(ByVal value As CNetworkFaxReport)
                myReport = value
            End Set
        End Property
        Public Property NetworkFaxSetting() As CNetworkFaxSetting
            Get
                Return myNetworkFaxSetting
            End Get
            Set(ByVal value As CNetworkFaxSetting)
                myNetworkFaxSetting = value
            End Set
        End Property
#End Region

#Region "Method"
        ''' <summary>
        ''' The new instance's default parts are replaced, not filled in, by the results of the
        ''' parts' Copy methods.
        ''' </summary>
        Public Function Copy() As CNetworkFaxPermanentInf
            Dim wkObj As New CNetworkFaxPermanentInf
            With wkObj
                .Report = Me.Report.Copy
                .NetworkFaxSetting = Me.NetworkFaxSetting.Copy
            End With
            Return wkObj
        End Function

        ''' <summary>
        ''' This Equals covers this type only; a call through an Object reference reaches
        ''' Object.Equals and compares references instead.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNetworkFaxPermanentInf) As Boolean
            With objInfo
                If Not Me.Report.Equals(.Report) Then
                    Return False
                End If

                If Not Me.NetworkFaxSetting.Equals(.NetworkFaxSetting) Then
                    Return False
                End If
            End With

            Return True
        End Function
#End Region

    End Class
End Namespace
