Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' memory class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="Memory")> _
Public Class CMemory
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
    Public Function Copy() As CMemory
        ' Copy and Equals cover the same two fields. A field added to the class must go in both,
        ' or a copy will not equal its source.
        Dim objNew As New CMemory()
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
    Public Overloads Function Equals(ByVal objInfo As CMemory) As Boolean
        ' objInfo, Installed and Capacity must not be Nothing. Capacity is compared as text, not
        ' as a number, so the same size written two ways counts as different.
        If Not Me.Installed.Equals(objInfo.Installed) Then
            Return False
        End If
        If Not Me.Capacity.Equals(objInfo.Capacity) Then
            Return False
        End If
        Return True
    End Function

End Class
End Namespace
