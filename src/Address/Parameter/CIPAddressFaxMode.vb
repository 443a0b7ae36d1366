Namespace Address.Parameter
    ''' <summary>
    ''' IPアドレスFAX宛先
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CIPAddressFaxMode

#Region "Fields"

        ''' <summary>
        ''' Host and PortNo are both strings that start empty, and no address or port format is
        ''' checked here.
        ''' </summary>
        Private myHost As String = ""
        Private myPortNo As String = ""

#End Region

#Region "Properties"

        Public Property Host() As String
            Get
                Return myHost
            End Get
            Set(ByVal value As String)
                myHost = value
            End Set
        End Property

        Public Property PortNo() As String
            Get
                Return myPortNo
            End Get
            Set(ByVal value As String)
                myPortNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Creates a new instance with both strings assigned. Strings are immutable, so this is a
        ''' complete copy.
        ''' </summary>
        Public Function Copy() As CIPAddressFaxMode
            Dim Obj As New CIPAddressFaxMode
            With Obj
                .Host = Me.Host
                .PortNo = Me.PortNo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Host is compared ordinally and case-sensitively, so "Host1" and "host1" differ. A
        ''' mismatch in Host returns False before PortNo is read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIPAddressFaxMode) As Boolean
            With objInfo
                If Not Me.Host.Equals(.Host) Then Return False
                If Not Me.PortNo.Equals(.PortNo) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Empties both fields in place, matching the state of a newly constructed object.
        ''' </summary>
        Public Sub SetDefault()
            myHost = ""
            myPortNo = ""
        End Sub

#End Region

    End Class
End Namespace
