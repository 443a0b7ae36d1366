' Collects seven detail sections of a device behind read-write properties, with six of the
' sections created as empty instances up front. Copy and Equals each call the same six sections'
' own Copy and Equals methods, in one fixed order. Sensor is the exception: it starts as Nothing
' and is not touched by Copy or Equals. A new section therefore needs matching lines in the field
' list, in Copy and in Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.DetailInfo
Namespace AdminSetting
	''' <summary>
	''' Device Detail情報
	''' </summary>
	Public Class CDeviceDetailInfo

		'Device General Information
		Private myDeviceGeneralInfo As New CDeviceGeneralInfo
		'Loading option
		Private myLoadingOption As New CLoadingOption
		'Controller information list
		Private myControllerInfList As New CControllerInfList
		'Support function
		Private mySupportFunction As New CSupportFunction
		'Sensor
		Private mySensor As CSensor
		'Extension Function
		Private myExtensionFunction As New CExtensionFunction
		'System Connection
		Private mySystemConnection As New CSystemConnection

		''' <summary> Device General Information                                                     </summary>
		Public Property DeviceGeneralInfo() As CDeviceGeneralInfo
			Get
				Return Me.myDeviceGeneralInfo
			End Get
			Set(ByVal Value As CDeviceGeneralInfo)
				Me.myDeviceGeneralInfo = Value
			End Set
		End Property
		''' <summary> Loading option                                                     </summary>
		Public Property LoadingOption() As CLoadingOption
			Get
				Return Me.myLoadingOption
			End Get
			Set(ByVal Value As CLoadingOption)
				Me.myLoadingOption = Value
			End Set
		End Property
		''' <summary> Controller information list                                                     </summary>
		Public Property ControllerInfList() As CControllerInfList
			Get
				Return Me.myControllerInfList
			End Get
			Set(ByVal Value As CControllerInfList)
				Me.myControllerInfList = Value
			End Set
		End Property
		''' <summary> Support function                                                     </summary>
		Public Property SupportFunction() As CSupportFunction
			Get
				Return Me.mySupportFunction
			End Get
			Set(ByVal Value As CSupportFunction)
				Me.mySupportFunction = Value
			End Set
		End Property
		''' <summary> Sensor                                                     </summary>
		Public Property Sensor() As CSensor
			Get
				Return Me.mySensor
			End Get
			Set(ByVal Value As CSensor)
				' Stores the reference it is given, so the caller and this object share the same
				' CSensor instance.
				mySensor = Value
			End Set
		End Property
		''' <summary> Extension Function                                                     </summary>
		Public Property ExtensionFunction() As CExtensionFunction
			Get
				Return Me.myExtensionFunction
			End Get
			Set(ByVal Value As CExtensionFunction)
				Me.myExtensionFunction = Value
			End Set
		End Property
		''' <summary> System Connection                                                     </summary>
		Public Property SystemConnection() As CSystemConnection
			Get
				Return Me.mySystemConnection
			End Get
			Set(ByVal Value As CSystemConnection)
				Me.mySystemConnection = Value
			End Set
		End Property


		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub

		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CDeviceDetailInfo
			' Each section is replaced with the result of its own Copy, so every property of the
			' source except Sensor must be non-Nothing or this call throws.
			Dim objNew As New CDeviceDetailInfo
			With objNew
				.DeviceGeneralInfo = Me.DeviceGeneralInfo.Copy
				.LoadingOption = Me.LoadingOption.Copy
				.ControllerInfList = Me.ControllerInfList.Copy
				.SupportFunction = Me.SupportFunction.Copy
				.ExtensionFunction = Me.ExtensionFunction.Copy
				' Sensor is never copied here, so the copy's Sensor stays Nothing whatever the
				' source holds.
				.SystemConnection = Me.SystemConnection.Copy
			End With

			Return objNew
		End Function
		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CDeviceDetailInfo) As Boolean
			Dim objTarget As CDeviceDetailInfo = objInfo
			' Each section's Equals is called on this instance's member with the other instance's
			' member, and the method returns False at the first section that differs.
			If Not (Me.DeviceGeneralInfo.Equals(objTarget.DeviceGeneralInfo)) Then Return False
			If Not (Me.LoadingOption.Equals(objTarget.LoadingOption)) Then Return False
			If Not (Me.ControllerInfList.Equals(objTarget.ControllerInfList)) Then Return False
			If Not (Me.SupportFunction.Equals(objTarget.SupportFunction)) Then Return False
			If Not (Me.ExtensionFunction.Equals(objTarget.ExtensionFunction)) Then Return False
			' Sensor is not compared, so two instances that differ only in Sensor are reported as
			' equal.
			If Not (Me.SystemConnection.Equals(objTarget.SystemConnection)) Then Return False
			objTarget = Nothing
			Return True
		End Function
	End Class
End Namespace
