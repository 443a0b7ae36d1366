' Holds four extension-function settings as "On"/"Off" text so that XML serialization can read and
' write them. Each setting is also exposed as a Boolean view that the serializer ignores. Both
' views share one backing field: the string property stores whatever text it is given, while the
' Boolean property reads that text and writes back only the two constants. A new instance starts
' with every setting "Off". Copy builds an independent instance with the same text, and Equals
' compares the Boolean views rather than the text.
Namespace AdminSetting.DetailInfo
''' <summary>
''' extention function class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="ExtensionFunction")> _
Public Class CExtensionFunction
    'Instance variables
    Private myMyPanel As String
    Private myMyAddress As String
    Private myCompactXps As String
    Private mySearchablePdfDictionary As String

    ''' <summary>
    ''' This is the only text the Boolean getters treat as enabled, and the match is case-sensitive,
    ''' so "ON" or "on" reads as False.
    ''' </summary>
    Const FUNC_STAUS_ON As String = "On"
    ''' <summary>
    ''' Every Boolean setter writes this for False, and the constructor uses it as the starting
    ''' value.
    ''' </summary>
    Const FUNC_STAUS_OFF As String = "Off"

    ''' <summary>
    ''' Get/Set my panel status
    ''' </summary>
    Public Property MyPanel() As String
        Get
            Return myMyPanel
        End Get
        Set(ByVal Value As String)
            myMyPanel = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set my address status
    ''' </summary>
    Public Property MyAddress() As String
        Get
            Return myMyAddress
        End Get
        Set(ByVal Value As String)
            myMyAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' Get/Set compact xps status
    ''' </summary>
    Public Property CompactXps() As String
        Get
            Return myCompactXps
        End Get
        Set(ByVal Value As String)
            myCompactXps = Value
        End Set
    End Property
    ''' <summary>
    ''' Get/Set searchable pdf dictionary status
    ''' </summary>
    Public Property SearchablePdfDictionary() As String
        Get
            Return mySearchablePdfDictionary
        End Get
        Set(ByVal Value As String)
            mySearchablePdfDictionary = Value
        End Set
    End Property

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Starting every field at "Off" makes a fresh instance read False on all four Boolean
        ' views.
        Me.myMyPanel = FUNC_STAUS_OFF
        Me.myMyAddress = FUNC_STAUS_OFF
        Me.myCompactXps = FUNC_STAUS_OFF
        Me.mySearchablePdfDictionary = FUNC_STAUS_OFF
    End Sub

    ''' <summary>
    ''' Copys data.
    ''' </summary>
    ''' <returns>New instance</returns>
    ''' <remarks></remarks>
    Public Function Copy() As CExtensionFunction
        Dim objNew As New CExtensionFunction()

        With objNew
            .MyPanel = Me.MyPanel
            ' This assigns the backing field directly; because the MyAddress setter only stores
            ' its value, the result is the same as the other three lines.
            .myMyAddress = Me.MyAddress
            .CompactXps = Me.CompactXps
            .SearchablePdfDictionary = Me.SearchablePdfDictionary
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks></remarks>
    Public Overloads Function Equals(ByVal objInfo As CExtensionFunction) As Boolean
        ' Equals compares the Boolean views, not the stored text, so any two texts that both read
        ' False count as equal, for example "Off", "" and "off". objInfo must not be Nothing,
        ' because it is dereferenced here without a check.
        If Not Me.IsMyPanel.Equals(objInfo.IsMyPanel) Then
            Return False
        End If

        If Not Me.IsMyAddress.Equals(objInfo.IsMyAddress) Then
            Return False
        End If

        If Not Me.IsCompactXps.Equals(objInfo.IsCompactXps) Then
            Return False
        End If

        If Not Me.IsSearchablePdfDictionary.Equals(objInfo.IsSearchablePdfDictionary) Then
            Return False
        End If
        ' This is reached only when all four flags match, and it does not depend on the texts
        ' being identical.
        Return True
    End Function

    ''' <summary>
    ''' Property Of ON/OFF Flag Of MyPanel Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsMyPanel() As Boolean
        Get
            ' Text assigned as Nothing or empty through MyPanel reads as False instead of failing
            ' on the comparison below.
            If myMyPanel Is Nothing OrElse myMyPanel.Length = 0 Then
                Return False
            Else
                ' Any text other than exactly "On" gives False, for example "True" or "on".
                Return myMyPanel.Equals(CExtensionFunction.FUNC_STAUS_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' The setter stores only one of the two constants, so after it runs MyPanel returns
            ' exactly "On" or "Off".
            If Value = True Then
                myMyPanel = CExtensionFunction.FUNC_STAUS_ON
            Else
                myMyPanel = CExtensionFunction.FUNC_STAUS_OFF
            End If
        End Set

    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of MyAddress Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsMyAddress() As Boolean
        Get
            ' This uses the same mapping as IsMyPanel, applied to the MyAddress text.
            If myMyAddress Is Nothing OrElse myMyAddress.Length = 0 Then
                Return False
            Else
                Return myMyAddress.Equals(CExtensionFunction.FUNC_STAUS_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True and then reading MyAddress gives "On"; setting False gives "Off".
            If Value = True Then
                myMyAddress = CExtensionFunction.FUNC_STAUS_ON
            Else
                myMyAddress = CExtensionFunction.FUNC_STAUS_OFF
            End If
        End Set

    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of CompactXps Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsCompactXps() As Boolean
        Get
            ' This uses the same mapping as IsMyPanel, applied to the CompactXps text.
            If myCompactXps Is Nothing OrElse myCompactXps.Length = 0 Then
                Return False
            Else
                Return myCompactXps.Equals(CExtensionFunction.FUNC_STAUS_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value = True Then
                myCompactXps = CExtensionFunction.FUNC_STAUS_ON
            Else
                myCompactXps = CExtensionFunction.FUNC_STAUS_OFF
            End If
        End Set

    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of SearchablePdfDictionary Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsSearchablePdfDictionary() As Boolean
        Get
            ' This uses the same mapping as IsMyPanel, applied to the SearchablePdfDictionary
            ' text.
            If mySearchablePdfDictionary Is Nothing OrElse mySearchablePdfDictionary.Length = 0 Then
                Return False
            Else
                Return mySearchablePdfDictionary.Equals(CExtensionFunction.FUNC_STAUS_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Writing through this setter replaces any nonstandard text, such as "on", with a
            ' constant that the getter recognises.
            If Value = True Then
                mySearchablePdfDictionary = CExtensionFunction.FUNC_STAUS_ON
            Else
                mySearchablePdfDictionary = CExtensionFunction.FUNC_STAUS_OFF
            End If
        End Set

    End Property

End Class
End Namespace
