Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' RDS状態情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CRds

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Carries no fields, so a new instance is a full copy.
        ''' </summary>
        Public Function Copy() As CRds
            Return New CRds
        End Function

        ''' <summary>
        ''' Returns True for any argument, Nothing included, because there is nothing to compare and
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CRds) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
