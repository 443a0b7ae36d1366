' Holds device administration detail data as XML-serializable objects: general device identity and
' contacts, loading options, sensor colour space and supported functions. Most values are strings
' in private fields with non-Nothing defaults, and nested objects start as New instances. Each
' class has a Copy that builds a new instance by assigning every property, calling Copy on nested
' objects. Each class also has a typed Equals that compares properties one by one in declaration
' order and stops at the first difference. CSensor and CSupportFunction add Boolean views over
' their stored strings; XmlSerializer writes only the string form, because the CSupportFunction
' views carry XmlIgnore and the CSensor view is read-only.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common

Namespace AdminSetting.DetailInfo

    ''' <summary>
    ''' Changing this namespace string changes the XML namespace XmlSerializer uses for this type,
    ''' so XML written with the old value would no longer match the type when read back.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo")> _
    Public Class CDeviceGeneralInfo

#Region "定数定義"

        ''' <summary>
        ''' Values intended for MarketArea. The property setter does no checking against them, so
        ''' any string, including one outside this set, is stored as given.
        ''' </summary>
        Public Const MarketArea_Japan As String = "Japan"
        Public Const MarketArea_NorthAmerica As String = "NorthAmerica"
        Public Const MarketArea_Europe As String = "Europe"

        ''' <summary>
        ''' Values intended for Fls. Fls itself defaults to an empty string, which is none of these,
        ''' so a new instance has no Fls value from this list until one is assigned.
        ''' </summary>
        Public Const Fls_Fls1 As String = "Fls1"
        Public Const Fls_Fls2 As String = "Fls2"
        Public Const Fls_Fls3 As String = "Fls3"
        Public Const Fls_Fls4 As String = "Fls4"
        Public Const Fls_Fls5 As String = "Fls5"
        Public Const Fls_Fls6 As String = "Fls6"

        'Fax向け
        ' FaxMarketArea_XX : XXは2レターコード (ISO 3166-1)
        Public Const FaxMarketArea_JP As String = "JP"
        ''' <summary>
        ''' Two-letter values for FaxMarketArea, which is kept separate from MarketArea and uses its
        ''' own code set. As with MarketArea, the setter accepts any string without checking it
        ''' against these constants.
        ''' </summary>
        Public Const FaxMarketArea_AU As String = "AU"
        Public Const FaxMarketArea_NZ As String = "NZ"
        Public Const FaxMarketArea_EU As String = "EU"
        Public Const FaxMarketArea_DE As String = "DE"
        Public Const FaxMarketArea_GB As String = "GB"
        Public Const FaxMarketArea_FR As String = "FR"
        Public Const FaxMarketArea_CH As String = "CH"
        Public Const FaxMarketArea_NL As String = "NL"
        Public Const FaxMarketArea_BE As String = "BE"
        Public Const FaxMarketArea_BR As String = "BR"
        Public Const FaxMarketArea_AT As String = "AT"
        Public Const FaxMarketArea_NO As String = "NO"
        Public Const FaxMarketArea_SE As String = "SE"
        Public Const FaxMarketArea_FI As String = "FI"
        Public Const FaxMarketArea_IE As String = "IE"
        Public Const FaxMarketArea_DK As String = "DK"
        Public Const FaxMarketArea_IT As String = "IT"
        Public Const FaxMarketArea_ES As String = "ES"
        Public Const FaxMarketArea_PT As String = "PT"
        Public Const FaxMarketArea_PL As String = "PL"
        Public Const FaxMarketArea_ZA As String = "ZA"
        Public Const FaxMarketArea_TW As String = "TW"
        Public Const FaxMarketArea_SA As String = "SA"
        Public Const FaxMarketArea_CN As String = "CN"
        Public Const FaxMarketArea_MY As String = "MY"
        Public Const FaxMarketArea_SG As String = "SG"
        Public Const FaxMarketArea_KR As String = "KR"
        Public Const FaxMarketArea_US As String = "US"
        Public Const FaxMarketArea_CA As String = "CA"
        Public Const FaxMarketArea_AR As String = "AR"
        Public Const FaxMarketArea_HK As String = "HK"
        Public Const FaxMarketArea_OT As String = "OT"
#End Region


