Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Memory reception (CPermanentFax.MemoryReceive).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CMemoryReceive

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer instantiates the class through this public, parameterless constructor when
        ''' reading XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CMemoryReceive
            Return New CMemoryReceive
        End Function

        ''' <summary>
        ''' With no state to inspect, the typed comparison succeeds for every argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CMemoryReceive) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
