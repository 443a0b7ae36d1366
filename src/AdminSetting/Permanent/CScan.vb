' Holds the permanent scan settings, which are serialized to XML under the type name "Scan", and
' turns some of them into tab-separated text. The nested setting groups are objects that each
' supply their own Copy and Equals. The compression, PDF quality, OCR and outline modes are plain
' strings taken from the constants declared here. Copy and Equals visit the same fields in the
' same order, so a new field must be added to both. The shared header builders and the instance
' record builders work in pairs: GetPackageHeader names the columns that GetPackageDataRecord
' fills, and the subject and content headers match their list records.
Option Explicit On 
Option Strict On

Imports System.Text
Imports System.Xml.Serialization

Namespace AdminSetting.Permanent

	''' <summary>
	''' CScan Class
	''' </summary>
	''' <remarks></remarks>
	<XmlType(TypeName:="Scan")> _
	Public Class CScan


		''' <summary>
		''' These are the values CompressMono is meant to hold, and the field defaults to the Mmr
		''' value. Nothing checks that a value passed to the setter is one of these constants.
		''' </summary>
		Public Const CompressMono_Mmr As String = "Mmr"
		Public Const CompressMono_Mh As String = "Mh"
		''' <summary>
		''' Each list and nested group is created along with the object, so Copy, Equals and the
		''' record builders can read them unless a caller assigns Nothing through a setter.
		''' </summary>
		Private myContentSettingList As Parameter.CContentSettingCollection = New Parameter.CContentSettingCollection
		''' <summary>
		''' Scan Settings
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Public Property ContentSettingList() As Parameter.CContentSettingCollection
			Get
				Return Me.myContentSettingList
			End Get
			Set(ByVal Value As Parameter.CContentSettingCollection)
				Me.myContentSettingList = Value
			End Set
		End Property

		Private mySubjectSettingList As Parameter.CSubjectSettingCollection = New Parameter.CSubjectSettingCollection
		Public Property SubjectSettingList() As Parameter.CSubjectSettingCollection
			Get
				Return Me.mySubjectSettingList
			End Get
			Set(ByVal Value As Parameter.CSubjectSettingCollection)
				Me.mySubjectSettingList = Value
			End Set
		End Property

		Private myPrefixSettingList As Parameter.CPrefixSettingCollection = New Parameter.CPrefixSettingCollection
		Public Property PrefixSettingList() As Parameter.CPrefixSettingCollection
			Get
				Return Me.myPrefixSettingList
			End Get
			Set(ByVal Value As Parameter.CPrefixSettingCollection)
				Me.myPrefixSettingList = Value
			End Set
		End Property
		'Issue_No.0118 add start
		Private mySuffixSettingList As Parameter.CSuffixSettingCollection = New Parameter.CSuffixSettingCollection
		Public Property SuffixSettingList() As Parameter.CSuffixSettingCollection
			Get
				Return Me.mySuffixSettingList
			End Get
			Set(ByVal Value As Parameter.CSuffixSettingCollection)
				Me.mySuffixSettingList = Value
			End Set
		End Property
		'Issue_No.0118 add end

		''' <summary>
		''' AutoPrintSetting
		''' </summary>
		''' <value></value>
		''' <returns></returns>
		''' <remarks></remarks>
		Private myPrintInSending As Parameter.CPrintInSending = New Parameter.CPrintInSending
		Public Property PrintInSending() As Parameter.CPrintInSending
			Get
				Return Me.myPrintInSending
			End Get
			Set(ByVal Value As Parameter.CPrintInSending)
				Me.myPrintInSending = Value
			End Set
		End Property

		Private myScanFunction As Parameter.CScanPermanentFunction = New Parameter.CScanPermanentFunction
		''' <summary>
		''' XmlElement renames this property to "Function" in the serialized XML, so the stored
		''' element name differs from the property name.
		''' </summary>
		<XmlElement(ElementName:="Function")> _
		Public Property ScanFunction() As Parameter.CScanPermanentFunction
			Get
				Return Me.myScanFunction
			End Get
			Set(ByVal Value As Parameter.CScanPermanentFunction)
				Me.myScanFunction = Value
			End Set
		End Property
		'Issue_No.0053 add start
		Private myScanDefault As Parameter.CScanDefault = New Parameter.CScanDefault
		Public Property ScanDefault() As Parameter.CScanDefault
			Get
				Return Me.myScanDefault
			End Get
			Set(ByVal Value As Parameter.CScanDefault)
				Me.myScanDefault = Value
			End Set
		End Property

		'Issue_No.0053 add end

		''' <summary>
		''' CompressMono
		''' </summary>
		Private myCompressMono As String = CScan.CompressMono_Mmr
		Public Property CompressMono() As String
			Get
				Return Me.myCompressMono
			End Get
			Set(ByVal Value As String)
				Me.myCompressMono = Value
			End Set
		End Property

		''' <summary>
		''' CompressJpeg
		''' </summary>
		Public Const CompressJpeg_Low As String = "Low"
		Public Const CompressJpeg_Standard As String = "Standard"
		Public Const CompressJpeg_High As String = "High"
		Private myCompressJpeg As String = CScan.CompressJpeg_Standard
		Public Property CompressJpeg() As String
			Get
				Return Me.myCompressJpeg
			End Get
			Set(ByVal Value As String)
				Me.myCompressJpeg = Value
			End Set
		End Property


		''' <summary>
		''' CompactPdfQuality
		''' </summary>
		Public Const CompactPdfQuality_Low As String = "Low"
		Public Const CompactPdfQuality_Standard As String = "Standard"
		Public Const CompactPdfQuality_High As String = "High"
		Private myCompactPdfQuality As String = CScan.CompactPdfQuality_Standard
		Public Property CompactPdfQuality() As String
			Get
				Return Me.myCompactPdfQuality
			End Get
			Set(ByVal Value As String)
				Me.myCompactPdfQuality = Value
			End Set
		End Property

		''' <summary>
		''' ScanToUsb
		''' </summary>
		Private myScanToUsb As Parameter.CScanToUsb = New Parameter.CScanToUsb
		Public Property ScanToUsb() As Parameter.CScanToUsb
			Get
				Return Me.myScanToUsb
			End Get
			Set(ByVal Value As Parameter.CScanToUsb)
				Me.myScanToUsb = Value
			End Set
		End Property


		''' <summary>
		''' OcrSetting
		''' </summary>
		Public Const OcrSetting_Speed As String = "Speed"
		Public Const OcrSetting_Precision As String = "Precision"
		Private myOcrSetting As String = CScan.OcrSetting_Speed
		Public Property OcrSetting() As String
			Get
				Return Me.myOcrSetting
			End Get
			Set(ByVal Value As String)
				Me.myOcrSetting = Value
			End Set
		End Property

		''' <summary>
		''' SearchablePdfLanguageList
		''' </summary>
		Private mySearchablePdfLanguageList As Parameter.CSearchablePdfLanguageCollection = New Parameter.CSearchablePdfLanguageCollection
		Public Property SearchablePdfLanguageList() As Parameter.CSearchablePdfLanguageCollection
			Get
				Return Me.mySearchablePdfLanguageList
			End Get
			Set(ByVal Value As Parameter.CSearchablePdfLanguageCollection)
				Me.mySearchablePdfLanguageList = Value
			End Set
		End Property

		''' <summary>
		''' GraphicOutline
		''' </summary>
		Public Const GraphicOutline_Off As String = "Off"
		Public Const GraphicOutline_Low As String = "Low"
		Public Const GraphicOutline_Middle As String = "Middle"
		Public Const GraphicOutline_High As String = "High"
		Private myGraphicOutline As String = CScan.GraphicOutline_Off
		Public Property GraphicOutline() As String
			Get
				Return Me.myGraphicOutline
			End Get
			Set(ByVal Value As String)
				Me.myGraphicOutline = Value
			End Set
		End Property

		''' <summary>
		''' Builds a deep copy: each nested list or group is duplicated through its own Copy, while
		''' string settings are assigned directly, which suffices because .NET strings are
		''' immutable.
		''' </summary>
		Public Function Copy() As CScan
			Dim obj As New CScan
			With obj
				.ContentSettingList = Me.ContentSettingList.Copy
				.SubjectSettingList = Me.SubjectSettingList.Copy
				.PrefixSettingList = Me.PrefixSettingList.Copy
				'Issue_No.0118 add start
				.SuffixSettingList = Me.SuffixSettingList.Copy
				'Issue_No.0118 add end
				.PrintInSending = Me.PrintInSending.Copy
				.ScanFunction = Me.ScanFunction.Copy
				'Issue_No.0053 add start
				.ScanDefault = Me.ScanDefault.Copy
				'Issue_No.0053 add end
				.CompressMono = Me.CompressMono
				.CompressJpeg = Me.CompressJpeg
				.CompactPdfQuality = Me.CompactPdfQuality
				.ScanToUsb = Me.ScanToUsb.Copy
				.OcrSetting = Me.OcrSetting
				.SearchablePdfLanguageList = Me.SearchablePdfLanguageList.Copy
				.GraphicOutline = Me.GraphicOutline
			End With
			Return obj
		End Function

		''' <summary>
		''' Compares field by field and returns False at the first difference, True only when every
		''' field matches. objInfo must not be Nothing, because its members are read through the
		''' With block. String fields use String.Equals, which is ordinal and case-sensitive, so
		''' "Low" and "low" differ.
		''' </summary>
		Public Function Equals(ByVal objInfo As CScan) As Boolean
			With objInfo
				If Not Me.ContentSettingList.Equals(.ContentSettingList) Then Return False
				If Not Me.SubjectSettingList.Equals(.SubjectSettingList) Then Return False
				If Not Me.PrefixSettingList.Equals(.PrefixSettingList) Then Return False
				'Issue_No.0118 add start
				If Not Me.SuffixSettingList.Equals(.SuffixSettingList) Then Return False
				'Issue_No.0118 add end
				If Not Me.PrintInSending.Equals(.PrintInSending) Then Return False
				If Not Me.ScanFunction.Equals(.ScanFunction) Then Return False
				'Issue_No.0053 add start
				If Not Me.ScanDefault.Equals(.ScanDefault) Then Return False
				'Issue_No.0053 add end
				If Not Me.CompressMono.Equals(.CompressMono) Then Return False
				If Not Me.CompressJpeg.Equals(.CompressJpeg) Then Return False
				If Not Me.CompactPdfQuality.Equals(.CompactPdfQuality) Then Return False
				If Not Me.ScanToUsb.Equals(.ScanToUsb) Then Return False
				If Not Me.OcrSetting.Equals(.OcrSetting) Then Return False
				If Not Me.SearchablePdfLanguageList.Equals(.SearchablePdfLanguageList) Then Return False
				If Not Me.GraphicOutline.Equals(.GraphicOutline) Then Return False
			End With
			Return True
		End Function

		''' <summary>
		''' Column names for the three tab-separated headers. The shared constructor fills them
		''' once, before any shared member runs, and nothing changes them afterwards.
		''' </summary>
		Private Shared m_PackageDataName As Specialized.StringCollection
		Private Shared m_PackageDataNameSubject As Specialized.StringCollection
		Private Shared m_PackageDataNameContent As Specialized.StringCollection

		''' <summary>
		''' The order of the names here is the column order. GetPackageDataRecord and the subject
		''' and content record builders append their values in the same order, so both sides must
		''' change together.
		''' </summary>
		Shared Sub New()
			m_PackageDataName = New Specialized.StringCollection
			m_PackageDataName.Add("LongPaperSend")
			m_PackageDataName.Add("PrintInFaxSending")
			m_PackageDataName.Add("TwainPanelLockTimeOut")
			m_PackageDataName.Add("CompressMono")
			m_PackageDataName.Add("CompressJpeg")
			m_PackageDataName.Add("CompactPdfQuality")
			m_PackageDataName.Add("ScanToUsb")

			m_PackageDataNameSubject = New Specialized.StringCollection
			m_PackageDataNameSubject.Add("SubjectNo")
			m_PackageDataNameSubject.Add("SubjectTitle")
			m_PackageDataNameSubject.Add("DefaultSubject")

			m_PackageDataNameContent = New Specialized.StringCollection
			m_PackageDataNameContent.Add("ContentNo")
			m_PackageDataNameContent.Add("Content")
			m_PackageDataNameContent.Add("DefaultContent")

		End Sub
		''' <summary>
		''' Joins the names with tabs and puts no tab after the last one: the loop covers every name
		''' but the final one, which is appended alone. With the seven names here the result holds
		''' six tabs. The lists are never empty, so the final index is always valid.
		''' </summary>
		Public Shared Function GetPackageHeader() As String
			Dim sb As New StringBuilder
			Dim i As Integer
			For i = 0 To CScan.m_PackageDataName.Count - 2
				sb.Append(CScan.m_PackageDataName(i) & vbTab)
			Next
			sb.Append(CScan.m_PackageDataName(CScan.m_PackageDataName.Count - 1))
			Return sb.ToString
		End Function

		''' <summary>
		''' Joins the same way as GetPackageHeader, giving "ContentNo", "Content" and
		''' "DefaultContent" separated by two tabs.
		''' </summary>
		Public Shared Function GetPackageContentHeader() As String
			Dim sb As New StringBuilder
			Dim i As Integer
			For i = 0 To CScan.m_PackageDataNameContent.Count - 2
				sb.Append(CScan.m_PackageDataNameContent(i) & vbTab)
			Next
			sb.Append(CScan.m_PackageDataNameContent(CScan.m_PackageDataNameContent.Count - 1))
			Return sb.ToString
		End Function

		''' <summary>
		''' Joins the same way as GetPackageHeader, for the three subject column names.
		''' </summary>
		Public Shared Function GetPackageSubjectHeader() As String
			Dim sb As New StringBuilder
			Dim i As Integer
			For i = 0 To CScan.m_PackageDataNameSubject.Count - 2
				sb.Append(CScan.m_PackageDataNameSubject(i) & vbTab)
			Next
			sb.Append(CScan.m_PackageDataNameSubject(CScan.m_PackageDataNameSubject.Count - 1))
			Return sb.ToString
		End Function

		''' <summary>
		''' Emits one row in the column order of GetPackageHeader. First come the two
		''' print-in-sending values, then the panel lock timeout read from
		''' ScanFunction.RealTwainDefault, then the three compression and quality strings, and last
		''' the ScanToUsb enable value. Every value, the last included, is followed by a tab, so the
		''' row ends with a tab while the header does not.
		''' </summary>
		Public Function GetPackageDataRecord() As String
			Dim sb As New StringBuilder
			With Me.PrintInSending
				sb.Append(.LongPaperSend & vbTab)
				sb.Append(.PrintInFaxSending & vbTab)
			End With
			'Issue_No.0053 modify start
			sb.Append(Me.ScanFunction.RealTwainDefault.PanelLockTimeOut & vbTab)
			'Issue_No.0053 modify end
			'Cパッケージ用追加項目
			sb.Append(Me.CompressMono & vbTab)
			sb.Append(Me.CompressJpeg & vbTab)
			sb.Append(Me.CompactPdfQuality & vbTab)
			sb.Append(Me.ScanToUsb.Enable & vbTab)
			Return sb.ToString()
		End Function

		''' <summary>
		''' Generate data record of subject
		''' </summary>
		''' <returns>data record string</returns>
		Public Function GetPackageSubjectDataRecord() As String
			' Rows are joined with line breaks. Every entry but the last ends its row with
			' AppendLine, and the last is written below without one, so the text has no trailing
			' newline when the last entry produces a row.
			Dim sb As New StringBuilder

			' A deleted entry yields its number followed by two tabs, so its title is sent empty.
			' A live entry with a title yields its number, its title and the IsDefault result
			' against the email subject number. A live entry whose title is Nothing or empty
			' yields nothing. For example, entries 1 "Hello", 2 deleted and 3 with an empty title
			' give a row "1<TAB>Hello<TAB>" plus the flag, then a row "2<TAB><TAB>", and entry 3
			' is left out.
			For i As Integer = 0 To Me.SubjectSettingList.Count - 2
				If Me.SubjectSettingList(i).EditFlag = Common.CEnumDefine.EEditFlag.Deleted Then
					sb.Append(Me.SubjectSettingList(i).SubjectNo & vbTab)
					sb.Append("" & vbTab)
					sb.AppendLine("")
				ElseIf (Not Me.SubjectSettingList(i).SubjectTitle Is Nothing) AndAlso (Not Me.SubjectSettingList(i).SubjectTitle.Length = 0) Then
					sb.Append(Me.SubjectSettingList(i).SubjectNo & vbTab)
					sb.Append(Me.SubjectSettingList(i).SubjectTitle & vbTab)
					sb.AppendLine(CStr(Me.SubjectSettingList(i).IsDefault(Me.ScanDefault.SendDetailMode.Email.SubjectNo)))
				End If
			Next

			' The last entry is handled outside the loop only to leave off the line break. If that
			' entry is skipped for an empty title, the text still ends with the line break written
			' after the previous row. An empty list gives an empty string.
			If Me.SubjectSettingList.Count > 0 Then
				If Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).EditFlag = Common.CEnumDefine.EEditFlag.Deleted Then
					sb.Append(Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).SubjectNo & vbTab)
					sb.Append("" & vbTab)
					sb.Append("")
				ElseIf (Not Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).SubjectTitle Is Nothing) AndAlso (Not Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).SubjectTitle.Length = 0) Then
					sb.Append(Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).SubjectNo & vbTab)
					sb.Append(Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).SubjectTitle & vbTab)
					sb.Append(CStr(Me.SubjectSettingList(Me.SubjectSettingList.Count - 1).IsDefault(Me.ScanDefault.SendDetailMode.Email.SubjectNo)))
				End If
			End If
			Return sb.ToString()

		End Function

		''' <summary>
		''' Convert email content to deserved string, such as turn CRLF to \n
		''' </summary>
		''' <param name="_Email">input string</param>
		''' <returns>processed string</returns>
		''' <remarks>Tab, \, /r/n, /r/, /n/ control characters handle</remarks>
		Private Function ConvertEmailContent(ByVal _Email As String) As String

			' Escapes the text so it fits inside one tab-separated field on a single line. Nothing
			' or an empty string gives String.Empty.
			Dim strEmailContent As String = String.Empty

			If _Email Is Nothing OrElse _Email.Length = 0 Then
				Return strEmailContent
			End If

			strEmailContent = _Email

			' Backslashes are doubled first. Doing this after the replacements below would also
			' double the backslash of every "\t" and "\n" just produced. Skipping it would leave a
			' literal "\n" in the text indistinguishable from an escaped line break.
			If InStr(strEmailContent, "\") > 0 Then
				strEmailContent = strEmailContent.Replace("\", "\\")
			End If

			' CrLf is replaced before the lone CR and LF so that a Windows line break becomes a
			' single "\n" rather than two. Example: "a\b", CR, LF, "c" and a tab become
			' "a\\b\nc\t".
			strEmailContent = strEmailContent.Replace(vbTab, "\t")
			strEmailContent = strEmailContent.Replace(vbCrLf, "\n")
			strEmailContent = strEmailContent.Replace(vbCr, "\n")
			strEmailContent = strEmailContent.Replace(vbLf, "\n")

			Return strEmailContent

		End Function

		''' <summary>
		''' Builds the content rows exactly like GetPackageSubjectDataRecord, including the separate
		''' handling of the last entry. The one difference is that content text passes through
		''' ConvertEmailContent, so embedded tabs and line breaks cannot split a field or a row. The
		''' default flag is checked against the email content number.
		''' </summary>
		Public Function GetPackageContentDataRecord() As String
			Dim sb As New StringBuilder

			For i As Integer = 0 To Me.ContentSettingList.Count - 2
				If Me.ContentSettingList(i).EditFlag = Common.CEnumDefine.EEditFlag.Deleted Then
					sb.Append(Me.ContentSettingList(i).ContentNo & vbTab)
					sb.Append("" & vbTab)
					sb.AppendLine("")
				ElseIf (Not Me.ContentSettingList(i).Content Is Nothing) AndAlso (Not Me.ContentSettingList(i).Content.Length = 0) Then
					sb.Append(Me.ContentSettingList(i).ContentNo & vbTab)
					sb.Append(ConvertEmailContent(Me.ContentSettingList(i).Content) & vbTab)
					sb.AppendLine(CStr(Me.ContentSettingList(i).IsDefault(Me.ScanDefault.SendDetailMode.Email.ContentNo)))
				End If
			Next

			If Me.ContentSettingList.Count > 0 Then
				If Me.ContentSettingList(Me.ContentSettingList.Count - 1).EditFlag = Common.CEnumDefine.EEditFlag.Deleted Then
					sb.Append(Me.ContentSettingList(Me.ContentSettingList.Count - 1).ContentNo & vbTab)
					sb.Append("" & vbTab)
					sb.Append("")
				ElseIf (Not Me.ContentSettingList(Me.ContentSettingList.Count - 1).Content Is Nothing) AndAlso (Not Me.ContentSettingList(Me.ContentSettingList.Count - 1).Content.Length = 0) Then
					sb.Append(Me.ContentSettingList(Me.ContentSettingList.Count - 1).ContentNo & vbTab)
					sb.Append(ConvertEmailContent(Me.ContentSettingList(Me.ContentSettingList.Count - 1).Content) & vbTab)
					sb.Append(CStr(Me.ContentSettingList(Me.ContentSettingList.Count - 1).IsDefault(Me.ScanDefault.SendDetailMode.Email.ContentNo)))
				End If
			End If
			Return sb.ToString()

		End Function

	End Class
End Namespace