#Region "定義"

        ''' <summary>
        ''' Every string property here follows the same pattern: a backing field that starts as an
        ''' empty string, so Copy and Equals can use it without a Nothing check. The setter still
        ''' accepts Nothing; if Me holds Nothing, Equals then raises NullReferenceException when it
        ''' calls .Equals on it.
        ''' </summary>
        Public Property Company() As String
            Get
                Return myCompany
            End Get
            Set(ByVal value As String)
                myCompany = value
            End Set
        End Property
        Private myCompany As String = ""

        Public Property Oem() As String
            Get
                Return myOem
            End Get
            Set(ByVal value As String)
                myOem = value
            End Set
        End Property
        Private myOem As String = ""

        Public Property ProductName() As String
            Get
                Return myProductName
            End Get
            Set(ByVal value As String)
                myProductName = value
            End Set
        End Property
        Private myProductName As String = ""

        Public Property ProductID() As String
            Get
                Return myProductID
            End Get
            Set(ByVal value As String)
                myProductID = value
            End Set
        End Property
        Private myProductID As String = ""

        Public Property SerialNumber() As String
            Get
                Return mySerialNumber
            End Get
            Set(ByVal value As String)
                mySerialNumber = value
            End Set
        End Property
        Private mySerialNumber As String = ""

        ''' <summary>
        ''' Stored and compared as plain text; no value set is defined for it in this class.
        ''' </summary>
        Public Property ExternalIfMode() As String
            Get
                Return myExternalIfMode
            End Get
            Set(ByVal value As String)
                myExternalIfMode = value
            End Set
        End Property
        Private myExternalIfMode As String = ""

        ''' <summary>
        ''' The backing field starts as a New CGeneralContact, so Copy and Equals can call members
        ''' on it directly. If Nothing is assigned through this setter, both of those methods would
        ''' then raise NullReferenceException.
        ''' </summary>
        Public Property GeneralContact() As CGeneralContact
            Get
                Return myGeneralContact
            End Get
            Set(ByVal value As CGeneralContact)
                myGeneralContact = value
            End Set
        End Property
        Private myGeneralContact As New CGeneralContact

        ''' <summary>
        ''' The property name is spelled UserContanct but the XML element is UserContact. Keep this
        ''' attribute if the property is renamed, or the element name written and read will change
        ''' with it.
        ''' </summary>
        <XmlElement(ElementName:="UserContact")> _
        Public Property UserContanct() As CUserContanct
            Get
                Return myUserContanct
            End Get
            Set(ByVal value As CUserContanct)
                myUserContanct = value
            End Set
        End Property
        Private myUserContanct As New CUserContanct

        ''' <summary>
        ''' CCommonTime comes from the imported Common namespace; Copy and Equals defer to that
        ''' type's own Copy and Equals, so the time comparison rules live there.
        ''' </summary>
        Public Property Time() As CCommonTime
            Get
                Return myTime
            End Get
            Set(ByVal value As CCommonTime)
                myTime = value
            End Set
        End Property
        Private myTime As New CCommonTime

        ''' <summary>
        ''' Kept as text rather than Boolean, so Equals compares the exact characters; String.Equals
        ''' is ordinal and case-sensitive, so "On" and "on" would count as different.
        ''' </summary>
        Public Property GreekEnable() As String
            Get
                Return myGreekEnable
            End Get
            Set(ByVal value As String)
                myGreekEnable = value
            End Set
        End Property
        Private myGreekEnable As String = ""

        Public Property HebrewEnable() As String
            Get
                Return myHebrewEnable
            End Get
            Set(ByVal value As String)
                myHebrewEnable = value
            End Set
        End Property
        Private myHebrewEnable As String = ""


        ' 設定地域
        ''' <summary>
        ''' (読み機能専用) 設定地域
        ''' </summary>
        Public Property MarketArea() As String
            Get
                Return myMarketArea
            End Get
            Set(ByVal value As String)
                myMarketArea = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to an empty string, unlike FaxMarketArea, which starts at FaxMarketArea_OT.
        ''' </summary>
        Private myMarketArea As String = ""

        ''' <summary>
        ''' (書込み機能専用) 設定地域
        ''' </summary>
        Public Property FaxMarketArea() As String
            Get
                Return myFaxMarketArea
            End Get
            Set(ByVal value As String)
                myFaxMarketArea = value
            End Set
        End Property
        ''' <summary>
        ''' Starts at "OT" rather than an empty string, so a fresh instance is unequal in Equals to
        ''' one whose FaxMarketArea was explicitly set to "".
        ''' </summary>
        Private myFaxMarketArea As String = FaxMarketArea_OT

        'Flsタイプ
        Public Property Fls() As String
            Get
                Return myFls
            End Get
            Set(ByVal value As String)
                myFls = value
            End Set
        End Property
        Private myFls As String = ""

        Public Property Type8K() As String
            Get
                Return myType8K
            End Get
            Set(ByVal value As String)
                myType8K = value
            End Set
        End Property
        ''' <summary>
        ''' Type8K and Type16K are independent strings; nothing here ties one to the other or to
        ''' Fls.
        ''' </summary>
        Private myType8K As String = ""

        Public Property Type16K() As String
            Get
                Return myType16K
            End Get
            Set(ByVal value As String)
                myType16K = value
            End Set
        End Property
        Private myType16K As String = ""

        ''' <summary>
        ''' Copy calls this collection's Copy and Equals calls its Equals, so how two version lists
        ''' are judged equal is decided by CVersionCollection, not here.
        ''' </summary>
        Public Property VersionList() As CVersionCollection
            Get
                Return myVersionList
            End Get
            Set(ByVal value As CVersionCollection)
                myVersionList = value
            End Set
        End Property
        Private myVersionList As New CVersionCollection

        ''' <summary>
        ''' デバイスID
        ''' </summary>
        Public Property DeviceID() As String
            Get
                Return myDeviceID
            End Get
            Set(ByVal value As String)
                myDeviceID = value
            End Set
        End Property
        Private myDeviceID As String = ""

#End Region

        ''' <summary>
        ''' Builds a new instance and overwrites all 18 properties from Me, so none of the new
        ''' object's own defaults survive into the result.
        ''' </summary>
        Public Function Copy() As CDeviceGeneralInfo
            Dim enyData As New CDeviceGeneralInfo
            With enyData
                ' .NET strings are immutable, so the copy can share the same string references
                ' without one instance affecting the other.
                .Company = Me.Company
                .Oem = Me.Oem
                .ProductName = Me.ProductName
                .ProductID = Me.ProductID
                .SerialNumber = Me.SerialNumber
                .ExternalIfMode = Me.ExternalIfMode
                ' Nested objects go through their own Copy instead of having Me's reference
                ' assigned. The copy therefore holds separate references, as long as each nested
                ' Copy returns a new object.
                .GeneralContact = Me.GeneralContact.Copy
                .UserContanct = Me.UserContanct.Copy
                .Time = Me.Time.Copy
                .GreekEnable = Me.GreekEnable
                .HebrewEnable = Me.HebrewEnable
                .MarketArea = Me.MarketArea
                .FaxMarketArea = Me.FaxMarketArea
                .Fls = Me.Fls
                .Type8K = Me.Type8K
                .Type16K = Me.Type16K
                .VersionList = Me.VersionList.Copy()
                .DeviceID = Me.DeviceID
            End With
            Return enyData
        End Function

        ''' <summary>
        ''' Compares the 18 properties in declaration order and returns False at the first mismatch,
        ''' so later properties are not evaluated. objInfo must not be Nothing, because its members
        ''' are read through With. String comparisons use String.Equals(String), which is ordinal
        ''' and case-sensitive: "Japan" against "japan" gives False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CDeviceGeneralInfo) As Boolean
            With objInfo
                ' Me is always on the left side. An empty string on Me compared with Nothing on
                ' objInfo gives False, whereas Nothing on Me raises NullReferenceException instead
                ' of returning.
                If Not Me.Company.Equals(.Company) Then
                    Return False
                End If
                If Not Me.Oem.Equals(.Oem) Then
                    Return False
                End If
                If Not Me.ProductName.Equals(.ProductName) Then
                    Return False
                End If
                If Not Me.ProductID.Equals(.ProductID) Then
                    Return False
                End If
                If Not Me.SerialNumber.Equals(.SerialNumber) Then
                    Return False
                End If
                If Not Me.ExternalIfMode.Equals(.ExternalIfMode) Then
                    Return False
                End If
                ' From here on, three nested objects are compared through their own Equals
                ' overloads, so their comparison rules come from those types.
                If Not Me.GeneralContact.Equals(.GeneralContact) Then
                    Return False
                End If
                If Not Me.UserContanct.Equals(.UserContanct) Then
                    Return False
                End If
                If Not Me.Time.Equals(.Time) Then
                    Return False
                End If
                If Not Me.GreekEnable.Equals(.GreekEnable) Then
                    Return False
                End If
                If Not Me.HebrewEnable.Equals(.HebrewEnable) Then
                    Return False
                End If
                If Not Me.MarketArea.Equals(.MarketArea) Then
                    Return False
                End If
                If Not Me.FaxMarketArea.Equals(.FaxMarketArea) Then
                    Return False
                End If
                If Not Me.Fls.Equals(.Fls) Then
                    Return False
                End If
                If Not Me.Type8K.Equals(.Type8K) Then
                    Return False
                End If
                If Not Me.Type16K.Equals(.Type16K) Then
                    Return False
                End If
                ' VersionList equality is decided by CVersionCollection.Equals, so the order or
                ' duplicate rules for versions are whatever that class implements.
                If Not Me.VersionList.Equals(.VersionList) Then
                    Return False
                End If
                If Not Me.DeviceID.Equals(.DeviceID) Then
                    Return False
                End If
            End With
            ' Reached only when all 18 checks above have matched.
            Return True
        End Function

    End Class


    ''' <summary>
    ''' XmlSerializer names this type GeneralContact in XML instead of the class name
    ''' CGeneralContact; renaming the class leaves the XML unchanged while this attribute stays.
    ''' </summary>
    <XmlType(TypeName:="GeneralContact")> _
    Public Class CGeneralContact

