Namespace Box
''' <summary>
''' ボックス情報
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> Public Class CBoxInfo

#Region "Fields"

    ''' <summary>
    ''' Both IDs start empty and CreateInf starts as a new CCreateInf, so Copy and Equals can call
    ''' into every member of a freshly built object.
    ''' </summary>
    Private myBoxID As String = ""
    Private myTrackID As String = ""
    Private myCreateInf As New CCreateInf

#End Region

#Region "Properties"

    Public Property BoxID() As String
        Get
            Return myBoxID
        End Get
        Set(ByVal value As String)
            myBoxID = value
        End Set
    End Property

    Public Property TrackID() As String
        Get
            Return myTrackID
        End Get
        Set(ByVal value As String)
            myTrackID = value
        End Set
    End Property

    Public Property CreateInf() As CCreateInf
        Get
            Return myCreateInf
        End Get
        Set(ByVal value As CCreateInf)
            myCreateInf = value
        End Set
    End Property

#End Region

#Region "Methods"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The ID strings are immutable and can be shared. CreateInf is replaced with CreateInf.Copy(),
    ''' so the copy does not hold this object's CCreateInf reference.
    ''' </summary>
    Public Function Copy() As CBoxInfo
        Dim Obj As New CBoxInfo
        With Obj
            .BoxID = BoxID
            .TrackID = TrackID
            .CreateInf = CreateInf.Copy()
        End With
        Return Obj
    End Function

    ''' <summary>
    ''' Compares BoxID, TrackID and then CreateInf, returning False at the first mismatch. The ID
    ''' checks are ordinal and case-sensitive, so "A1" and "a1" differ.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CBoxInfo) As Boolean
        With objInfo
            If Not BoxID.Equals(.BoxID) Then
                Return False
            End If
            If Not TrackID.Equals(.TrackID) Then
                Return False
            End If
            If Not CreateInf.Equals(.CreateInf) Then
                Return False
            End If
        End With
        Return True
    End Function

#End Region

End Class
End Namespace
