Namespace Address.Parameter
    ''' <summary>
    ''' FAX設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFaxConfiguration

#Region "Fields"

        ''' <summary>
        ''' All four sub-objects are created with the object and stay non-Nothing unless a setter
        ''' assigns Nothing. Copy, Equals and SetDefault each dereference all four.
        ''' </summary>
        Private myFaxCommonMode As New CFaxCommonMode
        Private myNetworkFaxMode As New CNetworkFaxMode
        Private myIfaxMode As New CFaxIfaxMode
        Private myFaxSendMode As New CFaxSendMode

#End Region

#Region "Properties"

        Public Property FaxCommonMode() As CFaxCommonMode
            Get
                Return myFaxCommonMode
            End Get
            Set(ByVal value As CFaxCommonMode)
                myFaxCommonMode = value
            End Set
        End Property

        Public Property NetworkFaxMode() As CNetworkFaxMode
            Get
                Return myNetworkFaxMode
            End Get
            Set(ByVal value As CNetworkFaxMode)
                myNetworkFaxMode = value
            End Set
        End Property

        Public Property IfaxMode() As CFaxIfaxMode
            Get
                Return myIfaxMode
            End Get
            Set(ByVal value As CFaxIfaxMode)
                myIfaxMode = value
            End Set
        End Property

        Public Property FaxSendMode() As CFaxSendMode
            Get
                Return myFaxSendMode
            End Get
            Set(ByVal value As CFaxSendMode)
                myFaxSendMode = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each child is copied by its own Copy rather than by reference. For CFaxCommonMode,
        ''' CFaxIfaxMode and CFaxSendMode, those methods in turn copy their nested CCommLine,
        ''' CCapability and CTimer the same way.
        ''' </summary>
        Public Function Copy() As CFaxConfiguration
            Dim Obj As New CFaxConfiguration
            With Obj
                .FaxCommonMode = Me.FaxCommonMode.Copy()
                .NetworkFaxMode = Me.NetworkFaxMode.Copy()
                .IfaxMode = Me.IfaxMode.Copy()
                .FaxSendMode = Me.FaxSendMode.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Delegates to each child's typed Equals in the order common, network, Ifax, then send,
        ''' and returns False as soon as one differs. objInfo and all of its children must be
        ''' non-Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxConfiguration) As Boolean
            With objInfo
                If Not Me.FaxCommonMode.Equals(.FaxCommonMode) Then Return False
                If Not Me.NetworkFaxMode.Equals(.NetworkFaxMode) Then Return False
                If Not Me.IfaxMode.Equals(.IfaxMode) Then Return False
                If Not Me.FaxSendMode.Equals(.FaxSendMode) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Calls SetDefault on the existing children rather than creating new ones, so a child
        ''' reference obtained earlier through a getter is reset as well.
        ''' </summary>
        Public Sub SetDefault()
            myFaxCommonMode.SetDefault()
            myNetworkFaxMode.SetDefault()
            myIfaxMode.SetDefault()
            myFaxSendMode.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
