Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' HDD temporary data overwrite (CSecurity.HddTemporaryOverwrite).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CHddTemporaryOverwrite

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer depends on this public parameterless constructor to create the object when
        ''' the XML is read back.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CHddTemporaryOverwrite
            Return New CHddTemporaryOverwrite
        End Function

        ''' <summary>
        ''' No members exist to differ, so the result is True for every call.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHddTemporaryOverwrite) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
