Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' Duplex class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="Duplex")> _
Public Class CDuplex
    'Instance variables
    Private myInstalled As String = ""
    Private myType As String = ""

    ''' <summary>
    ''' Gets / Sets Installation mode.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Installed() As String
        Get
            Return myInstalled
        End Get
        Set(ByVal Value As String)
            myInstalled = Value
        End Set
    End Property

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
    ''' -Installed
    ''' -Type
    ''' </remarks>
    Public Function Copy() As CDuplex
        ' Copy and Equals cover the same two fields. Keep them in step when a field is added.
        Dim objNew As New CDuplex()

        With objNew
            .Installed = Me.Installed
            .Type = Me.Type
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Installed
    ''' -Type
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CDuplex) As Boolean
        ' objInfo, Installed and Type must not be Nothing. Both are compared as raw,
        ' case-sensitive text, so two spellings of one state count as different.
        If Not Me.Installed.Equals(objInfo.Installed) Then
            Return False
        End If
        If Not Me.Type.Equals(objInfo.Type) Then
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
