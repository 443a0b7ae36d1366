Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' A view-permission group (item of CReferLicenceGroupList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CReferLicenceGroup

#Region "Fields"

        ''' <summary>
        ''' All three values default to empty strings, so two newly created groups are equal and
        ''' Equals can call String.Equals on them without a Nothing check.
        ''' </summary>
        Private myReferGroupNo As String = ""
        Private myReferGroupName As String = ""
        Private myReferPossibleLevel As String = ""

#End Region

#Region "Properties"

        Public Property ReferGroupNo() As String
            Get
                Return myReferGroupNo
            End Get
            Set(ByVal value As String)
                myReferGroupNo = value
            End Set
        End Property

        Public Property ReferGroupName() As String
            Get
                Return myReferGroupName
            End Get
            Set(ByVal value As String)
                myReferGroupName = value
            End Set
        End Property

        Public Property ReferPossibleLevel() As String
            Get
                Return myReferPossibleLevel
            End Get
            Set(ByVal value As String)
                myReferPossibleLevel = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Builds a separate group holding the same three strings; because String is immutable,
        ''' later changes through either object's setters leave the other untouched.
        ''' </summary>
        Public Function Copy() As CReferLicenceGroup
            Dim Obj As New CReferLicenceGroup
            With Obj
                .ReferGroupNo = ReferGroupNo
                .ReferGroupName = ReferGroupName
                .ReferPossibleLevel = ReferPossibleLevel
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks number, then name, then level with ordinal, case-sensitive String.Equals and
        ''' returns False at the first difference, so all three must match exactly. For example,
        ''' groups with number "1" and names "Sales" and "sales" return False at the name check, and
        ''' their levels are never compared. A Nothing argument throws NullReferenceException when
        ''' .ReferGroupNo is read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CReferLicenceGroup) As Boolean
            With objInfo
                If Not ReferGroupNo.Equals(.ReferGroupNo) Then
                    Return False
                End If
                If Not ReferGroupName.Equals(.ReferGroupName) Then
                    Return False
                End If
                If Not ReferPossibleLevel.Equals(.ReferPossibleLevel) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
