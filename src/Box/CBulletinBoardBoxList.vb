Namespace Box
''' <summary>
''' 掲示板ボックス一覧
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> Public Class CBulletinBoardBoxList

#Region "Methods"

    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor like this one to create instances.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' With no fields to carry, a new instance is the whole copy.
    ''' </summary>
    Public Function Copy() As CBulletinBoardBoxList
        Return New CBulletinBoardBoxList
    End Function

    ''' <summary>
    ''' Nothing is stored to compare, so this returns True.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CBulletinBoardBoxList) As Boolean
        Return True
    End Function

#End Region

End Class
End Namespace
