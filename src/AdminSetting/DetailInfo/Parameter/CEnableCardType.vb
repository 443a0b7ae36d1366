Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' enable card type class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="EnableCardType")> _
Public Class CEnableCardType
    'Instance variables
    Private myFelica As String = ""
    Private myMifare As String = ""
    Private myHid As String = ""
    Private myMifarePid As String = ""
    Private myLegicPid As String = ""
    Private mySsfc As String = ""
    Private myFcfGeneral As String = ""
    Private myFcfCampus As String = ""
    Private myHidiClass As String = ""

    ''' <summary>
    ''' Exact text written by the Enable setters and matched by their getters. The match is ordinal
    ''' and case-sensitive, so "on" reads as False.
    ''' </summary>
    Const Com_On As String = "On"
    Const Com_Off As String = "Off"

    ''' <summary>
    ''' Gets / Sets Felica.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Felica() As String
        Get
            Return myFelica
        End Get
        Set(ByVal Value As String)
            myFelica = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets Mifare.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Mifare() As String
        Get
            Return myMifare
        End Get
        Set(ByVal Value As String)
            myMifare = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets Hid.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Hid() As String
        Get
            Return myHid
        End Get
        Set(ByVal Value As String)
            myHid = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets MifarePid.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MifarePid() As String
        Get
            Return myMifarePid
        End Get
        Set(ByVal Value As String)
            myMifarePid = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets LegicPid.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LegicPid() As String
        Get
            Return myLegicPid
        End Get
        Set(ByVal Value As String)
            myLegicPid = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets Ssfc.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Ssfc() As String
        Get
            Return mySsfc
        End Get
        Set(ByVal Value As String)
            mySsfc = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets FcfGeneral.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FcfGeneral() As String
        Get
            Return myFcfGeneral
        End Get
        Set(ByVal Value As String)
            myFcfGeneral = Value
        End Set
    End Property
    ''' <summary>
    ''' Gets / Sets FcfCampus.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FcfCampus() As String
        Get
            Return myFcfCampus
        End Get
        Set(ByVal Value As String)
            myFcfCampus = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets HidIClass.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property HidIClass() As String
        Get
            Return myHidiClass
        End Get
        Set(ByVal Value As String)
            myHidiClass = Value
        End Set
    End Property

    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Copys data.
    ''' </summary>
    ''' <returns>Copied instance</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Felica
    ''' -Mifare
    ''' -Hid
    ''' -MifarePid
    ''' -LegicPid
    ''' -Ssfc
    ''' -FcfGeneral
    ''' -FcfCampus
    ''' -HidIClass
    ''' </remarks>
    Public Function Copy() As CEnableCardType
        ' All nine fields are copied. This list must stay the same as the one in Equals, or a copy
        ' will not equal its source.
        Dim objNew As New CEnableCardType()

        With objNew
            .Felica = Me.Felica
            .Mifare = Me.Mifare
            .Hid = Me.Hid
            .MifarePid = Me.MifarePid
            .LegicPid = Me.LegicPid
            .Ssfc = Me.Ssfc
            .FcfGeneral = Me.FcfGeneral
            .FcfCampus = Me.FcfCampus
            .HidIClass = Me.HidIClass
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Felica
    ''' -Mifare
    ''' -Hid
    ''' -MifarePid
    ''' -LegicPid
    ''' -Ssfc
    ''' -FcfGeneral
    ''' -FcfCampus
    ''' -HidIClass
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CEnableCardType) As Boolean
        ' objInfo must not be Nothing, and none of the nine strings here may be Nothing. The raw
        ' text is compared, so "" and "Off" count as different although the Enable view reads both
        ' as False.
        If Not Me.Felica.Equals(objInfo.Felica) Then
            Return False
        End If
        If Not Me.Mifare.Equals(objInfo.Mifare) Then
            Return False
        End If
        If Not Me.Hid.Equals(objInfo.Hid) Then
            Return False
        End If
        If Not Me.MifarePid.Equals(objInfo.MifarePid) Then
            Return False
        End If
        If Not Me.LegicPid.Equals(objInfo.LegicPid) Then
            Return False
        End If
        If Not Me.Ssfc.Equals(objInfo.Ssfc) Then
            Return False
        End If
        If Not Me.FcfGeneral.Equals(objInfo.FcfGeneral) Then
            Return False
        End If
        If Not Me.FcfCampus.Equals(objInfo.FcfCampus) Then
            Return False
        End If
        If Not Me.HidIClass.Equals(objInfo.HidIClass) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableFelica Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableFelica() As Boolean
        Get
            ' There is no Nothing check here, so myFelica must not be Nothing when read. Empty
            ' text and anything other than exactly "On" read as False.
            Return Me.myFelica.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            ' Always writes "On" or "Off", never the initial empty text. After a set, the raw
            ' value therefore differs from an untouched instance that still holds "".
            If Value Then
                Me.myFelica = Com_On
            Else
                Me.myFelica = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableMifare Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableMifare() As Boolean
        Get
            ' Same rule as EnableFelica: myMifare must not be Nothing, and only the exact text
            ' "On" reads as True.
            Return Me.myMifare.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myMifare = Com_On
            Else
                Me.myMifare = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableHid Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableHid() As Boolean
        Get
            ' Same rule as EnableFelica: myHid must not be Nothing, and only "On" reads as True.
            Return Me.myHid.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myHid = Com_On
            Else
                Me.myHid = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableMifarePid Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableMifarePid() As Boolean
        Get
            ' Same rule as EnableFelica: myMifarePid must not be Nothing, and only "On" reads as
            ' True.
            Return Me.myMifarePid.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myMifarePid = Com_On
            Else
                Me.myMifarePid = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableLegicPid Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableLegicPid() As Boolean
        Get
            ' Same rule as EnableFelica: myLegicPid must not be Nothing, and only "On" reads as
            ' True.
            Return Me.myLegicPid.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myLegicPid = Com_On
            Else
                Me.myLegicPid = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableSsfc Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableSsfc() As Boolean
        Get
            ' Same rule as EnableFelica: mySsfc must not be Nothing, and only "On" reads as True.
            Return Me.mySsfc.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.mySsfc = Com_On
            Else
                Me.mySsfc = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableFcfGeneral Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableFcfGeneral() As Boolean
        Get
            ' Same rule as EnableFelica: myFcfGeneral must not be Nothing, and only "On" reads as
            ' True.
            Return Me.myFcfGeneral.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myFcfGeneral = Com_On
            Else
                Me.myFcfGeneral = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of EnableFcfCampus Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableFcfCampus() As Boolean
        Get
            ' Same rule as EnableFelica: myFcfCampus must not be Nothing, and only "On" reads as
            ' True.
            Return Me.myFcfCampus.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myFcfCampus = Com_On
            Else
                Me.myFcfCampus = Com_Off
            End If
        End Set
    End Property

    ''' <summary>
    ''' Property Of ON/OFF Flag Of HidiClass Setting
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property EnableHidiClass() As Boolean
        Get
            ' Same rule as EnableFelica: myHidiClass must not be Nothing, and only "On" reads as
            ' True.
            Return Me.myHidiClass.Equals(Com_On)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Me.myHidiClass = Com_On
            Else
                Me.myHidiClass = Com_Off
            End If
        End Set
    End Property
End Class
End Namespace
