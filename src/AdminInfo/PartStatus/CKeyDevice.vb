Namespace AdminInfo.PartStatus
    ''' <summary>
    ''' キーデバイス状態情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.PartStatus")> Public Class CKeyDevice

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Carries no fields, so returning a new instance is a complete copy.
        ''' </summary>
        Public Function Copy() As CKeyDevice
            Return New CKeyDevice
        End Function

        ''' <summary>
        ''' With nothing to compare, this returns True for every argument, including Nothing,
        ''' because objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CKeyDevice) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
