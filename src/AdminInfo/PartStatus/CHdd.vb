Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' HDD状態情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CHdd

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so a fresh instance is a full copy.
        ''' </summary>
        Public Function Copy() As CHdd
            Return New CHdd
        End Function

        ''' <summary>
        ''' Returns True for any argument, Nothing included, because there are no fields and objInfo
        ''' is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHdd) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
