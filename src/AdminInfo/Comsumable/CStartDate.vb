' Holds a consumable's start date as three independent strings for year, month and day, and
' nothing checks that they form a real date. Copy copies the parts into a new instance. Equals
' compares year, month and day in that order and stops at the first mismatch. CEndForecast has the
' same layout.
Imports System.Xml.Serialization

Namespace AdminInfo.Comsumable
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Comsumable")> _
    Public Class CStartDate

#Region " FIELD "
        ''' <summary>Year</summary>
        ''' <remarks></remarks>
        Private myYear As String
        ''' <summary>Month</summary>
        ''' <remarks></remarks>
        Private myMonth As String
        ''' <summary>Day</summary>
        ''' <remarks></remarks>
        Private myDay As String
#End Region

#Region " PROPERTY "

#Region " Properties "

        ''' <summary>Year</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Year() As String
            Get
                Return myYear
            End Get
            Set(ByVal Value As String)
                myYear = Value
            End Set
        End Property

        ''' <summary>Month</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Month() As String
            Get
                Return myMonth
            End Get
            Set(ByVal Value As String)
                myMonth = Value
            End Set
        End Property

        ''' <summary>Day</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Day() As String
            Get
                Return myDay
            End Get
            Set(ByVal Value As String)
                myDay = Value
            End Set
        End Property

#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' Empty strings keep every part non-Nothing, which Equals needs because it calls
        ''' String.Equals on this instance's values.
        ''' </summary>
        Public Sub New()
            myYear = ""
            myMonth = ""
            myDay = ""
        End Sub

        ''' <summary>
        ''' Returns a separate instance, which CConsumable.Copy stores in its own copy.
        ''' </summary>
        Public Function Copy() As CStartDate

            Dim retObjInfo As CStartDate = New CStartDate
            With retObjInfo
                .Year = Me.Year
                .Month = Me.Month
                .Day = Me.Day
            End With
            Return retObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CStartDate) As Boolean

            With objInfo
                ' Each part is compared as text, case-sensitively. Year "2" and year "02" differ,
                ' so two dates that mean the same day can still be unequal. objInfo must not be
                ' Nothing.
                If Me.Year.Equals(.Year) = False Then
                    Return False
                End If
                If Me.Month.Equals(.Month) = False Then
                    Return False
                End If
                If Me.Day.Equals(.Day) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
