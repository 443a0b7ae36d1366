' Groups three sub-settings (web service, print service and scan service objects) into one
' XML-serializable WebServiceSetting node. Each sub-object is created by a field initializer, so a
' new instance never starts with Nothing members. Copy and Equals both delegate member by member
' to the sub-objects' own Copy and Equals. Any change to how a sub-setting copies or compares
' therefore carries through here.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' WebServiceSetting Parameter Class 
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("WebServiceSetting")> _
		Public Class CWebServiceSetting
#Region "プロパティの定義"

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current WebService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myWebService As New CWebService()
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current WebService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property WebService() As CWebService
			Get
				Return (myWebService)
			End Get
			Set(ByVal value As CWebService)
				' Any instance, including Nothing, is accepted. Copy and Equals dereference all
				' three members, so none of them may be Nothing when those methods run.
				myWebService = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current PrintService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myPrintService As New CPrintService()
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current PrintService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property PrintService() As CPrintService
			Get
				Return (myPrintService)
			End Get
			Set(ByVal value As CPrintService)
				' Same rule as WebService: this value must be non-Nothing for Copy and Equals.
				myPrintService = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current ScanService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myScanService As New CScanService()
		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current ScanService Setting
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Property ScanService() As CScanService
			Get
				Return (myScanService)
			End Get
			Set(ByVal value As CScanService)
				' Same rule as WebService: this value must be non-Nothing for Copy and Equals.
				myScanService = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CWebServiceSetting .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()
		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CWebServiceSetting
			Dim tempCopy As New CWebServiceSetting

			'各プロパティをCopy
			With tempCopy
				' Each member is replaced with its own deep copy, so the result shares no
				' sub-objects with this instance. The default objects made by the new instance's
				' field initializers are discarded.
				.WebService = Me.WebService.Copy()
				.PrintService = Me.PrintService.Copy()
				.ScanService = Me.ScanService.Copy()
			End With

			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CWebServiceSetting) As Boolean
			'各プロパティ毎に比較して、異なるprop.があればfalse
			If Me.WebService.Equals(objInfo.WebService) = False Then
				' A WebService mismatch settles the result, and the later members are not
				' compared.
				Return (False)
			End If

			' objInfo must be non-Nothing because its members are read without a check.
			If Me.PrintService.Equals(objInfo.PrintService) = False Then
				Return (False)
			End If

			If Me.ScanService.Equals(objInfo.ScanService) = False Then
				Return (False)
			End If

			' All three sub-objects reported equal through their own Equals.
			Return (True)
		End Function

	End Class
End Namespace
