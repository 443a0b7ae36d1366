' Holds Windows network settings for XML serialization under WindowsNetwork: workgroup, host and
' comment text; scan, print and WINS sub-objects; an On/Off direct-hosting flag; and an enabled
' flag. DirectHosting uses the "On"/"Off" constants, while the enabled flag uses "True"/"False"
' text. Each flag has an XmlIgnore Boolean view over its backing field. Copy deep-copies the three
' sub-objects through their own Copy, and Equals compares the same eight members in the same
' order, stopping at the first difference.
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Network.Parameter

Namespace AdminSetting.Network
	''' -----------------------------------------------------------------------------
	''' <summary>
	''' WindowsNetwork Parameter Class 
	''' </summary>
	''' -----------------------------------------------------------------------------
	<XmlType("WindowsNetwork")> _
		Public Class CWindowsNetwork

#Region "定数定義"
		''' <summary>
		''' These are the spellings for DirectHosting, and IsEnableDirectHosting writes only these
		''' two values.
		''' </summary>
		Private Const FUNC_STATUS_ON As String = "On"
		Private Const FUNC_STATUS_OFF As String = "Off"
#End Region

#Region "プロパティの定義"

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current Windows Network WorkGroup.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myWorkGroup As String = ""
		''' <summary>
		''' Text members default to the empty string rather than Nothing, so Equals can call Equals
		''' on them on a new instance.
		''' </summary>
		Public Property WorkGroup() As String
			Get
				Return myWorkGroup
			End Get
			Set(ByVal value As String)
				myWorkGroup = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current Windows Network Host.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myHost As String = ""
		Public Property Host() As String
			Get
				Return myHost
			End Get
			Set(ByVal value As String)
				myHost = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Current Windows Network Comment.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myComment As String = ""
		Public Property Comment() As String
			Get
				Return myComment
			End Get
			Set(ByVal value As String)
				myComment = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' ScanFunction Object Provides Windows Network ScanFunction.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myScanFunction As New CScanFunction
		''' <summary>
		''' Any instance can be assigned, including Nothing. Copy and Equals dereference
		''' ScanFunction, PrintFunction and Wins, so all three must be set when those methods run.
		''' </summary>
		Public Property ScanFunction() As CScanFunction
			Get
				Return myScanFunction
			End Get
			Set(ByVal value As CScanFunction)
				myScanFunction = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' PrintFunction Object Provides Windows Network PrintFunction.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myPrintFunction As New CPrintFunction
		Public Property PrintFunction() As CPrintFunction
			Get
				Return myPrintFunction
			End Get
			Set(ByVal value As CPrintFunction)
				myPrintFunction = value
			End Set
		End Property

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Wins Object Provides Windows Network Wins Functionality.
		''' </summary>
		''' -----------------------------------------------------------------------------
		Private myWins As New CWins
		Public Property Wins() As CWins
			Get
				Return myWins
			End Get
			Set(ByVal value As CWins)
				myWins = value
			End Set
		End Property

		''' <summary>
		''' WindowsNetworkの有効/無効状態
		''' </summary>
		Private myEnable As String = CStr(False)

		''' <summary>
		''' Windows Network Direct Hostingの有効/無効状態
		''' </summary>
		Private myDirectHosting As String = FUNC_STATUS_OFF
		''' <summary>
		''' Starts as "Off", so IsEnableDirectHosting reads False on a new instance.
		''' </summary>
		Public Property DirectHosting() As String
			Get
				Return myDirectHosting
			End Get
			Set(ByVal value As String)
				myDirectHosting = value
			End Set
		End Property

#End Region

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' CWindowsNetwork .ctor
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Sub New()

		End Sub

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Copy 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Function Copy() As CWindowsNetwork
			Dim tempCopy As New CWindowsNetwork()
			With tempCopy
				.WorkGroup = Me.WorkGroup
				.Host = Me.Host
				.Comment = Me.Comment
				' Sub-objects are copied through their own Copy so the two instances do not share
				' them.
				.ScanFunction = Me.ScanFunction.Copy()
				.PrintFunction = Me.PrintFunction.Copy()
				.Wins = Me.Wins.Copy()
				.DirectHosting = Me.DirectHosting
				' The enabled flag has no string property, so it is carried over through the
				' Boolean view. The copy's field ends up as "True" or "False".
				.IsEnable = Me.IsEnable
			End With
			Return tempCopy

		End Function

		''' -----------------------------------------------------------------------------
		''' <summary>
		''' Equals 
		''' </summary>
		''' -----------------------------------------------------------------------------
		Public Overloads Function Equals(ByVal objInfo As CWindowsNetwork) As Boolean
			'All parameters
			Dim _info As CWindowsNetwork = objInfo

			' objInfo must be non-Nothing because its members are read directly. Text members
			' compare ordinally and are case-sensitive.
			If Me.WorkGroup.Equals(_info.WorkGroup) = False Then
				Return (False)
			End If

			If Me.Host.Equals(_info.Host) = False Then
				Return (False)
			End If

			If Me.Comment.Equals(_info.Comment) = False Then
				Return (False)
			End If

			' Sub-objects are compared through their own Equals, in the same order Copy duplicates
			' them.
			If Me.ScanFunction.Equals(_info.ScanFunction) = False Then
				Return (False)
			End If

			If Me.PrintFunction.Equals(_info.PrintFunction) = False Then
				Return (False)
			End If

			If Me.Wins.Equals(_info.Wins) = False Then
				Return (False)
			End If

			If Me.DirectHosting.Equals(_info.DirectHosting) = False Then
				Return (False)
			End If

			' The flag is compared as a Boolean, so only the parsed state matters here, unlike the
			' string comparisons above.
			If Me.IsEnable <> _info.IsEnable Then
				Return (False)
			End If

			Return (True)
		End Function

#Region "独自Propertyの定義"

		''' <summary>
		''' Windows Network Direct Hostingの使用状態
		''' </summary>
		<XmlIgnore()> _
		Public Property IsEnableDirectHosting() As Boolean
			Get
				' Only text equal to "Off" reads as False; "On" and any other stored value read as
				' True.
				If (myDirectHosting = FUNC_STATUS_OFF) Then
					Return (False)
				Else
					Return (True)
				End If
			End Get
			Set(ByVal value As Boolean)
				If (value = True) Then
					' Normalizes DirectHosting to one of the two constants.
					myDirectHosting = FUNC_STATUS_ON
				Else
					myDirectHosting = FUNC_STATUS_OFF
				End If
			End Set
		End Property

		''' <summary>
		''' WindowsNetworkの有効/無効状態
		''' </summary>
		<XmlIgnore()> _
		Public Property IsEnable() As Boolean
			Get
				' myEnable is reachable only through this XmlIgnore property. The enabled state is
				' therefore not written to XML, and a deserialized instance keeps the default
				' "False".
				Return CBool(myEnable)
			End Get
			Set(ByVal Value As Boolean)
				' Stores "True" or "False", which CBool reads back unchanged.
				myEnable = CStr(Value)
			End Set
		End Property

#End Region

	End Class
End Namespace
