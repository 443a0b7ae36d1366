Namespace Address.Parameter
    ''' <summary>
    ''' 回線設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CCommLine

#Region "Fields"

        ''' <summary>
        ''' Both fields start as "", so the instance methods below can call Equals on them directly.
        ''' </summary>
        Private myAutoInfo As String = ""
        Private myCommLine As String = ""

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

        Public Property CommLine() As String
            Get
                Return myCommLine
            End Get
            Set(ByVal value As String)
                myCommLine = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies AutoInfo and CommLine by assignment; there are no nested objects to duplicate.
        ''' </summary>
        Public Function Copy() As CCommLine
            Dim Obj As New CCommLine
            With Obj
                .AutoInfo = Me.AutoInfo
                .CommLine = Me.CommLine
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. The comparison is ordinal and case-sensitive, checks
        ''' AutoInfo first, and ends at the first differing field.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCommLine) As Boolean
            With objInfo
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.CommLine.Equals(.CommLine) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Returns both fields to "", matching a freshly created instance.
        ''' </summary>
        Public Sub SetDefault()
            myAutoInfo = ""
            myCommLine = ""
        End Sub

#End Region

    End Class
End Namespace
