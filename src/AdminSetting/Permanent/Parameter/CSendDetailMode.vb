Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Default send details per mode (CScanDefault.SendDetailMode).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSendDetailMode

#Region "Fields"

        ''' <summary>
        ''' Starts as a new CEmail, so Copy and Equals can reach it right after construction without
        ''' a setter call.
        ''' </summary>
        Private myEmail As New CEmail

#End Region

#Region "Properties"

        Public Property Email() As CEmail
            Get
                Return myEmail
            End Get
            Set(ByVal value As CEmail)
                myEmail = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Sets the copy's Email from Email.Copy, so the copy and the original do not point at the
        ''' same CEmail instance.
        ''' </summary>
        Public Function Copy() As CSendDetailMode
            Dim Obj As New CSendDetailMode
            With Obj
                .Email = Email.Copy
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Delegates the whole comparison to CEmail.Equals. The two objects are equal exactly when
        ''' their Email values are.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSendDetailMode) As Boolean
            With objInfo
                If Not Email.Equals(.Email) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
