Namespace Address.Parameter
    ''' <summary>
    ''' 解像度能力
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CResolutionCapability

#Region "Fields"

        ''' <summary>
        ''' One string per resolution pair named in the field, all empty at construction and after
        ''' SetDefault; they are independent values, and nothing checks that they agree with one
        ''' another.
        ''' </summary>
        Private myResol200_100 As String = ""
        Private myResol200_200 As String = ""
        Private myResol400_400 As String = ""
        Private myResol600_600 As String = ""

#End Region

#Region "Properties"

        Public Property Resol200_100() As String
            Get
                Return myResol200_100
            End Get
            Set(ByVal value As String)
                myResol200_100 = value
            End Set
        End Property

        Public Property Resol200_200() As String
            Get
                Return myResol200_200
            End Get
            Set(ByVal value As String)
                myResol200_200 = value
            End Set
        End Property

        Public Property Resol400_400() As String
            Get
                Return myResol400_400
            End Get
            Set(ByVal value As String)
                myResol400_400 = value
            End Set
        End Property

        Public Property Resol600_600() As String
            Get
                Return myResol600_600
            End Get
            Set(ByVal value As String)
                myResol600_600 = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the four strings into a new instance, so neither object shares anything the other
        ''' could later change.
        ''' </summary>
        Public Function Copy() As CResolutionCapability
            Dim Obj As New CResolutionCapability
            With Obj
                .Resol200_100 = Me.Resol200_100
                .Resol200_200 = Me.Resol200_200
                .Resol400_400 = Me.Resol400_400
                .Resol600_600 = Me.Resol600_600
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the four members in field order with ordinal String.Equals and returns False on
        ''' the first mismatch; instances that differ only in Resol600_600 pass three checks and
        ''' fail the fourth. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CResolutionCapability) As Boolean
            With objInfo
                If Not Me.Resol200_100.Equals(.Resol200_100) Then Return False
                If Not Me.Resol200_200.Equals(.Resol200_200) Then Return False
                If Not Me.Resol400_400.Equals(.Resol400_400) Then Return False
                If Not Me.Resol600_600.Equals(.Resol600_600) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Clears all four to the empty string used by the initialisers, so an instance after reset
        ''' equals a newly constructed one.
        ''' </summary>
        Public Sub SetDefault()
            myResol200_100 = ""
            myResol200_200 = ""
            myResol400_400 = ""
            myResol600_600 = ""
        End Sub

#End Region

    End Class
End Namespace
