' Wraps a single USB list object: Copy returns a new CBox around that list's own Copy, and Equals
' defers entirely to the list's Equals.
Namespace AdminSetting.Permanent
Public Class CBox
    Private myUsbList As New Parameter.CUsbList

    Public Property UsbList() As Parameter.CUsbList
        Get
            Return myUsbList
        End Get
        Set(ByVal Value As Parameter.CUsbList)
            myUsbList = Value
        End Set
    End Property

    '''<summary>
    '''複製
    '''</summary>
    Public Function Copy() As CBox
        Dim obj As New CBox
        With obj
            .UsbList = Me.UsbList.Copy
        End With
        Copy = obj
    End Function

    '''<summary>
    '''同じ情報を持っているかを確認する
    '''</summary>
    Public Overloads Function Equals(ByVal objInfo As CBox) As Boolean

        With objInfo
            ' objInfo and this instance's UsbList are both dereferenced, so neither may be
            ' Nothing.
            If (Me.UsbList.Equals(.UsbList) = False) Then Return False
        End With

        Return True
    End Function

End Class
End Namespace
