Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Summer time setting (CDateTimeSetting.SummerTime).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CSummerTime

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The class has no members, so the copy is a plain new object.
        ''' </summary>
        Public Function Copy() As CSummerTime
            Return New CSummerTime
        End Function

        ''' <summary>
        ''' Returns True whatever is passed, since no state exists to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSummerTime) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
