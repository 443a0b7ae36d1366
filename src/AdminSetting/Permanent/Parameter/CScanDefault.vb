Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Scan defaults (CScan.ScanDefault).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CScanDefault

#Region "Fields"

        ''' <summary>
        ''' Starts as a new CSendDetailMode, so Copy and Equals can call into it straight after
        ''' construction.
        ''' </summary>
        Private mySendDetailMode As New CSendDetailMode

#End Region

#Region "Properties"

        Public Property SendDetailMode() As CSendDetailMode
            Get
                Return mySendDetailMode
            End Get
            Set(ByVal value As CSendDetailMode)
                mySendDetailMode = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Gives the copy its own CSendDetailMode from SendDetailMode.Copy instead of sharing this
        ''' object's instance, so edits to the copy's nested settings stay in the copy.
        ''' </summary>
        Public Function Copy() As CScanDefault
            Dim Obj As New CScanDefault
            With Obj
                .SendDetailMode = SendDetailMode.Copy
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Equality rests entirely on CSendDetailMode.Equals applied to the two nested values.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CScanDefault) As Boolean
            With objInfo
                If Not SendDetailMode.Equals(.SendDetailMode) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
