Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' プラテン状態情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CPlaten

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so a fresh instance serves as a complete copy.
        ''' </summary>
        Public Function Copy() As CPlaten
            Return New CPlaten
        End Function

        ''' <summary>
        ''' With no fields, this returns True for every argument, including Nothing, since objInfo
        ''' is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPlaten) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
