Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' An e-mail content slot (item of CContentSettingCollection).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CContentSetting

#Region "Fields"

        ''' <summary>
        ''' ContentNo is the slot number that IsDefault compares against a given default number.
        ''' </summary>
        Private myContentNo As String = ""
        Private myContent As String = ""
        ''' <summary>
        ''' A new slot starts as NotRegistered and keeps that flag until a caller sets another.
        ''' </summary>
        Private myEditFlag As Common.CEnumDefine.EEditFlag = Common.CEnumDefine.EEditFlag.NotRegistered

#End Region

#Region "Properties"

        Public Property ContentNo() As String
            Get
                Return myContentNo
            End Get
            Set(ByVal value As String)
                myContentNo = value
            End Set
        End Property

        Public Property Content() As String
            Get
                Return myContent
            End Get
            Set(ByVal value As String)
                myContent = value
            End Set
        End Property

        Public Property EditFlag() As Common.CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As Common.CEnumDefine.EEditFlag)
                myEditFlag = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies the number, the text and the edit flag. The enum is a value, so the copy never
        ''' shares state with this slot.
        ''' </summary>
        Public Function Copy() As CContentSetting
            Dim Obj As New CContentSetting
            With Obj
                .ContentNo = ContentNo
                .Content = Content
                .EditFlag = EditFlag
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' All three fields must match. The strings are compared case-sensitively by ordinal, and
        ''' the enum by value. For example, the same number and text with NotRegistered on one side
        ''' and another flag on the other gives False. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CContentSetting) As Boolean
            With objInfo
                If Not ContentNo.Equals(.ContentNo) Then
                    Return False
                End If
                If Not Content.Equals(.Content) Then
                    Return False
                End If
                If EditFlag <> .EditFlag Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' True when this content is the default one, i.e. its number is the given default number.
        ''' </summary>
        Public Function IsDefault(ByVal no As String) As Boolean
            ' Plain text comparison, so "01" and "1" are different. A Nothing argument returns
            ' False.
            Return myContentNo.Equals(no)
        End Function

#End Region

    End Class
End Namespace
