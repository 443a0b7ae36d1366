' Wraps one size-counter settings collection: Copy returns a new CCounter around the collection's
' own Copy, and Equals defers to the collection's Equals.
Namespace AdminSetting.Permanent
Public Class CCounter
    Private mySizeCounterSettingList As New Parameter.CSizeCounterSettingCollection

    Public Property SizeCounterSettingList As Parameter.CSizeCounterSettingCollection
        Get
            Return mySizeCounterSettingList
        End Get
        Set(ByVal Value As Parameter.CSizeCounterSettingCollection)
            mySizeCounterSettingList = Value
        End Set
    End Property

    Public Function Copy() As CCounter
        Dim obj As New CCounter
        With obj
            .SizeCounterSettingList = Me.SizeCounterSettingList.Copy
        End With
        Copy = obj
    End Function

    Public Overloads Function Equals(ByVal objInfo As CCounter) As Boolean
        With objInfo
            ' objInfo and this instance's list are both dereferenced, so neither may be Nothing;
            ' whether order matters is decided by the collection's Equals.
            If (Me.SizeCounterSettingList.Equals(.SizeCounterSettingList) = False) Then Return False
        End With
        Return True
    End Function
End Class
End Namespace
