Namespace UserAuth.Parameter

  ''' <summary>
  ''' 機能制限 (CAuthUserSetting.FunctionLimit).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CFunctionLimit

    ''' <summary>
    ''' Every flag starts as "" rather than Nothing, so a new instance equals another new instance.
    ''' Equals can then call String.Equals on each flag. No flag may be set to Nothing before Equals
    ''' runs.
    ''' </summary>
    Private myEnableCopy As String = ""
    Private myEnableScan As String = ""
    Private myEnablePrintSend As String = ""
    Private myEnableFaxSend As String = ""
    Private myEnableBox As String = ""
    Private myEnablePrint As String = ""
    Private myEnableScanToUsb As String = ""
    Private myEnableAddressManualInput As String = ""
    Private myEnableWebBrowser As String = ""
    ''' <summary>
    ''' The ten flags are held as free text, and no setter checks them. Any value the caller assigns
    ''' is kept, copied and compared as it is.
    ''' </summary>
    Private myEnablePrintColorJobLimit As String = ""

#Region "Property"

    Public Property EnableCopy() As String
      Get
        Return myEnableCopy
      End Get
      Set(ByVal Value As String)
        myEnableCopy = Value
      End Set
    End Property

    Public Property EnableScan() As String
      Get
        Return myEnableScan
      End Get
      Set(ByVal Value As String)
        myEnableScan = Value
      End Set
    End Property

    Public Property EnablePrintSend() As String
      Get
        Return myEnablePrintSend
      End Get
      Set(ByVal Value As String)
        myEnablePrintSend = Value
      End Set
    End Property

    Public Property EnableFaxSend() As String
      Get
        Return myEnableFaxSend
      End Get
      Set(ByVal Value As String)
        myEnableFaxSend = Value
      End Set
    End Property

    Public Property EnableBox() As String
      Get
        Return myEnableBox
      End Get
      Set(ByVal Value As String)
        myEnableBox = Value
      End Set
    End Property

    Public Property EnablePrint() As String
      Get
        Return myEnablePrint
      End Get
      Set(ByVal Value As String)
        myEnablePrint = Value
      End Set
    End Property

    Public Property EnableScanToUsb() As String
      Get
        Return myEnableScanToUsb
      End Get
      Set(ByVal Value As String)
        myEnableScanToUsb = Value
      End Set
    End Property

    Public Property EnableAddressManualInput() As String
      Get
        Return myEnableAddressManualInput
      End Get
      Set(ByVal Value As String)
        myEnableAddressManualInput = Value
      End Set
    End Property

    Public Property EnableWebBrowser() As String
      Get
        Return myEnableWebBrowser
      End Get
      Set(ByVal Value As String)
        myEnableWebBrowser = Value
      End Set
    End Property

    Public Property EnablePrintColorJobLimit() As String
      Get
        Return myEnablePrintColorJobLimit
      End Get
      Set(ByVal Value As String)
        myEnablePrintColorJobLimit = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    ''' <summary>
    ''' XmlSerializer, the reader of the XmlType attribute, requires this public parameterless
    ''' constructor to create the object when it loads XML.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Builds a new instance and assigns all ten flags. A flag added to the class must also be
    ''' added here and in Equals. Otherwise copies drop it and comparisons ignore it.
    ''' </summary>
    Public Function Copy() As CFunctionLimit
      Dim ret As New CFunctionLimit
      With ret
        .EnableCopy = Me.EnableCopy
        .EnableScan = Me.EnableScan
        .EnablePrintSend = Me.EnablePrintSend
        .EnableFaxSend = Me.EnableFaxSend
        .EnableBox = Me.EnableBox
        .EnablePrint = Me.EnablePrint
        .EnableScanToUsb = Me.EnableScanToUsb
        .EnableAddressManualInput = Me.EnableAddressManualInput
        .EnableWebBrowser = Me.EnableWebBrowser
        .EnablePrintColorJobLimit = Me.EnablePrintColorJobLimit
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Short-circuits in declaration order: if EnableCopy already differs, the other nine flags are
    ''' not read. The comparison is ordinal and case-sensitive, so "True" and "true" count as
    ''' different.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CFunctionLimit) As Boolean
      With objInfo
        ' objInfo must not be Nothing, because the first property read through the With block
        ' would fail.
        If Me.EnableCopy.Equals(.EnableCopy) = False Then Return False
        If Me.EnableScan.Equals(.EnableScan) = False Then Return False
        If Me.EnablePrintSend.Equals(.EnablePrintSend) = False Then Return False
        If Me.EnableFaxSend.Equals(.EnableFaxSend) = False Then Return False
        If Me.EnableBox.Equals(.EnableBox) = False Then Return False
        If Me.EnablePrint.Equals(.EnablePrint) = False Then Return False
        If Me.EnableScanToUsb.Equals(.EnableScanToUsb) = False Then Return False
        If Me.EnableAddressManualInput.Equals(.EnableAddressManualInput) = False Then Return False
        If Me.EnableWebBrowser.Equals(.EnableWebBrowser) = False Then Return False
        ' Reached only when the first nine flags match, so one call does between one and ten
        ' string comparisons.
        If Me.EnablePrintColorJobLimit.Equals(.EnablePrintColorJobLimit) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
