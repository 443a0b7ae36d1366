Namespace Common
    ''' <summary>
    ''' 共通 日時
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Common")> Public Class CCommonTime

#Region "Fields"

        ''' <summary>
        ''' Each part of the date-time is kept as text starting at "", so no parsing or range check
        ''' happens here; a value such as "13" for Month is stored exactly as given.
        ''' </summary>
        Private myYear As String = ""
        Private myMonth As String = ""
        Private myDay As String = ""
        Private myHour As String = ""
        Private myMinute As String = ""

#End Region

#Region "Properties"

        Public Property Year() As String
            Get
                Return myYear
            End Get
            Set(ByVal value As String)
                myYear = value
            End Set
        End Property

        Public Property Month() As String
            Get
                Return myMonth
            End Get
            Set(ByVal value As String)
                myMonth = value
            End Set
        End Property

        Public Property Day() As String
            Get
                Return myDay
            End Get
            Set(ByVal value As String)
                myDay = value
            End Set
        End Property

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
        ''' Assigning the strings shares their references, which is harmless because strings are
        ''' immutable, so the copy and the original change independently afterwards.
        ''' </summary>
        Public Function Copy() As CCommonTime
            Dim Obj As New CCommonTime
            With Obj
                .Year = Year
                .Month = Month
                .Day = Day
                .Hour = Hour
                .Minute = Minute
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares the five parts in the order Year, Month, Day, Hour, Minute and returns False at
        ''' the first difference; the comparison is ordinal text, so Month "1" and "01" count as
        ''' different.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommonTime) As Boolean
            ' A Nothing argument throws NullReferenceException at the first member read, and a
            ' part of this instance set to Nothing throws when its Equals is called.
            With objInfo
                If Not Year.Equals(.Year) Then
                    Return False
                End If
                If Not Month.Equals(.Month) Then
                    Return False
                End If
                If Not Day.Equals(.Day) Then
                    Return False
                End If
                If Not Hour.Equals(.Hour) Then
                    Return False
                End If
                If Not Minute.Equals(.Minute) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
