Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Copy programs under protection (COperationLevel.ProtectCopyProgramList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CProtectCopyProgramCollection

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Returns a fresh instance, since this class holds no entries or fields for a copy to
        ''' carry over.
        ''' </summary>
        Public Function Copy() As CProtectCopyProgramCollection
            Return New CProtectCopyProgramCollection
        End Function

        ''' <summary>
        ''' Because no data is stored, every pair of instances is equal and this returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CProtectCopyProgramCollection) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
