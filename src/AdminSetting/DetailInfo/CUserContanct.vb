Namespace AdminSetting.DetailInfo
''' <summary>
''' user contacted information class
''' </summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(TypeName:="UserContact")> _
Public Class CUserContanct
    'Instance variables
    Private myContact As String = ""
    Private myName As String = ""
    Private myLocation As String = ""
    Private myInternalNumber As String = ""

    ''' <summary>
    ''' Gets / Sets Contact.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Contact() As String
        Get
            Return myContact
        End Get
        Set(ByVal Value As String)
            myContact = Value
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
    ''' Gets / Sets Location.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Location() As String
        Get
            Return myLocation
        End Get
        Set(ByVal Value As String)
            myLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' Gets / Sets InternalNumber.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InternalNumber() As String
        Get
            Return myInternalNumber
        End Get
        Set(ByVal Value As String)
            myInternalNumber = Value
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
    ''' -Contact
    ''' -Name
    ''' -Location
    ''' -InternalNumber
    ''' </remarks>
    Public Function Copy() As CUserContanct
        ' Strings are immutable, so sharing them leaves the copy independent of the source.
        Dim objNew As New CUserContanct()

        With objNew
            ' Copy and Equals cover the same four fields. A field added to the class must go in
            ' both, or a fresh copy will compare unequal to its source.
            .Contact = Me.Contact
            .Name = Me.Name
            .Location = Me.Location
            .InternalNumber = Me.InternalNumber
        End With

        Return objNew
    End Function

    ''' <summary>
    ''' Conforms if an equivalent value is had.
    ''' </summary>
    ''' <param name="objInfo">Conparison object</param>
    ''' <returns>Results</returns>
    ''' <remarks>The property that becomes a conparison object is as follows.
    ''' -Contact
    ''' -Name
    ''' -Location
    ''' -InternalNumber
    ''' </remarks>
    Public Overloads Function Equals(ByVal objInfo As CUserContanct) As Boolean
        ' objInfo must not be Nothing, and none of the four strings here may be Nothing. Each
        ' comparison is ordinal and case-sensitive with no trimming, so "Room 1" and "room 1"
        ' differ. The checks stop at the first mismatch.
        If Not Me.Contact.Equals(objInfo.Contact) Then
            Return False
        End If
        If Not Me.Name.Equals(objInfo.Name) Then
            Return False
        End If
        If Not Me.Location.Equals(objInfo.Location) Then
            Return False
        End If
        If Not Me.InternalNumber.Equals(objInfo.InternalNumber) Then
            Return False
        End If

        Return True
    End Function
End Class
End Namespace
