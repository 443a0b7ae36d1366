Namespace Address.Parameter
    ''' <summary>
    ''' FAX共通設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFaxCommonMode

#Region "Fields"

        Private myFaxCapability As String = ""
        ''' <summary>
        ''' The nested CCommLine is created with the object, so Copy, Equals and SetDefault can call
        ''' into it without a null check. Assigning Nothing through CommLine makes all three throw.
        ''' </summary>
        Private myCommLine As New CCommLine
        Private myOverseas As String = ""
        Private myEcm As String = ""
        Private myV34Modem As String = ""
        Private myCheck As String = ""

#End Region

#Region "Properties"

        Public Property FaxCapability() As String
            Get
                Return myFaxCapability
            End Get
            Set(ByVal value As String)
                myFaxCapability = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the given instance itself, not a copy. A caller that keeps its
        ''' reference can still change this object through it.
        ''' </summary>
        Public Property CommLine() As CCommLine
            Get
                Return myCommLine
            End Get
            Set(ByVal value As CCommLine)
                myCommLine = value
            End Set
        End Property

        Public Property Overseas() As String
            Get
                Return myOverseas
            End Get
            Set(ByVal value As String)
                myOverseas = value
            End Set
        End Property

        Public Property Ecm() As String
            Get
                Return myEcm
            End Get
            Set(ByVal value As String)
                myEcm = value
            End Set
        End Property

        Public Property V34Modem() As String
            Get
                Return myV34Modem
            End Get
            Set(ByVal value As String)
                myV34Modem = value
            End Set
        End Property

        Public Property Check() As String
            Get
                Return myCheck
            End Get
            Set(ByVal value As String)
                myCheck = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Strings are assigned directly, but CommLine is taken from CCommLine.Copy rather than by
        ''' reference. The copy therefore does not hold the source's nested instance.
        ''' </summary>
        Public Function Copy() As CFaxCommonMode
            Dim Obj As New CFaxCommonMode
            With Obj
                .FaxCapability = Me.FaxCapability
                .CommLine = Me.CommLine.Copy()
                .Overseas = Me.Overseas
                .Ecm = Me.Ecm
                .V34Modem = Me.V34Modem
                .Check = Me.Check
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks the six members in declaration order and stops at the first difference, with
        ''' CommLine going through CCommLine's own Equals. Example: two objects that differ only in
        ''' Ecm, "0" against "1", pass the first three checks and return False at the fourth.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxCommonMode) As Boolean
            With objInfo
                If Not Me.FaxCapability.Equals(.FaxCapability) Then Return False
                If Not Me.CommLine.Equals(.CommLine) Then Return False
                If Not Me.Overseas.Equals(.Overseas) Then Return False
                If Not Me.Ecm.Equals(.Ecm) Then Return False
                If Not Me.V34Modem.Equals(.V34Modem) Then Return False
                If Not Me.Check.Equals(.Check) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets in place. The strings become empty and the existing CommLine instance is reset
        ''' rather than replaced, so references already handed out by the getter stay attached to
        ''' this object.
        ''' </summary>
        Public Sub SetDefault()
            myFaxCapability = ""
            myCommLine.SetDefault()
            myOverseas = ""
            myEcm = ""
            myV34Modem = ""
            myCheck = ""
        End Sub

#End Region

    End Class
End Namespace
