' Wraps the tray setting collection for print tray settings. Copy and Equals delegate entirely to
' the collection's own Copy and Equals, so the collection decides how element order or duplicates
' affect them.
Namespace AdminSetting.Permanent
    Public Class CPaperFeedTray
        '印刷指定用トレイ設定

#Region "Fields"
        Private myTraySettingList As New Parameter.CTraySettingCollection
#End Region

#Region "Property"
        Public Property TraySettingList() As Parameter.CTraySettingCollection
            Get
                Return myTraySettingList
            End Get
            Set(ByVal value As Parameter.CTraySettingCollection)
                myTraySettingList = value
            End Set
        End Property
#End Region

#Region "Method"
        Public Function Copy() As CPaperFeedTray
            Dim wkObj As New CPaperFeedTray
            With wkObj
                .TraySettingList = Me.TraySettingList.Copy
            End With
            Return wkObj
        End Function

        ''' <summary>
        ''' Overloads, not Overrides: comparisons through an Object reference fall back to reference
        ''' equality.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPaperFeedTray) As Boolean
            With objInfo
                If Not Me.TraySettingList.Equals(.TraySettingList) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
