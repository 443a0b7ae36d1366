Namespace AdminInfo.ExternalCertificateInfo
    ''' <summary>
    ''' 証明書発行者
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.ExternalCertificateInfo")> Public Class CIssuer

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no state, so returning a fresh instance is a full copy.
        ''' </summary>
        Public Function Copy() As CIssuer
            Return New CIssuer
        End Function

        ''' <summary>
        ''' Has nothing to compare, so this returns True for every argument, Nothing included,
        ''' because objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIssuer) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
