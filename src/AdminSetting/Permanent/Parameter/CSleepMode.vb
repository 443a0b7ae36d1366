Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Sleep mode (CPower.SleepMode).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSleepMode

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
        Public Function Copy() As CSleepMode
            Return New CSleepMode
        End Function

        ''' <summary>
        ''' Holds no state, so every comparison returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSleepMode) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
