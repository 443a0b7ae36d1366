Namespace UserAuth.Parameter

  ''' <summary>
  ''' 参照グループ設定 (CUserReferLicence.ReferGroupSetting).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CReferGroupSetting

    Private myEnableReferGroup As String = ""
    ''' <summary>
    ''' The list is created with the field, so ReferGroupList is never Nothing on a new instance,
    ''' and Copy and Equals can call into it. Assigning Nothing through the property removes that
    ''' guarantee.
    ''' </summary>
    Private myReferGroupList As New AdminSetting.Permanent.Parameter.CReferLicenceGroupList

#Region "Property"

    Public Property EnableReferGroup() As String
      Get
        Return myEnableReferGroup
      End Get
      Set(ByVal Value As String)
        myEnableReferGroup = Value
      End Set
    End Property

    Public Property ReferGroupList() As AdminSetting.Permanent.Parameter.CReferLicenceGroupList
      Get
        Return myReferGroupList
      End Get
      Set(ByVal Value As AdminSetting.Permanent.Parameter.CReferLicenceGroupList)
        myReferGroupList = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The flag is shared as an immutable string. The list goes through its own Copy, so how deep
    ''' the copied list goes depends on that type.
    ''' </summary>
    Public Function Copy() As CReferGroupSetting
      Dim ret As New CReferGroupSetting
      With ret
        .EnableReferGroup = Me.EnableReferGroup
        .ReferGroupList = Me.ReferGroupList.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The flag is checked first. The list's Equals runs only when the flags match, and objInfo
    ''' must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CReferGroupSetting) As Boolean
      With objInfo
        If Me.EnableReferGroup.Equals(.EnableReferGroup) = False Then Return False
        If Me.ReferGroupList.Equals(.ReferGroupList) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
