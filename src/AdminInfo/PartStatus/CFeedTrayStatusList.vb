Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' 給紙トレイ状態情報一覧
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CFeedTrayStatusList

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no entries or fields, so a new instance already equals this one.
        ''' </summary>
        Public Function Copy() As CFeedTrayStatusList
            Return New CFeedTrayStatusList
        End Function

        ''' <summary>
        ''' No data to compare, so this returns True for every argument, Nothing included, since
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFeedTrayStatusList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
