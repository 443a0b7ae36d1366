Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Registered file stamps (CFileListStamp.RegistFileStampList).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CRegistFileStampList

#Region "Methods"

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor like this one to create
        ''' instances.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' There are no fields, so a copy is just a new empty instance.
        ''' </summary>
        Public Function Copy() As CRegistFileStampList
            Return New CRegistFileStampList
        End Function

        ''' <summary>
        ''' With no state to compare, this returns True for every argument.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CRegistFileStampList) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
