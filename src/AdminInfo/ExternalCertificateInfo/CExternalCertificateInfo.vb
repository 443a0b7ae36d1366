Namespace AdminInfo.ExternalCertificateInfo
    ''' <summary>
    ''' 外部証明書情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.ExternalCertificateInfo")> Public Class CExternalCertificateInfo

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so a new instance is already a complete copy of this one.
        ''' </summary>
        Public Function Copy() As CExternalCertificateInfo
            Return New CExternalCertificateInfo
        End Function

        ''' <summary>
        ''' No fields to compare, so this returns True for any argument, including Nothing, since
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CExternalCertificateInfo) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