#Region "定義"

        ''' <summary>
        ''' All ten contact fields are plain strings defaulting to empty, so a new instance has no
        ''' Nothing values for Copy or Equals to trip over.
        ''' </summary>
        Public Property SiteName() As String
            Get
                Return mySiteName
            End Get
            Set(ByVal value As String)
                mySiteName = value
            End Set
        End Property
        Private mySiteName As String = ""

        Public Property Info() As String
            Get
                Return myInfo
            End Get
            Set(ByVal value As String)
                myInfo = value
            End Set
        End Property
        Private myInfo As String = ""

        Public Property ProductHelpUrl() As String
            Get
                Return myProductHelpUrl
            End Get
            Set(ByVal value As String)
                myProductHelpUrl = value
            End Set
        End Property
        Private myProductHelpUrl As String = ""

        Public Property CorpUrl() As String
            Get
                Return myCorpUrl
            End Get
            Set(ByVal value As String)
                myCorpUrl = value
            End Set
        End Property
        Private myCorpUrl As String = ""

        Public Property SupplyInfo() As String
            Get
                Return mySupplyInfo
            End Get
            Set(ByVal value As String)
                mySupplyInfo = value
            End Set
        End Property
        Private mySupplyInfo As String = ""

        Public Property PhoneNumber() As String
            Get
                Return myPhoneNumber
            End Get
            Set(ByVal value As String)
                myPhoneNumber = value
            End Set
        End Property
        Private myPhoneNumber As String = ""

        Public Property EmailAddress() As String
            Get
                Return myEmailAddress
            End Get
            Set(ByVal value As String)
                myEmailAddress = value
            End Set
        End Property
        Private myEmailAddress As String = ""

        Public Property UtilityLink() As String
            Get
                Return myUtilityLink
            End Get
            Set(ByVal value As String)
                myUtilityLink = value
            End Set
        End Property
        Private myUtilityLink As String = ""

        Public Property OnlineHelpUrl() As String
            Get
                Return myOnlineHelpUrl
            End Get
            Set(ByVal value As String)
                myOnlineHelpUrl = value
            End Set
        End Property
        Private myOnlineHelpUrl As String = ""

        Public Property DriverUrl() As String
            Get
                Return myDriverUrl
            End Get
            Set(ByVal value As String)
                myDriverUrl = value
            End Set
        End Property
        Private myDriverUrl As String = ""

