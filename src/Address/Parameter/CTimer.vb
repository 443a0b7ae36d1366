Namespace Address.Parameter
    ''' <summary>
    ''' タイマー送信
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CTimer

#Region "Fields"

        Private myEnable As String = ""
        ''' <summary>
        ''' Created with the timer so Copy, Equals and SetDefault can reach the hour and minute
        ''' without a null check.
        ''' </summary>
        Private myTimeAccessValue As New CTimeAccessValue

#End Region

#Region "Properties"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property TimeAccessValue() As CTimeAccessValue
            Get
                Return myTimeAccessValue
            End Get
            Set(ByVal value As CTimeAccessValue)
                myTimeAccessValue = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Clones the nested time through CTimeAccessValue.Copy, so changing the copy's Hour or
        ''' Minute leaves this timer untouched.
        ''' </summary>
        Public Function Copy() As CTimer
            Dim Obj As New CTimer
            With Obj
                .Enable = Me.Enable
                .TimeAccessValue = Me.TimeAccessValue.Copy()
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Equal only when Enable matches ordinally and both Hour and Minute match in the nested
        ''' time. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CTimer) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.TimeAccessValue.Equals(.TimeAccessValue) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Clears the nested time in place, so a CTimeAccessValue obtained earlier from
        ''' TimeAccessValue also reads empty Hour and Minute afterwards.
        ''' </summary>
        Public Sub SetDefault()
            myEnable = ""
            myTimeAccessValue.SetDefault()
        End Sub

#End Region

    End Class
End Namespace
