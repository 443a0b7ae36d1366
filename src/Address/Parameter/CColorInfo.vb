Namespace Address.Parameter
    ''' <summary>
    ''' カラー設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CColorInfo

#Region "Fields"

        ''' <summary>
        ''' Both fields start as "", so Equals can call String.Equals without a Nothing check.
        ''' </summary>
        Private myAutoInfo As String = ""
        Private myMode As String = ""

#End Region

#Region "Properties"

        Public Property AutoInfo() As String
            Get
                Return myAutoInfo
            End Get
            Set(ByVal value As String)
                myAutoInfo = value
            End Set
        End Property

        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal value As String)
                myMode = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Duplicates both strings by assignment, which is enough because strings are immutable.
        ''' </summary>
        Public Function Copy() As CColorInfo
            Dim Obj As New CColorInfo
            With Obj
                .AutoInfo = Me.AutoInfo
                .Mode = Me.Mode
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. AutoInfo and then Mode are compared ordinally and
        ''' case-sensitively, and the first difference returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CColorInfo) As Boolean
            With objInfo
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.Mode.Equals(.Mode) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Restores the initializer values, so a reset instance equals a new CColorInfo.
        ''' </summary>
        Public Sub SetDefault()
            myAutoInfo = ""
            myMode = ""
        End Sub

#End Region

    End Class
End Namespace
