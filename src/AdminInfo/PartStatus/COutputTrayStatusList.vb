Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' 排紙トレイ状態情報一覧
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class COutputTrayStatusList

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no entries or fields, so a new instance is already a complete copy of this one.
        ''' </summary>
        Public Function Copy() As COutputTrayStatusList
            Return New COutputTrayStatusList
        End Function

        ''' <summary>
        ''' No data to compare, so this returns True for any argument, Nothing included, because
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COutputTrayStatusList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
