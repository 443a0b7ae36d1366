Namespace Address.Parameter
    ''' <summary>
    ''' タイマー送信時刻
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CTimeAccessValue

#Region "Fields"

        ''' <summary>
        ''' Hour and Minute are stored as strings with no range or format check. The empty string is
        ''' both their initial value and what SetDefault restores.
        ''' </summary>
        Private myHour As String = ""
        Private myMinute As String = ""

#End Region

#Region "Properties"

        Public Property Hour() As String
            Get
                Return myHour
            End Get
            Set(ByVal value As String)
                myHour = value
            End Set
        End Property

        Public Property Minute() As String
            Get
                Return myMinute
            End Get
            Set(ByVal value As String)
                myMinute = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Both fields are immutable strings, so copying the references gives a fully independent
        ''' copy.
        ''' </summary>
        Public Function Copy() As CTimeAccessValue
            Dim Obj As New CTimeAccessValue
            With Obj
                .Hour = Me.Hour
                .Minute = Me.Minute
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Uses an ordinal, case-sensitive string comparison, so "9" and "09" count as different
        ''' hours and leading zeros matter. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTimeAccessValue) As Boolean
            With objInfo
                If Not Me.Hour.Equals(.Hour) Then Return False
                If Not Me.Minute.Equals(.Minute) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myHour = ""
            myMinute = ""
        End Sub

#End Region

    End Class
End Namespace
