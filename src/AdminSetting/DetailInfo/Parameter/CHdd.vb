Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' hdd class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="Hdd")> _
Public Class CHdd
    'Instance variables
    Private myInstalled As String = ""
    Private myCapacity As String = ""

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
    ''' Gets / Sets Capacity.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Capacity() As String
        Get
            Return myCapacity
        End Get
        Set(ByVal Value As String)
            myCapacity = Value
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
    ''' -Capacity
    ''' </remarks>
    Public Function Copy() As CHdd
        ' Copy and Equals cover the same two fields. Keep them in step when a field is added.
        Dim objNew As New CHdd()

        With objNew
            .Installed = Me.Installed
            .Capacity = Me.Capacity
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
    ''' -Capacity
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CHdd) As Boolean
        ' objInfo, Installed and Capacity must not be Nothing. Installed is compared as raw text,
        ' so two spellings that IsInstalled reads alike still count as different.
        If Not Me.Installed.Equals(objInfo.Installed) Then
            Return False
        End If
        If Not Me.Capacity.Equals(objInfo.Capacity) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Gets / Sets Mode of installation
    ''' </summary>
    ''' <value>Mode of installation</value>
    ''' <returns>Mode of installation</returns>
    ''' <remarks></remarks>
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property IsInstalled() As Boolean
        Get
            ' CBool accepts "True", "False" and numeric text, where zero reads as False. The
            ' initial empty string is not accepted and throws InvalidCastException, so Installed
            ' must be set before this is read.
            Return CBool(myInstalled)
        End Get
        Set(ByVal Value As Boolean)
            ' CStr writes "True" or "False", and CBool reads either back to the same value.
            myInstalled = CStr(Value)
        End Set
    End Property

End Class
End Namespace
