' Holds three collections describing controller details, report prints and PDL information, each
' starting as an empty New collection. Copy and Equals delegate to each collection's own methods
' in the same order.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter

Namespace AdminSetting.DetailInfo
    ''' <summary>
    ''' XmlSerializer writes and expects this XML namespace for the type, so changing it breaks
    ''' reading data already serialized with it.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo")> _
    Public Class CControllerInfList
        Private myControllerDetailList As New CControllerDetailCollection
        Private myReportPrintList As New CReportPrintCollection
        Private myPdlInfoList As New CPdlInfoCollection

        Public Property ControllerDetailList() As CControllerDetailCollection
            Get
                Return myControllerDetailList
            End Get
            Set(ByVal Value As CControllerDetailCollection)
                myControllerDetailList = Value
            End Set
        End Property

		Public Property ReportPrintList() As CReportPrintCollection
			Get
				Return myReportPrintList
			End Get
			Set(ByVal Value As CReportPrintCollection)
				myReportPrintList = Value
			End Set
		End Property

		Public Property PdlInfoList() As CPdlInfoCollection
			Get
				Return myPdlInfoList
			End Get
			Set(ByVal Value As CPdlInfoCollection)
				myPdlInfoList = Value
			End Set
		End Property

        ''' <summary>
        ''' Each list in the new instance comes from that collection's own Copy, so how deep the
        ''' copy goes depends on those Copy methods.
        ''' </summary>
        Public Function Copy() As CControllerInfList
            Dim objInfo As New CControllerInfList
            With objInfo
                .ControllerDetailList = Me.ControllerDetailList.Copy
				.ReportPrintList = Me.ReportPrintList.Copy
				.PdlInfoList = Me.PdlInfoList.Copy
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' All three collections must report equal through their own Equals. The method returns
        ''' False at the first one that differs.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CControllerInfList) As Boolean
            With objInfo
                If Not Me.ControllerDetailList.Equals(.ControllerDetailList) Then
                    Return False
                End If
				If Not Me.ReportPrintList.Equals(.ReportPrintList) Then
					Return False
				End If
				If Not Me.PdlInfoList.Equals(.PdlInfoList) Then
					Return False
				End If
            End With

            Return True
        End Function
    End Class
End Namespace
