Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Low power mode (CPower.LowPower).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CLowPower

#Region "Methods"

        ''' <summary>
        ''' Kept public and argument-free so that XmlSerializer can instantiate the class.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CLowPower
            Return New CLowPower
        End Function

        ''' <summary>
        ''' With no members, any two instances compare equal and this returns True.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CLowPower) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
