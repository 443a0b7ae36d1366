Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Send and receive mode (CPermanentFax.SendReceiveMode).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSendReceiveMode

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no fields to duplicate, so a new instance serves as the copy.
        ''' </summary>
        Public Function Copy() As CSendReceiveMode
            Return New CSendReceiveMode
        End Function

        ''' <summary>
        ''' Every instance is equal to every other because none carry state.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSendReceiveMode) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
