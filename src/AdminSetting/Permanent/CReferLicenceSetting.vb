' Holds the list of reference-licence groups, serialized as an XML array of unqualified
' "ReferLicenceGroup" items. It also turns the list into tab-separated package text. The header
' comes from three shared column names, and each column of the record joins the matching field of
' every group with ":". Copy and Equals delegate to the list's own Copy and Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
	''' <summary>
	''' 閲覧許可レベル関連処理　ReferLicenceLevel
	''' </summary>
	Public Class CReferLicenceSetting

        Private myReferLicenceGroupList As New CReferLicenceGroupList
        ''' <summary>
        ''' These shared column names are filled once by the shared constructor. Their order fixes
        ''' the column order of the header, and GetPackageDataRecord writes its three columns in the
        ''' same order.
        ''' </summary>
        Private Shared m_PackageDataName As New System.Collections.Specialized.StringCollection

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        <System.Xml.Serialization.XmlArrayItemAttribute("ReferLicenceGroup", GetType(CReferLicenceGroup), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ReferLicenceGroupList() As CReferLicenceGroupList
            Get
                Return myReferLicenceGroupList
            End Get
            Set(ByVal Value As CReferLicenceGroupList)
                myReferLicenceGroupList = Value
            End Set
        End Property

		Public Function Copy() As CReferLicenceSetting
            Dim objInfo As New CReferLicenceSetting
            With objInfo
                .ReferLicenceGroupList = ReferLicenceGroupList.Copy()
            End With
			Return objInfo
		End Function

        Public Function Equals(ByVal objInfo As CReferLicenceSetting) As Boolean
            ' 同じならTrueを戻す
            If ReferLicenceGroupList.Equals(objInfo.ReferLicenceGroupList) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' The shared constructor runs once, before the first use of the class, so GetPackageHeader
        ''' always sees all three names.
        ''' </summary>
        Shared Sub New()
            m_PackageDataName.Add("ReferGroupNo")
            m_PackageDataName.Add("ReferGroupName")
            m_PackageDataName.Add("ReferPossibleLevel")
        End Sub

        ''' <summary>
        ''' The loop writes each name but the last with a trailing tab, and the last name is
        ''' appended bare. The result is "ReferGroupNo", tab, "ReferGroupName", tab,
        ''' "ReferPossibleLevel", with no tab at the end.
        ''' </summary>
        Public Shared Function GetPackageHeader() As String
            Dim strPackageData As New System.Text.StringBuilder
            For i As Int32 = 0 To m_PackageDataName.Count - 2
                strPackageData.Append(m_PackageDataName(i) & vbTab)
            Next
            strPackageData.Append(m_PackageDataName(m_PackageDataName.Count - 1))
            Return strPackageData.ToString
        End Function

        ''' <summary>
        ''' Builds three columns, ReferGroupNo, ReferGroupName and ReferPossibleLevel, each joining
        ''' all groups' values with ":". For example, groups (1,"A",3) and (2,"B",4) give "1:2",
        ''' tab, "A:B", tab, "3:4".
        ''' </summary>
        Public Function GetPackageDataRecord() As String
            Dim strPackageData As New System.Text.StringBuilder
            Dim tmp As New System.Text.StringBuilder

            ' The loop stops one item early so no ":" follows the last value. With zero or one
            ' group the loop does not run.
            For i As Int32 = 0 To ReferLicenceGroupList.Count - 2
                tmp.Append(ReferLicenceGroupList.Item(i).ReferGroupNo & ":")
            Next
            ' With an empty list every column stays empty, and the record comes out as just two
            ' tabs.
            If ReferLicenceGroupList.Count > 0 Then
                tmp.Append(ReferLicenceGroupList.Item(ReferLicenceGroupList.Count - 1).ReferGroupNo)
            End If
            strPackageData.Append(tmp.ToString & vbTab)
            ' Clearing the builder lets it be reused for the next column without carrying over the
            ' previous values.
            tmp.Remove(0, tmp.Length)
            For i As Int32 = 0 To ReferLicenceGroupList.Count - 2
                tmp.Append(ReferLicenceGroupList.Item(i).ReferGroupName & ":")
            Next
            If ReferLicenceGroupList.Count > 0 Then
                tmp.Append(ReferLicenceGroupList.Item(ReferLicenceGroupList.Count - 1).ReferGroupName)
            End If
            strPackageData.Append(tmp.ToString & vbTab)
            tmp.Remove(0, tmp.Length)
            For i As Int32 = 0 To ReferLicenceGroupList.Count - 2
                tmp.Append(ReferLicenceGroupList.Item(i).ReferPossibleLevel & ":")
            Next
            If ReferLicenceGroupList.Count > 0 Then
                tmp.Append(ReferLicenceGroupList.Item(ReferLicenceGroupList.Count - 1).ReferPossibleLevel)
            End If
            ' The last column gets no trailing tab, which matches the header's three fields.
            strPackageData.Append(tmp.ToString)
            Return strPackageData.ToString
        End Function
	End Class

End Namespace