#End Region

        ''' <summary>
        ''' Only string properties are involved, so assigning each one gives a copy that shares no
        ''' changeable state with Me.
        ''' </summary>
        Public Function Copy() As CGeneralContact
            Dim enyData As New CGeneralContact
            With enyData
                .SiteName = Me.SiteName
                .Info = Me.Info
                .ProductHelpUrl = Me.ProductHelpUrl
                .CorpUrl = Me.CorpUrl
                .SupplyInfo = Me.SupplyInfo
                .PhoneNumber = Me.PhoneNumber
                .EmailAddress = Me.EmailAddress
                .UtilityLink = Me.UtilityLink
                .OnlineHelpUrl = Me.OnlineHelpUrl
                .DriverUrl = Me.DriverUrl
            End With
            Return enyData
        End Function

        ''' <summary>
        ''' Compares the ten fields in declaration order with ordinal, case-sensitive String.Equals
        ''' and stops at the first difference. objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CGeneralContact) As Boolean
            With objInfo
                If Not Me.SiteName.Equals(.SiteName) Then
                    Return False
                End If
                If Not Me.Info.Equals(.Info) Then
                    Return False
                End If
                If Not Me.ProductHelpUrl.Equals(.ProductHelpUrl) Then
                    Return False
                End If
                If Not Me.CorpUrl.Equals(.CorpUrl) Then
                    Return False
                End If
                If Not Me.SupplyInfo.Equals(.SupplyInfo) Then
                    Return False
                End If
                If Not Me.PhoneNumber.Equals(.PhoneNumber) Then
                    Return False
                End If
                If Not Me.EmailAddress.Equals(.EmailAddress) Then
                    Return False
                End If
                If Not Me.UtilityLink.Equals(.UtilityLink) Then
                    Return False
                End If
                If Not Me.OnlineHelpUrl.Equals(.OnlineHelpUrl) Then
                    Return False
                End If
                If Not Me.DriverUrl.Equals(.DriverUrl) Then
                    Return False
                End If
            End With
            ' Reached only when all ten fields match exactly.
            Return True
        End Function

    End Class


    ''' <summary>
    ''' Serialized under the XML type name Option instead of CLoadingOption.
    ''' </summary>
    <XmlType(TypeName:="Option")> _
    Public Class CLoadingOption
        Private Const Com_On As String = "On"
        Private Const Com_Off As String = "Off"

