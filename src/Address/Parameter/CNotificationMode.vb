Namespace Address.Parameter
    ''' <summary>
    ''' 通知設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CNotificationMode

#Region "Fields"

        ''' <summary>
        ''' Notification starts as an empty string and EmailMode as a new instance, so Copy, Equals
        ''' and SetDefault can call into both without a Nothing check.
        ''' </summary>
        Private myNotification As String = ""
        Private myEmailMode As New CEmailMode

#End Region

#Region "Properties"

        Public Property Notification() As String
            Get
                Return myNotification
            End Get
            Set(ByVal value As String)
                myNotification = value
            End Set
        End Property

        Public Property EmailMode() As CEmailMode
            Get
                Return myEmailMode
            End Get
            Set(ByVal value As CEmailMode)
                myEmailMode = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' EmailMode goes through CEmailMode.Copy, so the clone gets its own nested instance
        ''' instead of sharing this one.
        ''' </summary>
        Public Function Copy() As CNotificationMode
            Dim Obj As New CNotificationMode
            With Obj
                .Notification = Me.Notification
                .EmailMode = Me.EmailMode.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Checks Notification first, then delegates to CEmailMode.Equals, returning False at the
        ''' first difference; objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CNotificationMode) As Boolean
            With objInfo
                If Not Me.Notification.Equals(.Notification) Then Return False
                If Not Me.EmailMode.Equals(.EmailMode) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets the existing nested object in place instead of replacing it, so a reference
        ''' obtained earlier from EmailMode also sees the reset.
        ''' </summary>
        Public Sub SetDefault()
            myNotification = ""
            myEmailMode.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
