' Groups the printer settings: general, PCL, PS, TIFF and USB direct-print sub-objects, plus a
' direct-print switch stored as a string. Copy and Equals both walk all six members in the same
' order, calling each child's own Copy or Equals. IsPswcDirectPrint is a Boolean view over that
' string. It is kept out of XML, so only the string form is written out and read back.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
	Public Class CPrintSetting
		''' <summary>
		''' 印刷設定　PrintSetting
		''' </summary>
        Private myGeneralSetting As New CGeneralSetting
        Private myPclSetting As New CPclSetting
        Private myPsSetting As New CPsSetting
        Private myTiffSetting As New CTiffSetting
        Private myUsbPrint As New CUsbPrint
        ''' <summary>
        ''' The default is empty rather than "Off", so IsPswcDirectPrint reads True until the value
        ''' is explicitly set to "Off".
        ''' </summary>
        Private myPswcDirectPrint As String = ""
#Region "XMLシリアル属性を付加するクラス"
        Public Property GeneralSetting() As CGeneralSetting
            Get
                Return myGeneralSetting
            End Get
            Set(ByVal Value As CGeneralSetting)
                myGeneralSetting = Value
            End Set
        End Property
        Public Property PclSetting() As CPclSetting
            Get
                Return myPclSetting
            End Get
            Set(ByVal Value As CPclSetting)
                myPclSetting = Value
            End Set
        End Property
        Public Property PsSetting() As CPsSetting
            Get
                Return myPsSetting
            End Get
            Set(ByVal Value As CPsSetting)
                myPsSetting = Value
            End Set
        End Property
        Public Property TiffSetting() As CTiffSetting
            Get
                Return myTiffSetting
            End Get
            Set(ByVal Value As CTiffSetting)
                myTiffSetting = Value
            End Set
        End Property
        ''' <summary>
        ''' USBダイレクト印刷設定 UsbPrintSetting
        ''' </summary>
        ''' <remarks>USBプリント設定</remarks>
        Public Property UsbPrint() As CUsbPrint
            Get
                Return myUsbPrint
            End Get
            Set(ByVal Value As CUsbPrint)
                myUsbPrint = Value
            End Set
        End Property
        ''' <summary>
        ''' PsWC−E直接印刷　PsWC−E direct print
        ''' </summary>
        Public Property PswcDirectPrint() As String
            Get
                Return myPswcDirectPrint
            End Get
            Set(ByVal Value As String)
                myPswcDirectPrint = Value
            End Set
        End Property
#End Region

		Public Overloads Function Copy() As CPrintSetting
			Dim objInfo As New CPrintSetting
			With objInfo
				.GeneralSetting = GeneralSetting.Copy
				.PclSetting = PclSetting.Copy
				.PsSetting = PsSetting.Copy
				.TiffSetting = TiffSetting.Copy
				.UsbPrint = UsbPrint.Copy()
				' The string is assigned directly, while the five sub-objects are copied through
				' their own Copy methods.
				.PswcDirectPrint = PswcDirectPrint
			End With
			Return objInfo
		End Function

		Public Function Equals(ByVal objInfo As CPrintSetting) As Boolean
            ' 同じならTrueを戻す
            If GeneralSetting.Equals(objInfo.GeneralSetting) = False Then Return False
            If PclSetting.Equals(objInfo.PclSetting) = False Then Return False
            If PsSetting.Equals(objInfo.PsSetting) = False Then Return False
            If TiffSetting.Equals(objInfo.TiffSetting) = False Then Return False
            If UsbPrint.Equals(objInfo.UsbPrint) = False Then Return False
            ' The comparison is ordinal and case-sensitive. For example, "on" and "On" count as
            ' different, even though IsPswcDirectPrint reads True for both.
            If PswcDirectPrint.Equals(objInfo.PswcDirectPrint) = False Then Return False
            Return True
		End Function

		''' <summary>
		''' XmlIgnore keeps this derived flag out of the serialized output, so PswcDirectPrint is
		''' the only stored form of the setting.
		''' </summary>
		<System.Xml.Serialization.XmlIgnore()> _
		Public Property IsPswcDirectPrint() As Boolean
			Get
				' Only the exact text "Off" gives False. "", "off", "On" or any other text all
				' read as True.
				If myPswcDirectPrint = "Off" Then
					Return False
				Else
					Return True
				End If
			End Get
			Set(ByVal Value As Boolean)
				' The setter always normalizes the string to exactly "On" or "Off", whatever value
				' was there before.
				If Value = True Then
					myPswcDirectPrint = "On"
				Else
					myPswcDirectPrint = "Off"
				End If
			End Set
		End Property

	End Class

End Namespace
