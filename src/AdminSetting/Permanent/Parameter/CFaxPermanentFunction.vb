Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax functions (CPermanentFax.FunctionInfo, element "Function").
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CFaxPermanentFunction

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer requires a public constructor without parameters to instantiate this type
        ''' while reading XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CFaxPermanentFunction
            Return New CFaxPermanentFunction
        End Function

        ''' <summary>
        ''' This typed overload returns True because there is no state, while calls through an
        ''' Object-typed reference still fall back to reference comparison.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxPermanentFunction) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
