Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Default e-mail subject and content numbers (CSendDetailMode.Email).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CEmail

#Region "Fields"

        ''' <summary>
        ''' Both numbers start as empty strings rather than Nothing, so Equals can call
        ''' String.Equals on them without first checking for Nothing.
        ''' </summary>
        Private mySubjectNo As String = ""
        Private myContentNo As String = ""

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

        Public Property ContentNo() As String
            Get
                Return myContentNo
            End Get
            Set(ByVal value As String)
                myContentNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Strings are immutable, so assigning the same references gives an independent copy;
        ''' setting a property on one object later never changes the other.
        ''' </summary>
        Public Function Copy() As CEmail
            Dim Obj As New CEmail
            With Obj
                .SubjectNo = SubjectNo
                .ContentNo = ContentNo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares field by field with ordinal, case-sensitive String.Equals and stops at the
        ''' first mismatch; for example, SubjectNo "1" against "01" returns False. If objInfo is
        ''' Nothing, reading .SubjectNo throws NullReferenceException.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEmail) As Boolean
            With objInfo
                If Not SubjectNo.Equals(.SubjectNo) Then
                    Return False
                End If
                If Not ContentNo.Equals(.ContentNo) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
