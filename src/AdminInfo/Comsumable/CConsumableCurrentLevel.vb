' Holds a consumable's current level as two strings, a level value and a level state, with no
' numeric parsing. Copy copies both strings into a new instance, and Equals compares them in that
' order.
Imports System.Xml.Serialization

Namespace AdminInfo.Comsumable
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Comsumable")> _
    Public Class CConsumableCurrentLevel

#Region " FIELD "
        ''' <summary>LevelPer</summary>
        ''' <remarks></remarks>
        Private myLevelPer As String
        ''' <summary>LevelState</summary>
        ''' <remarks></remarks>
        Private myLevelState As String
#End Region

#Region " PROPERTY "

#Region " Properties "

        ''' <summary>LevelPer</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LevelPer() As String
            Get
                Return myLevelPer
            End Get
            Set(ByVal Value As String)
                myLevelPer = Value
            End Set
        End Property

        ''' <summary>LevelState</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property LevelState() As String
            Get
                Return myLevelState
            End Get
            Set(ByVal Value As String)
                myLevelState = Value
            End Set
        End Property

#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' Empty strings keep both members non-Nothing, so Equals can call String.Equals on them.
        ''' </summary>
        Public Sub New()
            myLevelPer = ""
            myLevelState = ""
        End Sub

        ''' <summary>
        ''' CConsumable.Copy calls this so that a copied consumable gets its own level object.
        ''' </summary>
        Public Function Copy() As CConsumableCurrentLevel

            Dim retObjInfo As CConsumableCurrentLevel = New CConsumableCurrentLevel
            With retObjInfo
                .LevelPer = Me.LevelPer
                .LevelState = Me.LevelState
            End With
            Return retObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CConsumableCurrentLevel) As Boolean

            With objInfo
                ' LevelPer is compared as text, not as a number, so "5", "5.0" and "05" are all
                ' unequal. objInfo must not be Nothing.
                If Me.LevelPer.Equals(.LevelPer) = False Then
                    Return False
                End If
                If Me.LevelState.Equals(.LevelState) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
