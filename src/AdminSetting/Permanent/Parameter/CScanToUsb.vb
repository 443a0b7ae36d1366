Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Scan to USB (CScan.ScanToUsb).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CScanToUsb

#Region "Fields"

        ''' <summary>
        ''' Starts empty rather than Nothing, so Equals can call Enable.Equals on a fresh instance.
        ''' </summary>
        Private myEnable As String = ""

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

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Strings are immutable in .NET, so passing the same Enable value to the copy is enough. A
        ''' later assignment on either object does not affect the other.
        ''' </summary>
        Public Function Copy() As CScanToUsb
            Dim Obj As New CScanToUsb
            With Obj
                .Enable = Enable
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' String.Equals is ordinal and case-sensitive, so the values "On" and "on" compare
        ''' unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CScanToUsb) As Boolean
            With objInfo
                If Not Enable.Equals(.Enable) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