#Region "定義"

        ''' <summary>
        ''' Hdd, Memory, Duplex, Adf, InputUnit, OutputUnit and EnableCardType are nested parameter
        ''' objects, each created New by default. Copy and Equals call their own Copy and Equals
        ''' rather than comparing references.
        ''' </summary>
        Public Property Hdd() As Parameter.CHdd
            Get
                Return myHdd
            End Get
            Set(ByVal value As Parameter.CHdd)
                myHdd = value
            End Set
        End Property
        Private myHdd As New Parameter.CHdd

        Public Property Memory() As Parameter.CMemory
            Get
                Return myMemory
            End Get
            Set(ByVal value As Parameter.CMemory)
                myMemory = value
            End Set
        End Property
        Private myMemory As New Parameter.CMemory

        Public Property Duplex() As Parameter.CDuplex
            Get
                Return myDuplex
            End Get
            Set(ByVal value As Parameter.CDuplex)
                myDuplex = value
            End Set
        End Property
        Private myDuplex As New Parameter.CDuplex

        Public Property Adf() As Parameter.CAdf
            Get
                Return myAdf
            End Get
            Set(ByVal value As Parameter.CAdf)
                myAdf = value
            End Set
        End Property
        Private myAdf As New Parameter.CAdf

        ''' <summary>
        ''' The property InputUnit is written and read as the XML element Input; keep the attribute
        ''' if the property is renamed.
        ''' </summary>
        <XmlElement(ElementName:="Input")> _
        Public Property InputUnit() As Parameter.CInputUnit
            Get
                Return myInputUnit
            End Get
            Set(ByVal value As Parameter.CInputUnit)
                myInputUnit = value
            End Set
        End Property
        Private myInputUnit As New Parameter.CInputUnit

        ''' <summary>
        ''' Likewise, OutputUnit maps to the XML element Output.
        ''' </summary>
        <XmlElement(ElementName:="Output")> _
        Public Property OutputUnit() As Parameter.COutputUnit
            Get
                Return myOutputUnit
            End Get
            Set(ByVal value As Parameter.COutputUnit)
                myOutputUnit = value
            End Set
        End Property
        Private myOutputUnit As New Parameter.COutputUnit

        ''' <summary>
        ''' Plain text value, copied and compared as an exact string like the other string
        ''' properties in this class.
        ''' </summary>
        Public Property Kmrds() As String
            Get
                Return myKmrds
            End Get
            Set(ByVal value As String)
                myKmrds = value
            End Set
        End Property
        Private myKmrds As String = ""

        Public Property ExternalTrackManagementDevice() As String
            Get
                Return myExternalTrackManagementDevice
            End Get
            Set(ByVal value As String)
                myExternalTrackManagementDevice = value
            End Set
        End Property
        Private myExternalTrackManagementDevice As String = ""

        Public Property KeyCounter() As String
            Get
                Return myKeyCounter
            End Get
            Set(ByVal value As String)
                myKeyCounter = value
            End Set
        End Property
        Private myKeyCounter As String = ""

        Public Property CardAuthenticationDevice() As String
            Get
                Return myCardAuthenticationDevice
            End Get
            Set(ByVal value As String)
                myCardAuthenticationDevice = value
            End Set
        End Property
        Private myCardAuthenticationDevice As String = ""

        Public Property BiometricAuthenticationDevice() As String
            Get
                Return myBiometricAuthenticationDevice
            End Get
            Set(ByVal value As String)
                myBiometricAuthenticationDevice = value
            End Set
        End Property
        Private myBiometricAuthenticationDevice As String = ""

        Public Property LoadableDevice() As String
            Get
                Return myLoadableDevice
            End Get
            Set(ByVal value As String)
                myLoadableDevice = value
            End Set
        End Property
        Private myLoadableDevice As String = ""

        ''' <summary>
        ''' The element name given here is the same as the property name, so XML output matches what
        ''' the default naming would produce.
        ''' </summary>
        <XmlElement(ElementName:="EnableCardType")> _
        Public Property EnableCardType() As Parameter.CEnableCardType
            Get
                Return myEnableCardType
            End Get
            Set(ByVal value As Parameter.CEnableCardType)
                myEnableCardType = value
            End Set
        End Property
        Private myEnableCardType As New Parameter.CEnableCardType

        Public Property BiometricAuthDeviceType() As String
            Get
                Return myBiometricAuthDeviceType
            End Get
            Set(ByVal value As String)
                myBiometricAuthDeviceType = value
            End Set
        End Property
        Private myBiometricAuthDeviceType As String = ""

