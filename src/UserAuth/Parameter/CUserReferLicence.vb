Namespace UserAuth.Parameter

  ''' <summary>
  ''' ユーザーの参照権限 (CAuthUserSetting.ReferLicence).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CUserReferLicence

    ''' <summary>
    ''' Both nested settings exist from construction, so Copy and Equals can call into them on a new
    ''' instance straight away.
    ''' </summary>
    Private myReferLevelSetting As New CReferLevelSetting
    Private myReferGroupSetting As New CReferGroupSetting

#Region "Property"

    Public Property ReferLevelSetting() As CReferLevelSetting
      Get
        Return myReferLevelSetting
      End Get
      Set(ByVal Value As CReferLevelSetting)
        myReferLevelSetting = Value
      End Set
    End Property

    Public Property ReferGroupSetting() As CReferGroupSetting
      Get
        Return myReferGroupSetting
      End Get
      Set(ByVal Value As CReferGroupSetting)
        myReferGroupSetting = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Asks each nested setting for its own Copy instead of sharing the reference, so how deep the
    ''' result goes is decided by those Copy methods.
    ''' </summary>
    Public Function Copy() As CUserReferLicence
      Dim ret As New CUserReferLicence
      With ret
        .ReferLevelSetting = Me.ReferLevelSetting.Copy()
        .ReferGroupSetting = Me.ReferGroupSetting.Copy()
      End With
      Return ret
    End Function

    ''' <summary>
    ''' Equal only when both nested settings report equal through their own Equals, with the level
    ''' setting checked first; objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CUserReferLicence) As Boolean
      With objInfo
        If Me.ReferLevelSetting.Equals(.ReferLevelSetting) = False Then Return False
        If Me.ReferGroupSetting.Equals(.ReferGroupSetting) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
