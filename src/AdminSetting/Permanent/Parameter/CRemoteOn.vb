Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Remote on setting (CPermanentFax.RemoteOn).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CRemoteOn

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There is nothing to carry over, so a copy is simply a fresh instance.
        ''' </summary>
        Public Function Copy() As CRemoteOn
            Return New CRemoteOn
        End Function

        ''' <summary>
        ''' Holds no fields, so any two instances count as equal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CRemoteOn) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
