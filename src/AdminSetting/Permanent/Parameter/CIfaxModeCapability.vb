Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Internet fax reception ability (CPermanentIfax.MachineReceptionAbility).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CIfaxModeCapability

#Region "Methods"

        ''' <summary>
        ''' A public constructor with no parameters lets XmlSerializer instantiate this class during
        ''' deserialization.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CIfaxModeCapability
            Return New CIfaxModeCapability
        End Function

        ''' <summary>
        ''' The typed overload returns True because no state exists; an Object-typed call uses
        ''' reference equality instead.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CIfaxModeCapability) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