#End Region

        ''' <summary>
        ''' Copies all 14 properties: the seven nested parameter objects through their own Copy
        ''' methods, and the seven strings by direct assignment.
        ''' </summary>
        Public Function Copy() As CLoadingOption
            Dim enyData As New CLoadingOption
            With enyData
                .Hdd = Me.Hdd.Copy
                .Memory = Me.Memory.Copy
                .Duplex = Me.Duplex.Copy
                .Adf = Me.Adf.Copy
                .InputUnit = Me.InputUnit.Copy
                .OutputUnit = Me.OutputUnit.Copy
                .Kmrds = Me.Kmrds
                .ExternalTrackManagementDevice = Me.ExternalTrackManagementDevice
                .KeyCounter = Me.KeyCounter
                .CardAuthenticationDevice = Me.CardAuthenticationDevice
                .BiometricAuthenticationDevice = Me.BiometricAuthenticationDevice
                .LoadableDevice = Me.LoadableDevice
                .EnableCardType = Me.EnableCardType.Copy
                .BiometricAuthDeviceType = Me.BiometricAuthDeviceType
            End With
            Return enyData
        End Function

        ''' <summary>
        ''' Same pattern as the other Equals methods. Nested parameter objects are compared first,
        ''' then the string properties; the method returns False at the first mismatch. objInfo must
        ''' not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CLoadingOption) As Boolean
            With objInfo
                If Not Me.Hdd.Equals(.Hdd) Then
                    Return False
                End If
                If Not Me.Memory.Equals(.Memory) Then
                    Return False
                End If
                If Not Me.Duplex.Equals(.Duplex) Then
                    Return False
                End If
                If Not Me.Adf.Equals(.Adf) Then
                    Return False
                End If
                If Not Me.InputUnit.Equals(.InputUnit) Then
                    Return False
                End If
                If Not Me.OutputUnit.Equals(.OutputUnit) Then
                    Return False
                End If
                If Not Me.Kmrds.Equals(.Kmrds) Then
                    Return False
                End If
                If Not Me.ExternalTrackManagementDevice.Equals(.ExternalTrackManagementDevice) Then
                    Return False
                End If
                If Not Me.KeyCounter.Equals(.KeyCounter) Then
                    Return False
                End If
                If Not Me.CardAuthenticationDevice.Equals(.CardAuthenticationDevice) Then
                    Return False
                End If
                If Not Me.BiometricAuthenticationDevice.Equals(.BiometricAuthenticationDevice) Then
                    Return False
                End If
                If Not Me.LoadableDevice.Equals(.LoadableDevice) Then
                    Return False
                End If
                If Not Me.EnableCardType.Equals(.EnableCardType) Then
                    Return False
                End If
                If Not Me.BiometricAuthDeviceType.Equals(.BiometricAuthDeviceType) Then
                    Return False
                End If
            End With
            ' Reached only when all 14 properties match.
            Return True
        End Function

    End Class


#Region "Sensor"

    Public Class CSensor

#Region "定数定義"

        ''' <summary>
        ''' The only ColorSpace value that IsColor treats as colour; it is also the default for
        ''' ColorSpace.
        ''' </summary>
        Private Const COLORSPACE_COLOR As String = "FullColor"

#End Region

#Region "定義"

        Public Property ColorSpace() As String
            Get
                Return myColorSpace
            End Get
            Set(ByVal value As String)
                myColorSpace = value
            End Set
        End Property
        ''' <summary>
        ''' Because the default is FullColor, a new CSensor reports IsColor as True until ColorSpace
        ''' is set to something else.
        ''' </summary>
        Private myColorSpace As String = COLORSPACE_COLOR

#End Region

        ''' <summary>
        ''' 複製する
        ''' </summary>
        Public Function Copy() As CSensor

            ' A single string property, so assigning it is enough for a complete, independent
            ' copy.
            Dim enyData As New CSensor

            With enyData

                '色
                .ColorSpace = Me.ColorSpace

            End With
            Return enyData

        End Function

        ''' <summary>
        ''' 比較する
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True：一致、False：不一致</returns>
        Public Function Equals(ByVal objInfo As CSensor) As Boolean
            '色
            If Me.ColorSpace.Equals(objInfo.ColorSpace) = False Then
                Return False
            End If
            ' Only ColorSpace is compared, with ordinal, case-sensitive String.Equals, so
            ' "FullColor" and "fullcolor" count as different sensors.
            Return True
        End Function

        ''' <summary>
        ''' カラー対応有無
        ''' </summary>
        Public ReadOnly Property IsColor() As Boolean
            Get
                'カラー対応
                If myColorSpace Is Nothing = True OrElse "".Equals(myColorSpace) = True Then
                    ' Nothing and the empty string are handled first and read as not colour.
                    Return False
                ElseIf COLORSPACE_COLOR.Equals(myColorSpace) = True Then
                    ' Only the exact text FullColor returns True; the comparison is ordinal, so
                    ' "fullcolor" or any other value falls through to False.
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

    End Class

