' Records a text code for each of eighteen device parts and interfaces, such as paper trays,
' document feeder, disk, finishing units and connection ports, as flat read-write properties that
' XmlSerializer reads through get and fills through set. XmlSerializer creates the object through
' the public parameterless constructor, so the empty-string initializers run first and any element
' missing from the XML leaves that property as "". Copy and Equals visit the eighteen properties
' in the same order, and a new field needs its own line in both, or it is silently dropped from
' copies and ignored by comparison.
Option Strict On
Option Explicit On 
Imports System
Imports System.Xml.Serialization
Namespace AdminInfo.Status
	''' <summary>
	''' Jam status codeクラス
	''' </summary>
	<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Status")> Public Class CTemporaryRescue
		''' <summary>
		''' Starting at "" rather than Nothing is what lets Equals call Tray1.Equals on a new or
		''' partly deserialized instance; a property only becomes Nothing if a caller assigns
		''' Nothing explicitly.
		''' </summary>
		Private myTray1 As String = ""
		Private myTray2 As String = ""
		Private myTray3 As String = ""
		Private myTray4 As String = ""
		Private myLct As String = ""
		Private myIrEdh As String = ""
		Private myManualTray As String = ""
		Private myYMCUnit As String = ""
		Private myAdf As String = ""
		Private myHdd As String = ""
		Private myPaperInputTray As String = ""
		Private myPunch As String = ""
		Private myPZFolder As String = ""
		Private myFolder As String = ""
		Private myFax As String = ""
		Private myNetwork As String = ""
		Private myParallel As String = ""
		''' <summary>
		''' This is the last of the eighteen backing fields; the declaration order here has no
		''' effect on behaviour, but the properties follow the same order, and XmlSerializer writes
		''' elements in property order.
		''' </summary>
		Private myUsb As String = ""


		''' <summary> Tray1                                                     </summary>
		Public Property Tray1() As String
			Get
				' The getter returns the stored reference unchanged, with no trimming or
				' validation, so whatever text was deserialized or assigned reaches callers as is.
				Return Me.myTray1
			End Get
			Set(ByVal Value As String)
				' The setter accepts any value including Nothing; a Nothing value is left out of
				' the XML on serialization and makes Equals throw once the comparison reaches this
				' field.
				Me.myTray1 = Value
			End Set
		End Property
		''' <summary> Tray2                                                     </summary>
		Public Property Tray2() As String
			Get
				Return Me.myTray2
			End Get
			Set(ByVal Value As String)
				Me.myTray2 = Value
			End Set
		End Property
		''' <summary> Tray3                                                     </summary>
		Public Property Tray3() As String
			Get
				Return Me.myTray3
			End Get
			Set(ByVal Value As String)
				Me.myTray3 = Value
			End Set
		End Property
		''' <summary> Tray4                                                     </summary>
		Public Property Tray4() As String
			Get
				Return Me.myTray4
			End Get
			Set(ByVal Value As String)
				Me.myTray4 = Value
			End Set
		End Property
		''' <summary> LCT                                                     </summary>
		Public Property Lct() As String
			Get
				Return Me.myLct
			End Get
			Set(ByVal Value As String)
				Me.myLct = Value
			End Set
		End Property
		''' <summary> IR/EDH                                                     </summary>
		Public Property IrEdh() As String
			Get
				Return Me.myIrEdh
			End Get
			Set(ByVal Value As String)
				Me.myIrEdh = Value
			End Set
		End Property
		''' <summary> Manual Tray                                                     </summary>
		Public Property ManualTray() As String
			Get
				Return Me.myManualTray
			End Get
			Set(ByVal Value As String)
				Me.myManualTray = Value
			End Set
		End Property
		''' <summary> YMC Unit                                                     </summary>
		Public Property YMCUnit() As String
			Get
				Return Me.myYMCUnit
			End Get
			Set(ByVal Value As String)
				Me.myYMCUnit = Value
			End Set
		End Property
		''' <summary> ADF                                                     </summary>
		Public Property Adf() As String
			Get
				Return Me.myAdf
			End Get
			Set(ByVal Value As String)
				Me.myAdf = Value
			End Set
		End Property
		''' <summary> HDD                                                     </summary>
		Public Property Hdd() As String
			Get
				Return Me.myHdd
			End Get
			Set(ByVal Value As String)
				Me.myHdd = Value
			End Set
		End Property
		''' <summary> Paper Input Tray                                                     </summary>
		Public Property PaperInputTray() As String
			Get
				Return Me.myPaperInputTray
			End Get
			Set(ByVal Value As String)
				Me.myPaperInputTray = Value
			End Set
		End Property
		''' <summary> Punch                                                     </summary>
		Public Property Punch() As String
			Get
				Return Me.myPunch
			End Get
			Set(ByVal Value As String)
				Me.myPunch = Value
			End Set
		End Property
		''' <summary> PZFolder                                                     </summary>
		Public Property PZFolder() As String
			Get
				Return Me.myPZFolder
			End Get
			Set(ByVal Value As String)
				Me.myPZFolder = Value
			End Set
		End Property
		''' <summary> Folder                                                     </summary>
		Public Property Folder() As String
			Get
				Return Me.myFolder
			End Get
			Set(ByVal Value As String)
				Me.myFolder = Value
			End Set
		End Property
		''' <summary> FAX                                                     </summary>
		Public Property Fax() As String
			Get
				Return Me.myFax
			End Get
			Set(ByVal Value As String)
				Me.myFax = Value
			End Set
		End Property
		''' <summary> Network                                                     </summary>
		Public Property Network() As String
			Get
				Return Me.myNetwork
			End Get
			Set(ByVal Value As String)
				Me.myNetwork = Value
			End Set
		End Property
		''' <summary> Parallel                                                     </summary>
		Public Property Parallel() As String
			Get
				Return Me.myParallel
			End Get
			Set(ByVal Value As String)
				Me.myParallel = Value
			End Set
		End Property
		''' <summary> USB                                                     </summary>
		Public Property Usb() As String
			Get
				Return Me.myUsb
			End Get
			Set(ByVal Value As String)
				Me.myUsb = Value
			End Set
		End Property
		''' <summary>コンストラクタ</summary>
		Public Sub New()
			MyBase.New()
		End Sub
		''' <summary>Copy返す関数</summary>
		Public Function Copy() As CTemporaryRescue
			' Builds the copy by assigning each property of a new instance from this one; because
			' the values are immutable strings, later changes to either object never show in the
			' other.
			Dim objNew As New CTemporaryRescue
			With objNew
				.Tray1 = Me.Tray1
				.Tray2 = Me.Tray2
				.Tray3 = Me.Tray3
				.Tray4 = Me.Tray4
				.Lct = Me.Lct
				.IrEdh = Me.IrEdh
				.ManualTray = Me.ManualTray
				.YMCUnit = Me.YMCUnit
				.Adf = Me.Adf
				.Hdd = Me.Hdd
				.PaperInputTray = Me.PaperInputTray
				.Punch = Me.Punch
				.PZFolder = Me.PZFolder
				.Folder = Me.Folder
				.Fax = Me.Fax
				.Network = Me.Network
				.Parallel = Me.Parallel
				.Usb = Me.Usb
			End With

			' The returned object starts with no tie to this instance, so callers can change it
			' freely while keeping the original as a baseline for Equals.
			Return objNew
		End Function

		''' <summary>2つのオブジェクトの内容が等しいかチェックする</summary>
		Public Function Equals(ByVal objInfo As CTemporaryRescue) As Boolean
			' objInfo must not be Nothing: the first comparison reads objTarget.Tray1 and would
			' throw NullReferenceException before any result is returned.
			Dim objTarget As CTemporaryRescue = objInfo

			' Each line uses ordinal, case-sensitive String.Equals and returns False at the first
			' mismatch; for example, if only Hdd differs, the Tray and Lct lines pass and the Hdd
			' line returns False, skipping the rest.
			If Me.Tray1.Equals(objTarget.Tray1) = False Then Return False
			If Me.Tray2.Equals(objTarget.Tray2) = False Then Return False
			If Me.Tray3.Equals(objTarget.Tray3) = False Then Return False
			If Me.Tray4.Equals(objTarget.Tray4) = False Then Return False
			If Me.Lct.Equals(objTarget.Lct) = False Then Return False
			If Me.IrEdh.Equals(objTarget.IrEdh) = False Then Return False
			If Me.ManualTray.Equals(objTarget.ManualTray) = False Then Return False
			If Me.YMCUnit.Equals(objTarget.YMCUnit) = False Then Return False
			If Me.Adf.Equals(objTarget.Adf) = False Then Return False
			If Me.Hdd.Equals(objTarget.Hdd) = False Then Return False
			If Me.PaperInputTray.Equals(objTarget.PaperInputTray) = False Then Return False
			If Me.Punch.Equals(objTarget.Punch) = False Then Return False
			If Me.PZFolder.Equals(objTarget.PZFolder) = False Then Return False
			If Me.Folder.Equals(objTarget.Folder) = False Then Return False
			If Me.Fax.Equals(objTarget.Fax) = False Then Return False
			If Me.Network.Equals(objTarget.Network) = False Then Return False
			If Me.Parallel.Equals(objTarget.Parallel) = False Then Return False
			' Reaching this line means all seventeen earlier fields matched, so USB alone decides
			' the final result.
			If Me.Usb.Equals(objTarget.Usb) = False Then Return False

			objTarget = Nothing
			' True means every one of the eighteen strings matched exactly; reference identity of
			' the two objects plays no part.
			Return True
		End Function

	End Class
End Namespace
