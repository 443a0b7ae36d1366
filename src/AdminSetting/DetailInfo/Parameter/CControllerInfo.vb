Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' controller informartion class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter")> _
Public Class CControllerInfo
    'Instance variables
    Private myType As String = ""
    Private myName As String = ""
    Private myVersion As String = ""

    ''' <summary>
    ''' Gets / Sets Type.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets Name.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Name() As String
        Get
            Return myName
        End Get
        Set(ByVal Value As String)
            myName = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets Version.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Version() As String
        Get
            Return myVersion
        End Get
        Set(ByVal Value As String)
            myVersion = Value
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
    ''' <remarks>The property that becomes a copying object is as follows.
    ''' -Type
    ''' -Name
    ''' -Version
    ''' </remarks>
    Public Function Copy() As CControllerInfo
        ' Copy and Equals cover the same three fields. A field added to the class must go in both,
        ' or a copy will not equal its source.
        Dim objNew As New CControllerInfo()

        With objNew
            .Type = Me.Type
            .Name = Me.Name
            .Version = Me.Version
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Type
    ''' -Name
    ''' -Version
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CControllerInfo) As Boolean
        ' objInfo, Type, Name and Version must not be Nothing. All three are compared as ordinal,
        ' case-sensitive text, and Version is not read as a number. The checks stop at the first
        ' mismatch.
        If Not Me.Type.Equals(objInfo.Type) Then
            Return False
        End If
        If Not Me.Name.Equals(objInfo.Name) Then
            Return False
        End If
        If Not Me.Version.Equals(objInfo.Version) Then
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
