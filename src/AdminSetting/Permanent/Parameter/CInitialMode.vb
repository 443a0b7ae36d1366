Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Panel initial mode (CPanel.InitialMode).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CInitialMode

#Region "Methods"

        ''' <summary>
        ''' The constructor is public with no arguments so XmlSerializer can create instances while
        ''' reading XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CInitialMode
            Return New CInitialMode
        End Function

        ''' <summary>
        ''' True on every call, because the class has no fields.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CInitialMode) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
