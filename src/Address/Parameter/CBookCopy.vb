Namespace Address.Parameter
    ''' <summary>
    ''' ブック原稿
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CBookCopy

#Region "Fields"

        ''' <summary>
        ''' All three fields default to "", so the instance methods can call Equals on them
        ''' directly.
        ''' </summary>
        Private myEnable As String = ""
        Private myBookCopyType As String = ""
        Private myBind As String = ""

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

        Public Property BookCopyType() As String
            Get
                Return myBookCopyType
            End Get
            Set(ByVal value As String)
                myBookCopyType = value
            End Set
        End Property

        ''' <summary>
        ''' Bind is a plain string here, not a CBind object, so it is copied and compared as text.
        ''' </summary>
        Public Property Bind() As String
            Get
                Return myBind
            End Get
            Set(ByVal value As String)
                myBind = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the three strings field by field; there are no nested objects to duplicate.
        ''' </summary>
        Public Function Copy() As CBookCopy
            Dim Obj As New CBookCopy
            With Obj
                .Enable = Me.Enable
                .BookCopyType = Me.BookCopyType
                .Bind = Me.Bind
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. Enable, BookCopyType and Bind are compared in that order,
        ''' ordinally and case-sensitively, and the first difference returns False.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBookCopy) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.BookCopyType.Equals(.BookCopyType) Then Return False
                If Not Me.Bind.Equals(.Bind) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Restores every field to "", matching a freshly constructed instance.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ""
            myBookCopyType = ""
            myBind = ""
        End Sub

#End Region

    End Class
End Namespace
