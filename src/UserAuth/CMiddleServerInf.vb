' Groups a language string, a middle-server list and screen information. Copy builds a new
' instance, copying the language string and taking each object member from its own Copy, and
' Equals compares the three members in order, stopping at the first difference.
Option Explicit On
Option Strict On

Namespace UserAuth
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth")> _
    Public Class CMiddleServerInf
        ''' <summary>
        ''' Every field starts non-Nothing so Copy and Equals can call through them at once.
        ''' </summary>
        Private myLanguage As String = ""
        Private myMiddleServerList As New CMiddleServerList
        Private myScreenInf As New CScreenInf

        Public Property Language() As String
            Get
                Return myLanguage
            End Get
            Set(ByVal value As String)
                myLanguage = value
            End Set
        End Property


        Public Property MiddleServerList() As CMiddleServerList
            Get
                Return myMiddleServerList
            End Get
            Set(ByVal value As CMiddleServerList)
                myMiddleServerList = value
            End Set
        End Property

        Public Property ScreenInf() As CScreenInf
            Get
                Return myScreenInf
            End Get
            Set(ByVal value As CScreenInf)
                myScreenInf = value
            End Set
        End Property


        Public Function Copy() As CMiddleServerInf
            Dim retobj As New CMiddleServerInf
            With retobj
                .Language = Me.Language
                .MiddleServerList = Me.MiddleServerList.Copy()
                .ScreenInf = Me.ScreenInf.Copy()
            End With
            Return retobj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, and this instance's Language must not be Nothing either,
        ''' because Language.Equals is called on it; it starts as an empty string, so it becomes
        ''' Nothing only by assignment.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMiddleServerInf) As Boolean
            With objInfo
                ' ＊メンバー数だけ比較するようにすること＊
                If Not Language.Equals(.Language) Then
                    Return False
                End If
                If Not MiddleServerList.Equals(.MiddleServerList) Then
                    Return False
                End If

                If Not ScreenInf.Equals(.ScreenInf) Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class

End Namespace
