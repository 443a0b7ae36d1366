' Wraps the list of registered file stamps, duplicating it through the list's own Copy and
' comparing two instances by the list's Equals alone.
Namespace AdminSetting.Permanent
Public Class CFileListStamp
    Private myRegistFileStampList As New Parameter.CRegistFileStampList

    'Get/Set list of registered file stamps
    Public Property RegistFileStampList() As Parameter.CRegistFileStampList
        Get
            Return Me.myRegistFileStampList
        End Get
        Set(ByVal Value As Parameter.CRegistFileStampList)
            Me.myRegistFileStampList = Value
        End Set
    End Property

    'Copy function : duplicates the settings
    Public Function Copy() As CFileListStamp
        Dim obj As New CFileListStamp

        With obj
            .RegistFileStampList = Me.RegistFileStampList.Copy
        End With

        Copy = obj
    End Function

    'Equals func : compares the settings
    Public Overloads Function Equals(ByVal objInfo As CFileListStamp) As Boolean
        ' objInfo must be non-Nothing, as must this instance's list, since both are dereferenced;
        ' the result is the list comparison alone.
        Dim obj As CFileListStamp = objInfo
        If Not (Me.RegistFileStampList.Equals(obj.RegistFileStampList)) Then
            Return False
        End If

        Return True
    End Function

End Class
End Namespace
