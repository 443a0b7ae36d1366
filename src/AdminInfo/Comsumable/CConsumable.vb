' Describes one consumable with name, type and color strings and three nested objects: its current
' level, its start date and its end forecast. The constructor creates the nested objects, and Copy
' copies them through their own Copy methods. The returned copy therefore shares no nested object
' with the original. Equals walks the six members in a fixed order: name, level, start date, end
' forecast, type, color. It passes the nested members to their own Equals and returns False at the
' first mismatch.
Imports System.Xml.Serialization

Namespace AdminInfo.Comsumable
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Comsumable")> _
    Public Class CConsumable

#Region " FIELD "
        ''' <summary>Name</summary>
        ''' <remarks></remarks>
        Private myName As String
        ''' <summary>CurrentLevel</summary>
        ''' <remarks></remarks>
        Private myCurrentLevel As CConsumableCurrentLevel
        ''' <summary>StartDate</summary>
        ''' <remarks></remarks>
        Private myStartDate As CStartDate
        ''' <summary>EndForecast</summary>
        ''' <remarks></remarks>
        Private myEndForecast As CEndForecast
        ''' <summary>Type</summary>
        ''' <remarks></remarks>
        Private myType As String
        ''' <summary>Color</summary>
        ''' <remarks></remarks>
        Private myColor As String
#End Region

#Region " PROPERTY "

#Region " Properties "

        ''' <summary>Name</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>CurrentLevel</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CurrentLevel() As CConsumableCurrentLevel
            Get
                Return myCurrentLevel
            End Get
            Set(ByVal Value As CConsumableCurrentLevel)
                myCurrentLevel = Value
            End Set
        End Property

        ''' <summary>StartDate</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property StartDate() As CStartDate
            Get
                Return myStartDate
            End Get
            Set(ByVal Value As CStartDate)
                myStartDate = Value
            End Set
        End Property

        ''' <summary>EndForecast</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property EndForecast() As CEndForecast
            Get
                Return myEndForecast
            End Get
            Set(ByVal Value As CEndForecast)
                myEndForecast = Value
            End Set
        End Property

        ''' <summary>Type</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        ''' <summary>Color</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Color() As String
            Get
                Return myColor
            End Get
            Set(ByVal Value As String)
                myColor = Value
            End Set
        End Property

#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' Creating the three nested objects here means CurrentLevel, StartDate and EndForecast are
        ''' never Nothing after construction. Copy and Equals depend on this because they call
        ''' methods on them without checks.
        ''' </summary>
        Public Sub New()
            myName = ""
            myCurrentLevel = New CConsumableCurrentLevel
            myStartDate = New CStartDate
            myEndForecast = New CEndForecast
            myType = ""
            myColor = ""
        End Sub

        Public Function Copy() As CConsumable

            Dim retObjInfo As CConsumable = New CConsumable
            With retObjInfo
                .Name = Me.Name
                ' Each nested object is copied by its own Copy, so editing, for example, the
                ' copy's CurrentLevel.LevelPer does not change this instance.
                .CurrentLevel = Me.CurrentLevel.Copy
                .StartDate = Me.StartDate.Copy
                .EndForecast = Me.EndForecast.Copy
                .Type = Me.Type
                .Color = Me.Color
            End With
            Return retObjInfo
        End Function

        ''' <summary>
        ''' Every member on this instance must be non-Nothing, since each one is dereferenced here.
        ''' objInfo must not be Nothing either.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CConsumable) As Boolean

            With objInfo
                If Me.Name.Equals(.Name) = False Then
                    Return False
                End If
                ' The nested Equals compares LevelPer and LevelState as strings, so a level of
                ' "50" and one of "050" count as different.
                If Me.CurrentLevel.Equals(.CurrentLevel) = False Then
                    Return False
                End If
                ' Start date and end forecast compare year, month and day as separate strings, so
                ' "5" against "05" in any part makes them unequal.
                If Me.StartDate.Equals(.StartDate) = False Then
                    Return False
                End If
                If Me.EndForecast.Equals(.EndForecast) = False Then
                    Return False
                End If
                If Me.Type.Equals(.Type) = False Then
                    Return False
                End If
                If Me.Color.Equals(.Color) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
