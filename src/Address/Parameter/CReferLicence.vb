Namespace Address.Parameter
    ''' <summary>
    ''' 参照権限情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CReferLicence

#Region "Fields"

        ''' <summary>
        ''' Three independent string settings, each empty at construction and after SetDefault, so
        ''' Equals never starts from Nothing.
        ''' </summary>
        Private myUseReferLicence As String = ""
        Private myReferPossibleLevel As String = ""
        Private myReferGroupNo As String = ""

#End Region

#Region "Properties"

        Public Property UseReferLicence() As String
            Get
                Return myUseReferLicence
            End Get
            Set(ByVal value As String)
                myUseReferLicence = value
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

        Public Property ReferGroupNo() As String
            Get
                Return myReferGroupNo
            End Get
            Set(ByVal value As String)
                myReferGroupNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Creates a fresh instance and carries over the three strings; because strings are
        ''' immutable, this is a full copy.
        ''' </summary>
        Public Function Copy() As CReferLicence
            Dim Obj As New CReferLicence
            With Obj
                .UseReferLicence = Me.UseReferLicence
                .ReferPossibleLevel = Me.ReferPossibleLevel
                .ReferGroupNo = Me.ReferGroupNo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares UseReferLicence, then ReferPossibleLevel, then ReferGroupNo with ordinal
        ''' String.Equals and stops at the first difference; values that look numeric are compared
        ''' as text, so "1" and "01" differ. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CReferLicence) As Boolean
            With objInfo
                If Not Me.UseReferLicence.Equals(.UseReferLicence) Then Return False
                If Not Me.ReferPossibleLevel.Equals(.ReferPossibleLevel) Then Return False
                If Not Me.ReferGroupNo.Equals(.ReferGroupNo) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Restores the same empty values the field initialisers give, so an object after reset
        ''' compares equal to a newly constructed one.
        ''' </summary>
        Public Sub SetDefault()
            myUseReferLicence = ""
            myReferPossibleLevel = ""
            myReferGroupNo = ""
        End Sub

#End Region

    End Class
End Namespace
