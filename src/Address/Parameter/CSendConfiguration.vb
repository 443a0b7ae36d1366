Namespace Address.Parameter
    ''' <summary>
    ''' 送信設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CSendConfiguration

#Region "Fields"

        ''' <summary>
        ''' One string plus three nested objects, each created here so Copy, Equals and SetDefault
        ''' can call into them without checking for Nothing.
        ''' </summary>
        Private mySendGroup As String = ""
        Private myAddressInfo As New CAddressInfo
        Private myNotificationMode As New CNotificationMode
        Private myEmailInfo As New CEmailInfo

#End Region

#Region "Properties"

        Public Property SendGroup() As String
            Get
                Return mySendGroup
            End Get
            Set(ByVal value As String)
                mySendGroup = value
            End Set
        End Property

        Public Property AddressInfo() As CAddressInfo
            Get
                Return myAddressInfo
            End Get
            Set(ByVal value As CAddressInfo)
                myAddressInfo = value
            End Set
        End Property

        Public Property NotificationMode() As CNotificationMode
            Get
                Return myNotificationMode
            End Get
            Set(ByVal value As CNotificationMode)
                myNotificationMode = value
            End Set
        End Property

        Public Property EmailInfo() As CEmailInfo
            Get
                Return myEmailInfo
            End Get
            Set(ByVal value As CEmailInfo)
                myEmailInfo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Deep copy: SendGroup is assigned directly, and the address, notification and email parts
        ''' are cloned through their own Copy methods, so editing a nested part of the clone leaves
        ''' this object unchanged.
        ''' </summary>
        Public Function Copy() As CSendConfiguration
            Dim Obj As New CSendConfiguration
            With Obj
                .SendGroup = Me.SendGroup
                .AddressInfo = Me.AddressInfo.Copy()
                .NotificationMode = Me.NotificationMode.Copy()
                .EmailInfo = Me.EmailInfo.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Stops at the first difference: SendGroup is checked by ordinal string comparison, then
        ''' the nested Equals of CAddressInfo, CNotificationMode and CEmailInfo are called in that
        ''' order; objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSendConfiguration) As Boolean
            With objInfo
                If Not Me.SendGroup.Equals(.SendGroup) Then Return False
                If Not Me.AddressInfo.Equals(.AddressInfo) Then Return False
                If Not Me.NotificationMode.Equals(.NotificationMode) Then Return False
                If Not Me.EmailInfo.Equals(.EmailInfo) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets the nested objects in place rather than replacing them, so references handed out
        ''' by the getters stay valid and see the cleared values; the CNotificationMode reset also
        ''' resets its EmailMode.
        ''' </summary>
        Public Sub SetDefault()
            mySendGroup = ""
            myAddressInfo.SetDefault()
            myNotificationMode.SetDefault()
            myEmailInfo.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
