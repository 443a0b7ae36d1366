' Groups five per-feature box settings, each a CSystemBoxConfigurationSetting with the same enable
' and document-count fields. The constructor creates all five, so Copy and Equals, which call into
' each member without checks, find an object on a freshly built instance. Copy duplicates every
' setting through that setting's own Copy. Equals walks the five in a fixed order and returns
' False at the first mismatch.
Namespace Box
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> _
Public Class CSystemBoxConfiguration

    ''' <summary>
    ''' Each field holds one feature's setting. The setters also store Nothing, and Copy and Equals
    ''' then throw on that member.
    ''' </summary>
    Private myRevival As CSystemBoxConfigurationSetting
    Private myPollingSend As CSystemBoxConfigurationSetting
    Private myConfirmationPrint As CSystemBoxConfigurationSetting
    Private mySecretDocument As CSystemBoxConfigurationSetting
    Private myForceMemoryReceive As CSystemBoxConfigurationSetting

    Public Property Revival() As CSystemBoxConfigurationSetting
        Get
            Return Me.myRevival
        End Get
        Set(ByVal value As CSystemBoxConfigurationSetting)
            Me.myRevival = value
        End Set
    End Property

    Public Property PollingSend() As CSystemBoxConfigurationSetting
        Get
            Return Me.myPollingSend
        End Get
        Set(ByVal value As CSystemBoxConfigurationSetting)
            Me.myPollingSend = value
        End Set
    End Property

    Public Property ConfirmationPrint() As CSystemBoxConfigurationSetting
        Get
            Return Me.myConfirmationPrint
        End Get
        Set(ByVal value As CSystemBoxConfigurationSetting)
            Me.myConfirmationPrint = value
        End Set
    End Property

    Public Property SecretDocument() As CSystemBoxConfigurationSetting
        Get
            Return Me.mySecretDocument
        End Get
        Set(ByVal value As CSystemBoxConfigurationSetting)
            Me.mySecretDocument = value
        End Set
    End Property

    Public Property ForceMemoryReceive() As CSystemBoxConfigurationSetting
        Get
            Return Me.myForceMemoryReceive
        End Get
        Set(ByVal value As CSystemBoxConfigurationSetting)
            Me.myForceMemoryReceive = value
        End Set
    End Property

    ''' <summary>
    ''' Every field gets its own instance; if one object were shared across fields, a change to one
    ''' feature would show up in all of them.
    ''' </summary>
    Public Sub New()
        Me.myRevival = New CSystemBoxConfigurationSetting
        Me.myPollingSend = New CSystemBoxConfigurationSetting
        Me.myConfirmationPrint = New CSystemBoxConfigurationSetting
        Me.mySecretDocument = New CSystemBoxConfigurationSetting
        Me.myForceMemoryReceive = New CSystemBoxConfigurationSetting
    End Sub

    ''' <summary>
    ''' Each member is copied rather than assigned, so editing a setting on the result leaves this
    ''' configuration unchanged.
    ''' </summary>
    Public Function Copy() As CSystemBoxConfiguration
        Dim result As New CSystemBoxConfiguration
        With result
            .Revival = Me.Revival.Copy()
            .PollingSend = Me.PollingSend.Copy()
            .ConfirmationPrint = Me.ConfirmationPrint.Copy()
            .SecretDocument = Me.SecretDocument.Copy()
            .ForceMemoryReceive = Me.ForceMemoryReceive.Copy()
        End With
        Return result
    End Function

    ''' <summary>
    ''' objInfo must not be Nothing. Comparison delegates to CSystemBoxConfigurationSetting.Equals,
    ''' so two settings match only when all three of their strings are equal as text.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CSystemBoxConfiguration) As Boolean
        With objInfo
            If Not Me.Revival.Equals(.Revival) Then
                Return False
            End If
            If Not Me.PollingSend.Equals(.PollingSend) Then
                Return False
            End If
            If Not Me.ConfirmationPrint.Equals(.ConfirmationPrint) Then
                Return False
            End If
            If Not Me.SecretDocument.Equals(.SecretDocument) Then
                Return False
            End If
            If Not Me.ForceMemoryReceive.Equals(.ForceMemoryReceive) Then
                Return False
            End If
        End With
        Return True
    End Function

End Class
End Namespace
