' Holds a single TSI setting rather than a list: Enable and NotExistSpecifiedBox strings with
' field initializers, plus one CTsiSetting. The constructor only creates the CTsiSetting. The two
' strings get "False" and "Print" from their initializers, which run before the constructor body.
' Copy and Equals follow the same field-by-field pattern as CTsi.
Namespace AdminSetting.Permanent
    ''' <summary>
    ''' TSIã‚¯ãƒ©ã‚¹(ãƒ¦ãƒ¼ã‚¶å‡¦ç†)
    ''' </summary>
    ''' <remarks>TSI</remarks>
    Public Class CTsiInf

        ''' <summary>
        ''' Boolean text, "False" by default. This class has no Boolean view, so callers read and
        ''' write the text directly.
        ''' </summary>
        Private myEnable As String = "False"                            'æœ‰åŠ¹
        Private myNotExistSpecifiedBox As String = "Print"              'æŒ‡å®šBOXç„¡æ™‚
        ''' <summary>
        ''' Exposed through the property named SetTsiInf. Copy and Equals dereference it, so it must
        ''' stay non-Nothing.
        ''' </summary>
        Private myTsiSetting As Parameter.CTsiSetting                   'å€‹åˆ¥è¨­å®šæƒ…å ±

#Region "ãƒ—ãƒ­ãƒ‘ãƒ†ã‚£"
        ''' <summary>
        ''' æœ‰åŠ¹/ç„¡åŠ¹
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>Enable</remarks>
        Public Property Enable() As String
            Get
                Return Me.myEnable
            End Get
            Set(ByVal Value As String)
                Me.myEnable = Value
            End Set
        End Property

        ''' <summary>
        ''' æŒ‡å®šãƒœãƒƒã‚¯ã‚¹ç„¡æ™‚
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>NotExistSpecifiedBox</remarks>
        Public Property NotExistSpecifiedBox() As String
            Get
                Return Me.myNotExistSpecifiedBox
            End Get
            Set(ByVal value As String)
                Me.myNotExistSpecifiedBox = value
            End Set
        End Property

        ''' <summary>
        ''' TSIå€‹åˆ¥è¨­å®šæƒ…å ±
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>SetTsiInf</remarks>
        Public Property SetTsiInf() As Parameter.CTsiSetting
            Get
                Return Me.myTsiSetting
            End Get
            Set(ByVal value As Parameter.CTsiSetting)
                Me.myTsiSetting = value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' ã‚³ãƒ³ã‚¹ãƒˆãƒ©ã‚¯ã‚¿
        ''' </summary>
        ''' <remarks>New</remarks>
        Public Sub New()
            ' The string fields already hold their initializer values by the time this runs. Only
            ' the nested setting needs creating here.
            myTsiSetting = New Parameter.CTsiSetting
        End Sub

        ''' <summary>
        ''' ã‚³ãƒ”ãƒ¼
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Copy</remarks>
        Public Function Copy() As CTsiInf
            Dim tmpTsi As New CTsiInf
            With tmpTsi
                .Enable = Me.Enable
                .NotExistSpecifiedBox = Me.NotExistSpecifiedBox
                ' The CTsiSetting is copied through its own Copy, while the two strings are
                ' assigned directly.
                .SetTsiInf = Me.SetTsiInf.Copy
            End With

            Return tmpTsi
        End Function

        ''' <summary>
        ''' ç­‰ä¾¡æ¯”è¼ƒ å¤‰æ•°ã®å€¤ãŒå…¨ã¦ç­‰ã—ã„ã‹ã‚’åˆ¤å®šã™ã‚‹
        ''' </summary>
        ''' <param name="objInfo"></param>
        ''' <returns></returns>
        ''' <remarks>Equals</remarks>
        Public Overloads Function Equals(ByVal objInfo As CTsiInf) As Boolean
            ' Declared Overloads, so it sits alongside the inherited Equals(Object) and is chosen
            ' when the argument is typed CTsiInf. The strings are compared ordinally. A Nothing
            ' objInfo, or a Nothing field on this instance, throws NullReferenceException.
            With objInfo
                'æœ‰åŠ¹
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If
                'æŒ‡å®šBOXç„¡æ™‚
                If Me.NotExistSpecifiedBox.Equals(.NotExistSpecifiedBox) = False Then
                    Return False
                End If
                'TSIå€‹åˆ¥è¨­å®šæƒ…å ±
                If Me.SetTsiInf.Equals(.SetTsiInf) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

    End Class
End Namespace
