Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Card authentication setting (CAuthDeviceSetting.CardAuthSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CCardAuthSetting

#Region "Fields"

        ''' <summary>
        ''' CardType starts empty rather than Nothing, so Equals can call CardType.Equals on a new
        ''' instance.
        ''' </summary>
        Private myCardType As String = ""

#End Region

#Region "Properties"

        Public Property CardType() As String
            Get
                Return myCardType
            End Get
            Set(ByVal value As String)
                myCardType = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Only CardType is carried over. It is the sole state, so the copy equals the source.
        ''' </summary>
        Public Function Copy() As CCardAuthSetting
            Dim Obj As New CCardAuthSetting
            Obj.CardType = CardType
            Return Obj
        End Function

        ''' <summary>
        ''' CardType is compared case-sensitively by ordinal, so "A" and "a" give False. objInfo
        ''' must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCardAuthSetting) As Boolean
            If Not CardType.Equals(objInfo.CardType) Then
                Return False
            End If
            Return True
        End Function

#End Region

    End Class
End Namespace
