Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Dial-in setting (CPermanentFax.DialIn).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CDialIn

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs this constructor, because it instantiates the class with no
        ''' arguments before filling it from XML.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CDialIn
            Return New CDialIn
        End Function

        ''' <summary>
        ''' Always True, because there are no members whose values could differ between two
        ''' instances.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDialIn) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
