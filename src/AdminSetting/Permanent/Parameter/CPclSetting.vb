Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' PCL setting (CPrintSetting.PclSetting).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPclSetting

#Region "Methods"

        ''' <summary>
        ''' The constructor is kept public and argument-free for XmlSerializer to instantiate the
        ''' type.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CPclSetting
            Return New CPclSetting
        End Function

        ''' <summary>
        ''' With no fields, the typed comparison returns True every time.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPclSetting) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
