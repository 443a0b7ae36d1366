' Holds the header/footer settings as one stamp list. Copy wraps a new holder around the list's
' own Copy, and Equals leaves the comparison entirely to the list's Equals.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent
    Public Class CHeaderFooterInf
        'HEADER/FOOTER機能設定

#Region "Fields"
        Private myHeaderFooterStampList As New CHeaderFooterStampList
#End Region

#Region "Property"
        Public Property HeaderFooterStampList() As CHeaderFooterStampList
            Get
                Return myHeaderFooterStampList
            End Get
            Set(ByVal value As CHeaderFooterStampList)
                myHeaderFooterStampList = value
            End Set
        End Property
#End Region

#Region "Method"
        ''' <summary>
        ''' The new instance's default list is replaced by whatever the list's Copy returns.
        ''' </summary>
        Public Function Copy() As CHeaderFooterInf
            Dim wkObj As New CHeaderFooterInf
            With wkObj
                .HeaderFooterStampList = Me.HeaderFooterStampList.Copy
            End With

            Return wkObj
        End Function

        ''' <summary>
        ''' This Overloads Equals does not override Object.Equals, so a call through an Object
        ''' reference compares references. objInfo must not be Nothing, because its list is read
        ''' through With.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CHeaderFooterInf) As Boolean
            With objInfo
                If Not Me.HeaderFooterStampList.Equals(.HeaderFooterStampList) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
