Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Weekly timer permission (CWeeklyTimer.Permission).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPermission

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer builds the object with this parameterless constructor, so it must remain
        ''' public.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CPermission
            Return New CPermission
        End Function

        ''' <summary>
        ''' Two instances of a class without fields cannot differ, hence True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPermission) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