#End Region

    ''' <summary>
    ''' Uses the same XML namespace as CDeviceGeneralInfo, so both types are serialized in that
    ''' namespace.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo")> _
    Public Class CSupportFunction
        ''' <summary>
        ''' Text forms written by the Boolean setters of IsSupportIpAddressFax,
        ''' IsSupportUsbHostBoard, IsSupportDsc and IsSupportBluetooth, and tested by their getters.
        ''' </summary>
        Private Const FUNC_STAUS_ON As String = "On"
        Private Const FUNC_STAUS_OFF As String = "Off"

        ''' <summary>
        ''' Named CopyInfo because VB names are case-insensitive, and a member called Copy would
        ''' clash with the Copy method below. The value is serialized under the element name
        ''' CopyInfo.
        ''' </summary>
        Public Property CopyInfo() As String
            Get
                Return myCopy
            End Get
            Set(ByVal value As String)
                myCopy = value
            End Set
        End Property
        ''' <summary>
        ''' IsSupportCopy reads and writes this same field, converting between text and Boolean.
        ''' </summary>
        Private myCopy As String = ""
        Public Property Print() As String
            Get
                Return myPrint
            End Get
            Set(ByVal value As String)
                myPrint = value
            End Set
        End Property
        Private myPrint As String = ""
        Public Property Scan() As String
            Get
                Return myScan
            End Get
            Set(ByVal value As String)
                myScan = value
            End Set
        End Property
        Private myScan As String = ""
        Public Property Fax() As String
            Get
                Return myFax
            End Get
            Set(ByVal value As String)
                myFax = value
            End Set
        End Property
        Private myFax As String = ""
        Public Property Fax2() As String
            Get
                Return myFax2
            End Get
            Set(ByVal value As String)
                myFax2 = value
            End Set
        End Property
        Private myFax2 As String = ""
        'SipAdapter
        Public Property SipAdapter() As String
            Get
                Return mySipAdapter
            End Get
            Set(ByVal value As String)
                mySipAdapter = value
            End Set
        End Property
        ''' <summary>
        ''' The Boolean False is implicitly converted to its string form "False" here, so
        ''' IsSupportSipAdapter can convert the default back without a prior set.
        ''' </summary>
        Private mySipAdapter As String = False
        'I-FAX
        Public Property Ifax() As String
            Get
                Return myIfax
            End Get
            Set(ByVal value As String)
                myIfax = value
            End Set
        End Property
        ''' <summary>
        ''' Same as mySipAdapter: it starts as the string "False", which IsSupportIfax converts back
        ''' to False.
        ''' </summary>
        Private myIfax As String = False
        'IP address fax
        Public Property IpAddressFax() As String
            Get
                Return myIpAddressFax
            End Get
            Set(ByVal value As String)
                myIpAddressFax = value
            End Set
        End Property
        ''' <summary>
        ''' Starts as Off, which IsSupportIpAddressFax reports as False.
        ''' </summary>
        Private myIpAddressFax As String = FUNC_STAUS_OFF
        'UsbHostBoard
        Public Property UsbHostBoard() As String
            Get
                Return myUsbHostBoard
            End Get
            Set(ByVal value As String)
                myUsbHostBoard = value
            End Set
        End Property
        '  対応機能("Off")として定義
        Private myUsbHostBoard As String = FUNC_STAUS_OFF

        'BIZHUBAPP
        Public Property Dsc() As String
            Get
                Return myDsc
            End Get
            Set(ByVal value As String)
                myDsc = value
            End Set
        End Property
        ''' <summary>
        ''' Starts empty, which IsSupportDsc reads as False. Setting IsSupportDsc to False writes
        ''' Off, so the stored text changes even though the Boolean view does not.
        ''' </summary>
        Private myDsc As String = ""
        '対応機能("")として定義

        'Bluetooth
        Public Property Bluetooth() As String
            Get
                Return myBluetooth
            End Get
            Set(ByVal value As String)
                myBluetooth = value
            End Set
        End Property
        ''' <summary>
        ''' Starts empty and behaves like myDsc: empty reads as False, and setting
        ''' IsSupportBluetooth writes On or Off.
        ''' </summary>
        Private myBluetooth As String = ""
        '対応機能("")として定義

        Public Function Copy() As CSupportFunction
            ' Copies the eleven string properties. The IsSupport properties need no separate copy
            ' because they read and write the same fields.
            Dim enyData As New CSupportFunction
            With enyData
                .CopyInfo = Me.CopyInfo
                .Print = Me.Print
                .Scan = Me.Scan
                .Fax = Me.Fax
                .Fax2 = Me.Fax2
                .SipAdapter = Me.SipAdapter
                .Ifax = Me.Ifax
                .IpAddressFax = Me.IpAddressFax
                .UsbHostBoard = Me.UsbHostBoard
                .Dsc = Me.Dsc
                .Bluetooth = Me.Bluetooth
            End With
            Return enyData
        End Function
        ''' <summary>
        ''' Compares the eleven stored strings, not the Boolean views, in order and stops at the
        ''' first mismatch. For example, Dsc "" and Dsc "Off" both give IsSupportDsc False, but
        ''' Equals still returns False. objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CSupportFunction) As Boolean
            With objInfo
                If Me.CopyInfo.Equals(.CopyInfo) = False Then
                    Return False
                End If
                If Me.Print.Equals(.Print) = False Then
                    Return False
                End If
                If Me.Scan.Equals(.Scan) = False Then
                    Return False
                End If
                If Me.Fax.Equals(.Fax) = False Then
                    Return False
                End If
                If Me.Fax2.Equals(.Fax2) = False Then
                    Return False
                End If
                If Me.SipAdapter.Equals(.SipAdapter) = False Then
                    Return False
                End If
                If Me.Ifax.Equals(.Ifax) = False Then
                    Return False
                End If
                If Me.IpAddressFax.Equals(.IpAddressFax) = False Then
                    Return False
                End If
                If Me.UsbHostBoard.Equals(.UsbHostBoard) = False Then
                    Return False
                End If
                If Me.Dsc.Equals(.Dsc) = False Then
                    Return False
                End If
                If Me.Bluetooth.Equals(.Bluetooth) = False Then
                    Return False
                End If
            End With

            ' Reached only when all eleven strings match exactly.
            Return True
        End Function

        ''' <summary>
        ''' コピーが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>コピーが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportCopy() As Boolean
            Get
                ' Uses VB's String-to-Boolean conversion, which accepts True or False in any
                ' letter case, or numeric text such as 0 (False) or 1 (True). myCopy must hold
                ' such text: the empty default or text such as On raises InvalidCastException.
                Return CType(Me.myCopy, Boolean)
            End Get
            Set(ByVal value As Boolean)
                ' The Boolean is implicitly converted to "True" or "False", so a value set here
                ' reads back unchanged through the getter.
                myCopy = value
            End Set
        End Property

        ''' <summary>
        ''' プリントが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>プリントが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportPrint() As Boolean
            Get
                ' Same conversion as IsSupportCopy, applied to myPrint; its empty default must be
                ' replaced with convertible text before reading.
                Return CType(Me.myPrint, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myPrint = value
            End Set
        End Property

        ''' <summary>
        ''' スキャンが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>スキャンが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportScan() As Boolean
            Get
                ' Same conversion over myScan, with the same requirement on its contents.
                Return CType(Me.myScan, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myScan = value
            End Set
        End Property

        ''' <summary>
        ''' ファクスが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>ファクスが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportFax() As Boolean
            Get
                ' Same conversion over myFax.
                Return CType(Me.myFax, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myFax = value
            End Set
        End Property

        ''' <summary>
        ''' ファクス第2回線が対応している場合 True を返します。
        ''' </summary>
        ''' <returns>ファクス第2回線が対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportFax2nd() As Boolean
            Get
                ' Same conversion over myFax2, which backs the Fax2 property.
                Return CType(Me.myFax2, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myFax2 = value
            End Set
        End Property

        ''' <summary>
        ''' SipAdapterが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>SipAdapterが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportSipAdapter() As Boolean
            Get
                ' Works on a fresh instance because mySipAdapter starts as "False" rather than an
                ' empty string.
                Return CType(Me.mySipAdapter, Boolean)
            End Get
            Set(ByVal value As Boolean)
                mySipAdapter = value
            End Set
        End Property

        ''' <summary>
        ''' Ifaxが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>Ifaxが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportIfax() As Boolean
            Get
                ' Same conversion over myIfax, which also starts as "False".
                Return CType(Me.myIfax, Boolean)
            End Get
            Set(ByVal value As Boolean)
                myIfax = value
            End Set
        End Property

        ''' <summary>
        ''' LANファクスが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>LANファクスが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportIpAddressFax() As Boolean
            Get
                ' Only the text Off reads as False; every other value, including an empty string
                ' and On, reads as True. This is the opposite default from IsSupportDsc.
                If myIpAddressFax = FUNC_STAUS_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    ' Writes the On or Off text rather than True or False, so the XML for
                    ' IpAddressFax holds On or Off after this setter is used.
                    myIpAddressFax = FUNC_STAUS_ON
                Else
                    myIpAddressFax = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Not serialized; the state is stored only through UsbHostBoard's string.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsSupportUsbHostBoard() As Boolean
            Get
                ' Same rule as IsSupportIpAddressFax: only Off reads as False, and any other
                ' stored text reads as supported.
                If myUsbHostBoard = FUNC_STAUS_OFF Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myUsbHostBoard = FUNC_STAUS_ON
                Else
                    myUsbHostBoard = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' BIZHUBAPPが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>BIZHUBAPPが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportDsc() As Boolean
            Get
                ' Nothing and empty are checked first and read as False. Only the exact text On
                ' returns True, so Off, on and any other value all give False.
                If Me.myDsc Is Nothing OrElse Me.myDsc.Length = 0 Then
                    Return False
                ElseIf myDsc.Equals(FUNC_STAUS_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    ' Always stores On or Off; setting False does not restore the original empty
                    ' default.
                    myDsc = FUNC_STAUS_ON
                Else
                    myDsc = FUNC_STAUS_OFF
                End If
            End Set
        End Property

        ''' <summary>
        ''' Bluetoothが対応している場合 True を返します。
        ''' </summary>
        ''' <returns>Bluetoothが対応している場合 True を返します。そうでない場合 False を返します。</returns>
        <XmlIgnore()> _
        Public Property IsSupportBluetooth() As Boolean
            Get
                ' Same rule as IsSupportDsc: Nothing or empty give False, and only the exact text
                ' On gives True.
                If Me.myBluetooth Is Nothing OrElse Me.myBluetooth.Length = 0 Then
                    Return False
                ElseIf myBluetooth.Equals(FUNC_STAUS_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    ' Writes On or Off, so after any assignment the stored Bluetooth text is no
                    ' longer the empty default.
                    myBluetooth = FUNC_STAUS_ON
                Else
                    myBluetooth = FUNC_STAUS_OFF
                End If
            End Set
        End Property

    End Class

End Namespace
