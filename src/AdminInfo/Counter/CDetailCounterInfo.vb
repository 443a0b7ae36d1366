' Groups two counter lists, one by size and one by mode, into a single XML-serializable object.
' The constructor creates both lists. Copy builds a new instance holding each list's own Copy.
' Equals compares the by-size list first and then the mode list, and returns False at the first
' difference.
Namespace AdminInfo.Counter
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Counter")> _
    Public Class CDetailCounterInfo

#Region " FIELD "
        ''' <summary>BySizeCounterInfoList</summary>
        ''' <remarks></remarks>
        Private myBySizeCounterInfoList As Parameter.CBySizeCounterInfoList

        ''' <summary>ModeCounterInfoList</summary>
        ''' <remarks></remarks>
        Private myModeCounterInfoList As Parameter.CModeCounterInfoList
#End Region

#Region " PROPERTY "

#Region " Properties "

        ''' <summary>BySizeCounterInfoList</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property BySizeCounterInfoList() As Parameter.CBySizeCounterInfoList
            Get
                Return myBySizeCounterInfoList
            End Get
            Set(ByVal Value As Parameter.CBySizeCounterInfoList)
                myBySizeCounterInfoList = Value
            End Set
        End Property

        ''' <summary>ModeCounterInfoList</summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property ModeCounterInfoList() As Parameter.CModeCounterInfoList
            Get
                Return myModeCounterInfoList
            End Get
            Set(ByVal Value As Parameter.CModeCounterInfoList)
                myModeCounterInfoList = Value
            End Set
        End Property

#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' Both lists start present rather than Nothing, so Copy and Equals can call methods on
        ''' them. XmlSerializer also uses this parameterless constructor before it fills the lists.
        ''' </summary>
        Public Sub New()
            myBySizeCounterInfoList = New Parameter.CBySizeCounterInfoList()
            myModeCounterInfoList = New Parameter.CModeCounterInfoList()
        End Sub

        Public Function Copy() As CDetailCounterInfo

            Dim retObjInfo As CDetailCounterInfo = New CDetailCounterInfo
            With retObjInfo
                ' Each property receives the result of the list's own Copy rather than the same
                ' list reference.
                .BySizeCounterInfoList = Me.BySizeCounterInfoList.Copy()
                .ModeCounterInfoList = Me.ModeCounterInfoList.Copy()
            End With
            Return retObjInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, and neither list on this instance may be Nothing, because
        ''' both are dereferenced here.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CDetailCounterInfo) As Boolean

            With objInfo
                If Me.BySizeCounterInfoList.Equals(.BySizeCounterInfoList) = False Then
                    Return False
                End If
                If Me.ModeCounterInfoList.Equals(.ModeCounterInfoList) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
