Namespace Address.Parameter
    ''' <summary>
    ''' ジョブ共通設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CJobCommonConfiguration

#Region "Fields"

        ''' <summary>
        ''' The three children are constructed with the object, so Copy, Equals and SetDefault can
        ''' call into them without checks. Setting one of them to Nothing makes those methods throw.
        ''' </summary>
        Private myJobInfo As New CJobInfo
        Private myColorInfo As New CColorInfo
        Private myImageAdjust As New CImageAdjust

#End Region

#Region "Properties"

        Public Property JobInfo() As CJobInfo
            Get
                Return myJobInfo
            End Get
            Set(ByVal value As CJobInfo)
                myJobInfo = value
            End Set
        End Property

        Public Property ColorInfo() As CColorInfo
            Get
                Return myColorInfo
            End Get
            Set(ByVal value As CColorInfo)
                myColorInfo = value
            End Set
        End Property

        Public Property ImageAdjust() As CImageAdjust
            Get
                Return myImageAdjust
            End Get
            Set(ByVal value As CImageAdjust)
                myImageAdjust = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies each child through its own Copy. CJobInfo and CImageAdjust copy only strings, so
        ''' those two children end up independent of the source.
        ''' </summary>
        Public Function Copy() As CJobCommonConfiguration
            Dim Obj As New CJobCommonConfiguration
            With Obj
                .JobInfo = Me.JobInfo.Copy()
                .ColorInfo = Me.ColorInfo.Copy()
                .ImageAdjust = Me.ImageAdjust.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares job info, then colour, then image adjustment, each with its typed Equals, and
        ''' the first False ends the comparison. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CJobCommonConfiguration) As Boolean
            With objInfo
                If Not Me.JobInfo.Equals(.JobInfo) Then Return False
                If Not Me.ColorInfo.Equals(.ColorInfo) Then Return False
                If Not Me.ImageAdjust.Equals(.ImageAdjust) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Resets the three existing children in place. For CJobInfo and CImageAdjust this means
        ''' every string becomes empty again.
        ''' </summary>
        Public Sub SetDefault()
            myJobInfo.SetDefault()
            myColorInfo.SetDefault()
            myImageAdjust.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
