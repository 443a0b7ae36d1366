Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' An e-mail subject slot (item of CSubjectSettingCollection).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSubjectSetting

#Region "Fields"

        ''' <summary>
        ''' The number and title start empty and EditFlag starts at NotRegistered, so Equals and
        ''' IsDefault can call String methods on a freshly built slot.
        ''' </summary>
        Private mySubjectNo As String = ""
        Private mySubjectTitle As String = ""
        Private myEditFlag As Common.CEnumDefine.EEditFlag = Common.CEnumDefine.EEditFlag.NotRegistered

#End Region

#Region "Properties"

        Public Property SubjectNo() As String
            Get
                Return mySubjectNo
            End Get
            Set(ByVal value As String)
                mySubjectNo = value
            End Set
        End Property

        Public Property SubjectTitle() As String
            Get
                Return mySubjectTitle
            End Get
            Set(ByVal value As String)
                mySubjectTitle = value
            End Set
        End Property

        Public Property EditFlag() As Common.CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As Common.CEnumDefine.EEditFlag)
                myEditFlag = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies all three members. The strings are immutable and EditFlag is an enum value, so
        ''' the copy shares nothing that can change under the original.
        ''' </summary>
        Public Function Copy() As CSubjectSetting
            Dim Obj As New CSubjectSetting
            With Obj
                .SubjectNo = SubjectNo
                .SubjectTitle = SubjectTitle
                .EditFlag = EditFlag
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the number, then the title, then the flag, and stops at the first difference. The
        ''' string checks are ordinal and case-sensitive, so the titles "Scan" and "scan" count as
        ''' different.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSubjectSetting) As Boolean
            With objInfo
                If Not SubjectNo.Equals(.SubjectNo) Then
                    Return False
                End If
                If Not SubjectTitle.Equals(.SubjectTitle) Then
                    Return False
                End If
                If EditFlag <> .EditFlag Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' True when this subject is the default one, i.e. its number is the given default number.
        ''' </summary>
        Public Function IsDefault(ByVal no As String) As Boolean
            ' Requires an exact ordinal match on the stored number. With SubjectNo "1",
            ' IsDefault("1") is True but IsDefault("01") is False, and a Nothing argument gives
            ' False.
            Return mySubjectNo.Equals(no)
        End Function

#End Region

    End Class
End Namespace
