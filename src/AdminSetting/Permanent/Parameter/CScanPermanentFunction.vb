Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Scan functions (CScan.ScanFunction, element "Function").
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CScanPermanentFunction

#Region "Fields"

        ''' <summary>
        ''' Starts as a new CRealTwainDefault, so Copy and Equals can call into it on a freshly
        ''' built instance without further setup.
        ''' </summary>
        Private myRealTwainDefault As New CRealTwainDefault

#End Region

#Region "Properties"

        Public Property RealTwainDefault() As CRealTwainDefault
            Get
                Return myRealTwainDefault
            End Get
            Set(ByVal value As CRealTwainDefault)
                myRealTwainDefault = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Sets the copy's RealTwainDefault from RealTwainDefault.Copy rather than assigning this
        ''' object's reference, so the two objects do not share the nested settings object.
        ''' </summary>
        Public Function Copy() As CScanPermanentFunction
            Dim Obj As New CScanPermanentFunction
            With Obj
                .RealTwainDefault = RealTwainDefault.Copy
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' The result is whatever CRealTwainDefault.Equals reports for the two nested values. It is
        ''' the only member checked.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CScanPermanentFunction) As Boolean
            With objInfo
                If Not RealTwainDefault.Equals(.RealTwainDefault) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
