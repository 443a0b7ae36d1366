Namespace Address.Parameter
    ''' <summary>
    ''' E-mail件名・本文
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CEmailInfo

#Region "Fields"

        ''' <summary>
        ''' Both fields start as an empty string, not Nothing, so a newly constructed object can be
        ''' copied or compared by Equals straight away without a null check.
        ''' </summary>
        Private mySubjectNo As String = ""
        Private myContentsNo As String = ""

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

        Public Property ContentsNo() As String
            Get
                Return myContentsNo
            End Get
            Set(ByVal value As String)
                myContentsNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a new instance and assigns both strings to it. Strings are immutable, so sharing
        ''' them leaves the copy unaffected by later property sets on the source.
        ''' </summary>
        Public Function Copy() As CEmailInfo
            Dim Obj As New CEmailInfo
            With Obj
                .SubjectNo = Me.SubjectNo
                .ContentsNo = Me.ContentsNo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares the fields one by one with String.Equals, which is ordinal and case-sensitive,
        ''' so SubjectNo "1" and "01" differ. objInfo and both of its strings must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEmailInfo) As Boolean
            With objInfo
                If Not Me.SubjectNo.Equals(.SubjectNo) Then Return False
                If Not Me.ContentsNo.Equals(.ContentsNo) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            mySubjectNo = ""
            myContentsNo = ""
        End Sub

#End Region

    End Class
End Namespace
