Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' A TSI routing entry (item of CTsiCollection, CTsiInf.SetTsiInf): the sender it is registered
    ''' from (an abbreviated number or a group) and the box its faxes go to. An empty one links to nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CTsiSetting

#Region "Fields"

        Private myAbbrNo As String = ""
        Private myGroupAbbrNo As String = ""
        Private myBoxID As String = ""

#End Region

#Region "Properties"

        Public Property AbbrNo() As String
            Get
                Return myAbbrNo
            End Get
            Set(ByVal value As String)
                myAbbrNo = value
            End Set
        End Property

        Public Property GroupAbbrNo() As String
            Get
                Return myGroupAbbrNo
            End Get
            Set(ByVal value As String)
                myGroupAbbrNo = value
            End Set
        End Property

        Public Property BoxID() As String
            Get
                Return myBoxID
            End Get
            Set(ByVal value As String)
                myBoxID = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As CTsiSetting
            Dim Obj As New CTsiSetting
            With Obj
                .AbbrNo = AbbrNo
                .GroupAbbrNo = GroupAbbrNo
                .BoxID = BoxID
            End With
            Return Obj
        End Function

        Public Overloads Function Equals(ByVal objInfo As CTsiSetting) As Boolean
            With objInfo
                If Not AbbrNo.Equals(.AbbrNo) Then
                    Return False
                End If
                If Not GroupAbbrNo.Equals(.GroupAbbrNo) Then
                    Return False
                End If
                If Not BoxID.Equals(.BoxID) Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' True when the TSI of this setting is registered from the given abbreviated number.
        ''' </summary>
        Public Function IsLinkedToAbbr(ByVal abbrNo As String) As Boolean
            Return Not String.IsNullOrEmpty(myAbbrNo) AndAlso myAbbrNo.Equals(abbrNo)
        End Function

        ''' <summary>
        ''' True when the TSI of this setting is registered from the given group.
        ''' </summary>
        Public Function IsLinkedToGroupAbbr(ByVal groupAbbrNo As String) As Boolean
            Return Not String.IsNullOrEmpty(myGroupAbbrNo) AndAlso myGroupAbbrNo.Equals(groupAbbrNo)
        End Function

        ''' <summary>
        ''' True when this setting routes received faxes to the given box.
        ''' </summary>
        Public Function IsLinkedToBox(ByVal boxID As String) As Boolean
            Return Not String.IsNullOrEmpty(myBoxID) AndAlso myBoxID.Equals(boxID)
        End Function

#End Region

    End Class
End Namespace
