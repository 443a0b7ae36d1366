Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel fax display (CPanel.FaxDisplay).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CFaxDisplay

#Region "Methods"

        ''' <summary>
        ''' This constructor stays public and parameterless so XmlSerializer can construct the
        ''' object during deserialization.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CFaxDisplay
            Return New CFaxDisplay
        End Function

        ''' <summary>
        ''' There is nothing to compare, so every call returns True, and Copy's result therefore
        ''' equals its source.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxDisplay) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
