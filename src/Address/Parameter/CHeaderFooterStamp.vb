Namespace Address.Parameter
    ''' <summary>
    ''' ヘッダー/フッター
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CHeaderFooterStamp

#Region "Fields"

        ''' <summary>
        ''' Both values, including Enable, are kept as strings that start empty, and this class does
        ''' not interpret them.
        ''' </summary>
        Private myEnable As String = ""
        Private myHeaderFooterID As String = ""

#End Region

#Region "Properties"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property HeaderFooterID() As String
            Get
                Return myHeaderFooterID
            End Get
            Set(ByVal value As String)
                myHeaderFooterID = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies both strings to a new instance. There is no nested object, so the copy shares
        ''' nothing mutable with the source.
        ''' </summary>
        Public Function Copy() As CHeaderFooterStamp
            Dim Obj As New CHeaderFooterStamp
            With Obj
                .Enable = Me.Enable
                .HeaderFooterID = Me.HeaderFooterID
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Returns True only when Enable and HeaderFooterID match exactly as strings; for example,
        ''' "1" against "01" for the ID fails. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHeaderFooterStamp) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.HeaderFooterID.Equals(.HeaderFooterID) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Restores the constructed state, after which Equals against a new instance returns True.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ""
            myHeaderFooterID = ""
        End Sub

#End Region

    End Class
End Namespace
