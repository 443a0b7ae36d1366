Namespace Address.Parameter
    ''' <summary>
    ''' FAX宛先
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFaxMode

#Region "Fields"

        ''' <summary>
        ''' Held as text, so Equals compares it character by character: "0312" and "0 312" count as
        ''' different.
        ''' </summary>
        Private myPhoneNumber As String = ""

#End Region

#Region "Properties"

        Public Property PhoneNumber() As String
            Get
                Return myPhoneNumber
            End Get
            Set(ByVal value As String)
                myPhoneNumber = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns a new instance carrying the same string. There is no other state to copy.
        ''' </summary>
        Public Function Copy() As CFaxMode
            Dim Obj As New CFaxMode
            With Obj
                .PhoneNumber = Me.PhoneNumber
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Overloaded, not overridden, so it runs only when called with a CFaxMode-typed argument.
        ''' objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxMode) As Boolean
            With objInfo
                If Not Me.PhoneNumber.Equals(.PhoneNumber) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myPhoneNumber = ""
        End Sub

#End Region

    End Class
End Namespace
