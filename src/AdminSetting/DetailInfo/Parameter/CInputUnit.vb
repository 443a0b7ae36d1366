Namespace AdminSetting.DetailInfo.Parameter
''' <summary>
''' InputUnit class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="Input")> _
Public Class CInputUnit
    'Instance variables
    Private myTrayList As New CTrayCollection

    ''' <summary>
    ''' Gets / Sets TrayList.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TrayList() As CTrayCollection
        Get
            Return myTrayList
        End Get
        Set(ByVal Value As CTrayCollection)
            myTrayList = Value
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
    ''' -TrayList
    ''' </remarks>
    Public Function Copy() As CInputUnit
        Dim objNew As New CInputUnit()

        With objNew
            ' TrayList must not be Nothing here. It starts as a new CTrayCollection, but its
            ' setter accepts Nothing.
            .TrayList = Me.TrayList.Copy()
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -TrayList
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CInputUnit) As Boolean
        ' Delegates to CTrayCollection.Equals. objInfo and this TrayList must not be Nothing.
        If Not Me.TrayList.Equals(objInfo.TrayList) Then
            Return False
        End If
        Return True
    End Function

End Class
End Namespace
