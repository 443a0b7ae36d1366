' Groups the network fax report and setting objects. New creates both, Copy duplicates each
' through its own Copy, and Equals returns True only when both children compare equal.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent


    ''' <summary>
    ''' With no XmlType attribute, XmlSerializer uses the class name for this type.
    ''' </summary>
    Public Class CPermanentNetworkFax
        ''レポート.
        Public Property NetworkFaxReport() As CNetworkFaxReport
            Get
                Return myNetworkFaxReport
            End Get
            Set(ByVal value As CNetworkFaxReport)
                myNetworkFaxReport = value
            End Set
        End Property

        ''設定.
        Public Property NetworkFaxSetting() As CNetworkFaxSetting
            Get
                Return myNetworkFaxSetting
            End Get
            Set(ByVal value As CNetworkFaxSetting)
                myNetworkFaxSetting = value
            End Set
        End Property

        Public Sub New()
            myNetworkFaxReport = New CNetworkFaxReport()
            myNetworkFaxSetting = New CNetworkFaxSetting()
        End Sub

#Region " Copy"
        Public Overloads Function Copy() As CPermanentNetworkFax
            Dim objResult As New CPermanentNetworkFax
            With objResult
                .NetworkFaxReport = Me.NetworkFaxReport.Copy()
                .NetworkFaxSetting = Me.NetworkFaxSetting.Copy()
            End With
            Return objResult
        End Function

#End Region

#Region " Equals"
        ''' <summary>
        ''' Overloads, not Overrides, so a call through an Object reference uses the inherited
        ''' Object.Equals. objInfo and both children of Me must be non-Nothing, or a
        ''' NullReferenceException is thrown.
        ''' </summary>
        Public Overloads Function Equals(objInfo As CPermanentNetworkFax) As Boolean
            With objInfo
                'ネットワークFAX_レポート設定.
                If Me.NetworkFaxReport.Equals(.NetworkFaxReport) = False Then
                    Return False
                End If

                'ネットワークFAX_簡単設定.
                If Me.NetworkFaxSetting.Equals(.NetworkFaxSetting) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#Region "変数定義"
        Private myNetworkFaxReport As CNetworkFaxReport
        Private myNetworkFaxSetting As CNetworkFaxSetting
#End Region

    End Class
End Namespace
