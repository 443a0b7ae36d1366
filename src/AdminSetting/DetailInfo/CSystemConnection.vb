Namespace AdminSetting.DetailInfo
''' <summary>
''' V511シリース  SystemConnectionに関するクラス
''' </summary>
''' <remarks>
''' </remarks>
Public Class CSystemConnection
    'Instance variables
    Private myPrefixSuffix As String = ""
    ''' <summary>
    ''' Only the string properties below are written to XML. The Is* Boolean views carry XmlIgnore,
    ''' so these fields are the stored form of each setting.
    ''' </summary>
    Private myMobilePrint As String = ""
#Region "constants"
    ''' <summary>
    ''' Exact text written by the Boolean setters and matched by their getters. The match is ordinal
    ''' and case-sensitive, so "on" or "ON" reads as off.
    ''' </summary>
    Const COMMON_ON As String = "On"
    Const COMMON_OFF As String = "Off"
#End Region

    ''' <summary>
    ''' PrefixSuffix
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrefixSuffix() As String
        Get
            Return myPrefixSuffix
        End Get
        Set(ByVal Value As String)
            myPrefixSuffix = Value
        End Set
    End Property

    ''' <summary>
    ''' MobilePrint
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MobilePrint() As String
        Get
            Return myMobilePrint
        End Get
        Set(ByVal Value As String)
            myMobilePrint = Value
        End Set
    End Property

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' データコピー
    ''' </summary>
    ''' <returns>新インスタンス</returns>
    Public Function Copy() As CSystemConnection
        ' Strings are immutable, so copying the references leaves the copy and the source
        ' independent.
        Dim objNew As New CSystemConnection()

        With objNew
            .PrefixSuffix = Me.PrefixSuffix
            .MobilePrint = Me.MobilePrint
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -PrefixSuffix
    ''' -MobilePrint
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CSystemConnection) As Boolean
        ' objInfo must not be Nothing, and neither string here may be Nothing. The raw text is
        ' compared, so "" and "Off" count as different even though IsPrefixSuffix reads both as
        ' False.
        If Not Me.PrefixSuffix.Equals(objInfo.PrefixSuffix) Then
            Return False
        End If
        If Not Me.MobilePrint.Equals(objInfo.MobilePrint) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Property Of ON/OFF Flag Of PrefixSuffix Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsPrefixSuffix() As Boolean
        Get
            ' Nothing and empty mean unset and read as off. Any text other than exactly "On" also
            ' reads as off.
            If Me.myPrefixSuffix Is Nothing OrElse Me.myPrefixSuffix.Length = 0 Then
                Return False
            Else
                Return Me.myPrefixSuffix.Equals(COMMON_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Always writes "On" or "Off", so the raw value is never empty after a set.
            If Value Then
                Me.myPrefixSuffix = COMMON_ON
            Else
                Me.myPrefixSuffix = COMMON_OFF
            End If
        End Set

    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of MobilePrint Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsMobilePrint() As Boolean
        Get
            ' Same rule as IsPrefixSuffix: only the exact text "On" reads as True.
            If Me.myMobilePrint Is Nothing OrElse Me.myMobilePrint.Length = 0 Then
                Return False
            Else
                Return Me.myMobilePrint.Equals(COMMON_ON)
            End If
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myMobilePrint = COMMON_ON
            Else
                Me.myMobilePrint = COMMON_OFF
            End If
        End Set

    End Property

End Class
End Namespace
