Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Fax sender setting (CPermanentFax.FaxSender).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CFaxSender

#Region "Methods"

        ''' <summary>
        ''' The constructor is parameterless and public so XmlSerializer can build the object when
        ''' deserializing.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Function Copy() As CFaxSender
            Return New CFaxSender
        End Function

        ''' <summary>
        ''' True for every argument, because no fields exist to tell instances apart.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxSender) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
