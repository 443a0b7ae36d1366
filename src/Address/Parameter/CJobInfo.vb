Namespace Address.Parameter
    ''' <summary>
    ''' ジョブ情報
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CJobInfo

#Region "Fields"

        ''' <summary>
        ''' Starts empty, so a new CJobInfo and one after SetDefault compare equal.
        ''' </summary>
        Private myJobName As String = ""

#End Region

#Region "Properties"

        Public Property JobName() As String
            Get
                Return myJobName
            End Get
            Set(ByVal value As String)
                myJobName = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Creates a new instance with the same JobName. The string itself is shared, which does no
        ''' harm because strings are immutable.
        ''' </summary>
        Public Function Copy() As CJobInfo
            Dim Obj As New CJobInfo
            With Obj
                .JobName = Me.JobName
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Job names are compared ordinally, so "Scan" and "scan" differ. objInfo must not be
        ''' Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CJobInfo) As Boolean
            With objInfo
                If Not Me.JobName.Equals(.JobName) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myJobName = ""
        End Sub

#End Region

    End Class
End Namespace
