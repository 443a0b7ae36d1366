Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Weekly timer lunch time (CWeeklyTimer.LunchTime).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CLunchTime

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' A new instance is returned rather than Me, so source and copy are different references
        ''' with identical, empty state.
        ''' </summary>
        Public Function Copy() As CLunchTime
            Return New CLunchTime
        End Function

        ''' <summary>
        ''' Always True, because there is nothing in the class to compare.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLunchTime) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
