Namespace Address.Parameter
    ''' <summary>
    ''' インターネットFAX宛先 (AddressInfo.IfaxMode)
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CIfaxMode

#Region "Fields"

        ''' <summary>
        ''' Starts empty so Copy and Equals can use it at once. This type holds a single string,
        ''' unlike CFaxIfaxMode, which wraps a CCapability.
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
        ''' Returns a separate instance with the same ToInfo string.
        ''' </summary>
        Public Function Copy() As CIfaxMode
            Dim Obj As New CIfaxMode
            With Obj
                .ToInfo = Me.ToInfo
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares ToInfo ordinally and case-sensitively, and objInfo must not be Nothing.
        ''' Object.Equals is left untouched because this is an overload.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxMode) As Boolean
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
