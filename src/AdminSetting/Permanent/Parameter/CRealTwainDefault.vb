Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' TWAIN scan defaults (CScanPermanentFunction.RealTwainDefault).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CRealTwainDefault

#Region "Fields"

        ''' <summary>
        ''' Starts as an empty string, so two freshly built objects compare equal and String.Equals
        ''' always has a non-Nothing value to call on.
        ''' </summary>
        Private myPanelLockTimeOut As String = ""

#End Region

#Region "Properties"

        Public Property PanelLockTimeOut() As String
            Get
                Return myPanelLockTimeOut
            End Get
            Set(ByVal value As String)
                myPanelLockTimeOut = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The single string value is shared with the copy; because String is immutable, the two
        ''' objects stay independent.
        ''' </summary>
        Public Function Copy() As CRealTwainDefault
            Dim Obj As New CRealTwainDefault
            With Obj
                .PanelLockTimeOut = PanelLockTimeOut
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' The comparison is ordinal, so "30" and " 30" differ and give False; passing Nothing
        ''' throws when .PanelLockTimeOut is read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CRealTwainDefault) As Boolean
            With objInfo
                If Not PanelLockTimeOut.Equals(.PanelLockTimeOut) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
