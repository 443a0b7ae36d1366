' Groups a device's interface settings (parallel, USB, IEEE 1394, Ethernet, token ring and
' wireless), each held as its own object from the imported InterfaceSetting namespace. Properties
' hand out and store references directly. Copy and Equals delegate to each child in the same fixed
' order.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.InterfaceSetting

Namespace AdminSetting
    Public Class CInterfaceSetting

        Private myParallel As New CParallel
        Private myUSB As New CUSB
        Private myIEEE1394 As New CIEEE1394
        Private myEthernet As New CEthernet
        Private myTokenRing As New CTokenRing
        Private myWireless As New CWireless

        Public Property Parallel() As CParallel
            Get
                Return myParallel
            End Get
            Set(ByVal Value As CParallel)
                myParallel = Value
            End Set
        End Property

        Public Property USB() As CUSB
            Get
                Return myUSB
            End Get
            Set(ByVal Value As CUSB)
                myUSB = Value
            End Set
        End Property

        Public Property IEEE1394() As CIEEE1394
            Get
                Return myIEEE1394
            End Get
            Set(ByVal Value As CIEEE1394)
                myIEEE1394 = Value
            End Set
        End Property

        Public Property Ethernet() As CEthernet
            Get
                Return myEthernet
            End Get
            Set(ByVal Value As CEthernet)
                myEthernet = Value
            End Set
        End Property

        Public Property TokenRing() As CTokenRing
            Get
                Return myTokenRing
            End Get
            Set(ByVal Value As CTokenRing)
                myTokenRing = Value
            End Set
        End Property

        Public Property Wireless() As CWireless
            Get
                Return myWireless
            End Get
            Set(ByVal Value As CWireless)
                myWireless = Value
            End Set
        End Property

        ''' <summary>
        ''' Builds a new instance and replaces its six default children with each child's own Copy.
        ''' If any property of Me was set to Nothing, the call throws NullReferenceException.
        ''' </summary>
        Public Function Copy() As CInterfaceSetting
            Dim objInfo As New CInterfaceSetting
            With objInfo
                .Parallel = Me.Parallel.Copy
                .USB = Me.USB.Copy
                .IEEE1394 = Me.IEEE1394.Copy
                .Ethernet = Me.Ethernet.Copy
                .TokenRing = Me.TokenRing.Copy
                .Wireless = Me.Wireless.Copy
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Returns False at the first child whose Equals reports a difference, checking Parallel,
        ''' USB, IEEE1394, Ethernet, TokenRing and Wireless in that order, and True after all six
        ''' match. Passing Nothing throws NullReferenceException at the first check.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CInterfaceSetting) As Boolean
            With objInfo
                If Not Me.Parallel.Equals(.Parallel) Then
                    Return False
                End If
                If Not Me.USB.Equals(.USB) Then
                    Return False
                End If
                If Not Me.IEEE1394.Equals(.IEEE1394) Then
                    Return False
                End If
                If Not Me.Ethernet.Equals(.Ethernet) Then
                    Return False
                End If
                If Not Me.TokenRing.Equals(.TokenRing) Then
                    Return False
                End If
                If Not Me.Wireless.Equals(.Wireless) Then
                    Return False
                End If
            End With

            Return True
        End Function

    End Class
End Namespace
