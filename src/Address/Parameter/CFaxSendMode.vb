Namespace Address.Parameter
    ''' <summary>
    ''' FAX送信設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFaxSendMode

#Region "Fields"

        ''' <summary>
        ''' The four string settings start empty and Timer starts as a new CTimer. Every member can
        ''' therefore be dereferenced by Copy, Equals and SetDefault from construction on.
        ''' </summary>
        Private myFCode As String = ""
        Private myTxSUB As String = ""
        Private myPasswordSend As String = ""
        Private myTxPWD As String = ""
        Private myTimer As New CTimer

#End Region

#Region "Properties"

        Public Property FCode() As String
            Get
                Return myFCode
            End Get
            Set(ByVal value As String)
                myFCode = value
            End Set
        End Property

        Public Property TxSUB() As String
            Get
                Return myTxSUB
            End Get
            Set(ByVal value As String)
                myTxSUB = value
            End Set
        End Property

        Public Property PasswordSend() As String
            Get
                Return myPasswordSend
            End Get
            Set(ByVal value As String)
                myPasswordSend = value
            End Set
        End Property

        Public Property TxPWD() As String
            Get
                Return myTxPWD
            End Get
            Set(ByVal value As String)
                myTxPWD = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores the given CTimer itself, not a copy. Call Copy on the source when
        ''' independent state is needed.
        ''' </summary>
        Public Property Timer() As CTimer
            Get
                Return myTimer
            End Get
            Set(ByVal value As CTimer)
                myTimer = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Strings are assigned as they are because they are immutable. Only Timer goes through
        ''' CTimer.Copy, so the new object does not hold the source's timer instance.
        ''' </summary>
        Public Function Copy() As CFaxSendMode
            Dim Obj As New CFaxSendMode
            With Obj
                .FCode = Me.FCode
                .TxSUB = Me.TxSUB
                .PasswordSend = Me.PasswordSend
                .TxPWD = Me.TxPWD
                .Timer = Me.Timer.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares the strings ordinally and case-sensitively, then compares the timer with
        ''' CTimer's Equals. The first mismatch returns False, so when FCode differs the later
        ''' fields are never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxSendMode) As Boolean
            With objInfo
                If Not Me.FCode.Equals(.FCode) Then Return False
                If Not Me.TxSUB.Equals(.TxSUB) Then Return False
                If Not Me.PasswordSend.Equals(.PasswordSend) Then Return False
                If Not Me.TxPWD.Equals(.TxPWD) Then Return False
                If Not Me.Timer.Equals(.Timer) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Blanks the strings and resets the existing timer in place, keeping the same CTimer
        ''' instance.
        ''' </summary>
        Public Sub SetDefault()
            myFCode = ""
            myTxSUB = ""
            myPasswordSend = ""
            myTxPWD = ""
            myTimer.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
