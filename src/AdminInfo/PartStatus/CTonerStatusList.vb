Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' トナー状態情報一覧
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CTonerStatusList

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no entries or fields, so a new instance is already a complete copy.
        ''' </summary>
        Public Function Copy() As CTonerStatusList
            Return New CTonerStatusList
        End Function

        ''' <summary>
        ''' No data to compare, so this returns True for every argument, including Nothing, because
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTonerStatusList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
