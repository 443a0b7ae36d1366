Namespace UserAuth.Parameter

  ''' <summary>
  ''' NDS server information (CAuthenticationServerInfo.NdsInfo).
  ''' </summary>
  <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.UserAuth.Parameter")> _
  Public Class CNdsInfo

    ''' <summary>
    ''' Both values start as "" so that Equals can call String.Equals on them. Keep them
    ''' non-Nothing.
    ''' </summary>
    Private myNdsTree As String = ""
    Private myNdsContext As String = ""

#Region "Property"

    Public Property NdsTree() As String
      Get
        Return myNdsTree
      End Get
      Set(ByVal Value As String)
        myNdsTree = Value
      End Set
    End Property

    Public Property NdsContext() As String
      Get
        Return myNdsContext
      End Get
      Set(ByVal Value As String)
        myNdsContext = Value
      End Set
    End Property

#End Region

#Region "Public Method"

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Copies the tree and the context. Both are immutable strings, so the copy does not follow
    ''' later changes.
    ''' </summary>
    Public Function Copy() As CNdsInfo
      Dim ret As New CNdsInfo
      With ret
        .NdsTree = Me.NdsTree
        .NdsContext = Me.NdsContext
      End With
      Return ret
    End Function

    ''' <summary>
    ''' The comparison is ordinal and case-sensitive, so a tree name that differs only in letter
    ''' case gives False. NdsContext is read only when NdsTree matches. objInfo must not be Nothing.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CNdsInfo) As Boolean
      With objInfo
        If Me.NdsTree.Equals(.NdsTree) = False Then Return False
        If Me.NdsContext.Equals(.NdsContext) = False Then Return False
      End With
      Return True
    End Function

#End Region

  End Class

End Namespace
