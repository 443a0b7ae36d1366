Namespace Address.Parameter
    ''' <summary>
    ''' E-mail宛先 (AddressInfo.EmailMode, NotificationMode.EmailMode)
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CEmailMode

#Region "Fields"

        ''' <summary>
        ''' Starts as an empty string so that Copy and Equals can use it before any value has been
        ''' set.
        ''' </summary>
        Private myToInfo As String = ""

#End Region

#Region "Properties"

        Public Property ToInfo() As String
            Get
                Return myToInfo
            End Get
            Set(ByVal value As String)
                myToInfo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns an independent instance. The one string is the only state carried over.
        ''' </summary>
        Public Function Copy() As CEmailMode
            Dim Obj As New CEmailMode
            With Obj
                .ToInfo = Me.ToInfo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' This is an Overloads method, not Overrides, so Object.Equals and GetHashCode keep
        ''' reference semantics. This version needs a non-Nothing objInfo and returns False at the
        ''' first ordinal string mismatch.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEmailMode) As Boolean
            With objInfo
                If Not Me.ToInfo.Equals(.ToInfo) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myToInfo = ""
        End Sub

#End Region

    End Class
End Namespace
