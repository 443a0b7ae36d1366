Namespace AdminSetting.DetailInfo
''' <summary>
''' version class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="Version")> _
Public Class CVersion
    'Instance variables
    Private myName As String = ""
    Private myCode As String = ""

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
    ''' Gets / Sets Code.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Code() As String
        Get
            Return myCode
        End Get
        Set(ByVal Value As String)
            myCode = Value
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
    ''' -Name
    ''' -Code
    ''' </remarks>
    Public Function Copy() As CVersion
        ' A field added to the class must be set here as well as compared in Equals, or a copy
        ' will not equal its source.
        Dim objNew As New CVersion()

        With objNew
            .Name = Me.Name
            .Code = Me.Code
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Name
    ''' -Code
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CVersion) As Boolean
        ' objInfo, Name and Code must not be Nothing. Code is compared as text, so values equal as
        ' numbers but written differently, such as "1.0" and "1.00", count as different.
        If Not Me.Name.Equals(objInfo.Name) Then
            Return False
        End If
        If Not Me.Code.Equals(objInfo.Code) Then
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
