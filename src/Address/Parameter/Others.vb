' Holds the settings objects for an address parameter: a WebDav destination, a zoom setting with
' its X/Y ratio, and a print add-on switch. Values are stored as strings, so XmlSerializer writes
' them as text. Each class pairs these serialized string properties with XmlIgnore'd Boolean views
' that translate to and from stored text such as "On"/"Off" or "True"/"False". Every class has a
' Copy method and an Equals overload that compares member by member against the same type. Each
' class except CWebDavMode's Equals-only counterparts also has a SetDefault that restores the
' field initializer values. CZoom owns a CXYZoom and hands copying, comparing and resetting of the
' ratio to it.
Imports System.Xml.Serialization

Namespace Address.Parameter
    ''' <summary>
    ''' WebDav宛先
    ''' </summary>
    <XmlTypeAttribute(TypeName:="WebDavMode")> _
    Public Class CWebDavMode
        Private myUser As String = ""
        ''' <summary>
        ''' Stored as Boolean text; IsChangePassFlg is the Boolean view that reads and writes it.
        ''' </summary>
        Private myChangePassFlg As String = Boolean.FalseString
        Private myPassword As String = ""
        Private myFolder As String = ""
        Private myAddress As String = ""
        ''' <summary>
        ''' The port is kept as text, and "80" is both the initial value and the SetDefault value.
        ''' </summary>
        Private myPortNo As String = "80"
        ''' <summary>
        ''' myProxy and mySsl have no initializer; the constructor and SetDefault give them "Off"
        ''' through IsProxy and IsSsl.
        ''' </summary>
        Private myProxy As String
        Private mySsl As String
        Public Const WebDavProxy_ON As String = "On"
        Public Const WebDavProxy_OFF As String = "Off"
        Public Const WebDavSsl_ON As String = "On"
        Public Const WebDavSsl_OFF As String = "Off"

        Public Property User() As String
            Get
                Return myUser
            End Get
            Set(ByVal value As String)
                myUser = value
            End Set
        End Property

        Public Property ChangePassFlg() As String
            Get
                Return myChangePassFlg
            End Get
            Set(ByVal value As String)
                myChangePassFlg = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return myPassword
            End Get
            Set(ByVal value As String)
                myPassword = value
            End Set
        End Property

        Public Property Folder() As String
            Get
                Return myFolder
            End Get
            Set(ByVal value As String)
                myFolder = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return myAddress
            End Get
            Set(ByVal value As String)
                myAddress = value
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

        Public Property Proxy() As String
            Get
                Return myProxy
            End Get
            Set(ByVal value As String)
                myProxy = value
            End Set
        End Property

        Public Property Ssl() As String
            Get
                Return mySsl
            End Get
            Set(ByVal value As String)
                mySsl = value
            End Set
        End Property

        ''' <summary>
        ''' A new instance starts with "Off" for Proxy and Ssl instead of Nothing, which matches the
        ''' state SetDefault produces.
        ''' </summary>
        Public Sub New()
            IsProxy = False
            IsSsl = False
        End Sub

        ''' <summary>
        ''' Builds a new instance and assigns every serialized property, including ChangePassFlg.
        ''' </summary>
        Public Shadows Function Copy() As CWebDavMode
            Dim objInfo As New CWebDavMode()
            With objInfo
                .User = User
                .ChangePassFlg = ChangePassFlg
                .Password = Password
                .Folder = Folder
                .Address = Address
                .PortNo = PortNo
                .Proxy = Proxy
                .Ssl = Ssl
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Compares seven fields with String.Equals, which is ordinal, and returns False at the
        ''' first mismatch. ChangePassFlg is not compared, so two instances that differ only in that
        ''' flag count as equal. objInfo must not be Nothing, because the With block reads its
        ''' members.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CWebDavMode) As Boolean
            With objInfo
                If Not Me.User.Equals(.User) Then Return False
                If Not Me.Password.Equals(.Password) Then Return False
                If Not Me.Folder.Equals(.Folder) Then Return False
                If Not Me.Address.Equals(.Address) Then Return False
                If Not Me.PortNo.Equals(.PortNo) Then Return False
                If Not Me.Proxy.Equals(.Proxy) Then Return False
                If Not Me.Ssl.Equals(.Ssl) Then Return False
            End With
            Return True
        End Function

        <XmlIgnoreAttribute()> Public Property IsChangePassFlg() As Boolean
            Get
                ' Missing or empty text is treated as False and written back to the field, so
                ' reading this property can change the stored value.
                If Me.myChangePassFlg Is Nothing OrElse Me.myChangePassFlg.Length = 0 Then
                    Me.myChangePassFlg = Boolean.FalseString
                End If
                ' CBool parses the stored text. "True" and "False" from the setter round-trip,
                ' while text that CBool cannot convert raises InvalidCastException.
                Return CBool(Me.myChangePassFlg)
            End Get
            Set(ByVal value As Boolean)
                ' CStr of a Boolean gives "True" or "False", which the getter parses back.
                Me.myChangePassFlg = CStr(value)
            End Set
        End Property

        ''' <summary>
        ''' Resets every field to its initializer value; Proxy and Ssl go through the Boolean
        ''' setters and become "Off".
        ''' </summary>
        Public Sub SetDefault()
            myUser = ""
            myChangePassFlg = Boolean.FalseString
            myPassword = ""
            myFolder = ""
            myAddress = ""
            myPortNo = "80"
            IsProxy = False
            IsSsl = False
        End Sub

        <XmlIgnoreAttribute()> Public Property IsProxy() As Boolean
            Get
                ' Only the exact text "On" reads as True; "Off", any other text and Nothing all
                ' read as False.
                Return Me.myProxy = WebDavProxy_ON
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Me.myProxy = WebDavProxy_ON
                Else
                    Me.myProxy = WebDavProxy_OFF
                End If
            End Set
        End Property

        <XmlIgnoreAttribute()> Public Property IsSsl() As Boolean
            Get
                ' Same rule as IsProxy: only "On" reads as True.
                Return Me.mySsl = WebDavSsl_ON
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    Me.mySsl = WebDavSsl_ON
                Else
                    Me.mySsl = WebDavSsl_OFF
                End If
            End Set
        End Property


        ''' <summary>
        ''' 各設定値を連結した文字列を返します。
        ''' </summary>
        ''' <returns>キーとなる文字列</returns>
        Public Function GetKeyString() As String
            ' Each field is followed by a newline, the last one included. A fresh instance
            ' therefore yields four empty lines, then 80, Off and Off, each ending in a newline.
            ' ChangePassFlg is left out, matching the fields Equals compares, and the password
            ' text is part of the key.
            Dim sbInfo As New System.Text.StringBuilder

            sbInfo.Append(Me.myUser)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.myPassword)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.myFolder)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.myAddress)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.myPortNo)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.myProxy)
            sbInfo.Append(ControlChars.NewLine)
            sbInfo.Append(Me.mySsl)
            sbInfo.Append(ControlChars.NewLine)
            GetKeyString = sbInfo.ToString
        End Function
    End Class

    ''' <summary>
    ''' 取得した縮小率設定を保持します。
    ''' </summary>
    <XmlTypeAttribute(TypeName:="Zoom")> _
    Public Class CZoom
        Private myMagType As String = ""
        ''' <summary>
        ''' CStr(False) gives "False", the text IsAutoInfo parses.
        ''' </summary>
        Private myAutoInfo As String = CStr(False)
        Private myXYZoom As CXYZoom = New CXYZoom

        Public Property MagType() As String
            Get
                Return myMagType
            End Get
            Set(ByVal value As String)
                myMagType = value
            End Set
        End Property

        <XmlElementAttribute(ElementName:="Auto")> Public Property AutoInfo() As String
            Get
                Return myAutoInfo
            End Get
            Set(ByVal value As String)
                myAutoInfo = value
            End Set
        End Property

        Public Property XYZoom() As CXYZoom
            Get
                Return myXYZoom
            End Get
            Set(ByVal value As CXYZoom)
                myXYZoom = value
            End Set
        End Property

        ''' <summary>
        ''' XYZoom is copied through its own Copy, so the new CZoom does not share the ratio object
        ''' with this one.
        ''' </summary>
        Public Shadows Function Copy() As CZoom
            Dim objInfo As New CZoom()
            With objInfo
                .MagType = Me.MagType
                .AutoInfo = Me.AutoInfo
                .XYZoom = Me.XYZoom.Copy
            End With
            Return objInfo
        End Function

        ''' <summary>
        ''' Compares MagType and AutoInfo as ordinal text, then delegates to CXYZoom.Equals; objInfo
        ''' must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CZoom) As Boolean
            With objInfo
                If Not Me.MagType.Equals(.MagType) Then Return False
                If Not Me.AutoInfo.Equals(.AutoInfo) Then Return False
                If Not Me.XYZoom.Equals(.XYZoom) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myMagType = ""
            myAutoInfo = CStr(False)
            ' The existing CXYZoom is reset in place rather than replaced, so any other holder of
            ' that reference sees the reset too.
            myXYZoom.SetDefault()
        End Sub

        <XmlIgnoreAttribute()> Public Property IsAutoInfo As Boolean
            Get
                ' Unlike IsChangePassFlg, there is no fallback for empty text here: an empty or
                ' unconvertible AutoInfo makes CBool throw InvalidCastException.
                Return CBool(Me.myAutoInfo)
            End Get
            Set(ByVal value As Boolean)
                Me.myAutoInfo = CStr(value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XY比を保持します。
    ''' </summary>
    <XmlTypeAttribute(TypeName:="XYZoom")> _
    Public Class CXYZoom
        ''' <summary>
        ''' Both ratios are kept as text and default to "1".
        ''' </summary>
        Private myX As String = "1"
        Private myY As String = "1"

        Public Property X() As String
            Get
                Return myX
            End Get
            Set(ByVal value As String)
                myX = value
            End Set
        End Property

        Public Property Y() As String
            Get
                Return myY
            End Get
            Set(ByVal value As String)
                myY = value
            End Set
        End Property

        Public Shadows Function Copy() As CXYZoom
            Dim objInfo As New CXYZoom()
            With objInfo
                .X = Me.X
                .Y = Me.Y
            End With
            Return objInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CXYZoom) As Boolean
            With objInfo
                ' String.Equals is ordinal, so "1" and "1.0" count as different ratios here.
                If Not Me.X.Equals(.X) Then Return False
                If Not Me.Y.Equals(.Y) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myX = "1"
            myY = "1"
        End Sub
    End Class

    ''' <summary>
    ''' プリント付加オプション
    ''' </summary>
    <XmlTypeAttribute(TypeName:="WithPrint")> _
    Public Class CWithPrint
        ''' <summary>
        ''' Stored as "On"/"Off" text, starting from "Off"; IsEnable maps it to a Boolean.
        ''' </summary>
        Private myEnable As String = ComOnOffEnabledOff
        Public Const ComOnOffEnabledOff As String = "Off"
        Public Const ComOnOffEnabledOn As String = "On"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Shadows Function Copy() As CWithPrint
            Dim objInfo As New CWithPrint()
            With objInfo
                .Enable = Me.Enable
            End With
            Return objInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CWithPrint) As Boolean
            With objInfo
                ' Ordinal text comparison of the single field; objInfo must not be Nothing.
                If Not Me.Enable.Equals(.Enable) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myEnable = ComOnOffEnabledOff
        End Sub

        <XmlIgnoreAttribute()> Public Property IsEnable() As Boolean
            Get
                ' Only "On" reads as True; any other stored text reads as False.
                Return myEnable = ComOnOffEnabledOn
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    myEnable = ComOnOffEnabledOn
                Else
                    myEnable = ComOnOffEnabledOff
                End If
            End Set
        End Property

    End Class
End Namespace
