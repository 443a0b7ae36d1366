Namespace Address.Parameter
    ''' <summary>
    ''' インターネットFAX能力設定 (FaxConfiguration.IfaxMode; AddressInfo.IfaxMode is CIfaxMode)
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CFaxIfaxMode

#Region "Fields"

        ''' <summary>
        ''' Created with the object so that Copy, Equals and SetDefault can dereference it directly.
        ''' </summary>
        Private myCapability As New CCapability

#End Region

#Region "Properties"

        Public Property Capability() As CCapability
            Get
                Return myCapability
            End Get
            Set(ByVal value As CCapability)
                myCapability = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Takes Capability from CCapability.Copy rather than sharing the source's reference.
        ''' </summary>
        Public Function Copy() As CFaxIfaxMode
            Dim Obj As New CFaxIfaxMode
            With Obj
                .Capability = Me.Capability.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Returns True exactly when CCapability's Equals reports the two capabilities as matching.
        ''' objInfo and both Capability values must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CFaxIfaxMode) As Boolean
            With objInfo
                If Not Me.Capability.Equals(.Capability) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets the existing CCapability in place instead of replacing it.
        ''' </summary>
        Public Sub SetDefault()
            myCapability.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
