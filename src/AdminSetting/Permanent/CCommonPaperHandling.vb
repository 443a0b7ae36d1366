' Groups the common paper-handling settings: six strings kept exactly as given and four nested
' parameter objects created with the instance. Copy rebuilds a new instance member by member,
' assigning the strings and copying the nested objects through their own Copy. Equals compares the
' same ten members in the same order and returns False at the first difference. A new setting
' needs a field, a property and entries in both Copy and Equals; otherwise copies drop it or
' comparisons ignore it.
Namespace AdminSetting.Permanent
Public Class CCommonPaperHandling

    '''<summary>
    '''AMS(AutoTraySelect)
    '''</summary>
    Private myAutoTraySelect As New Parameter.CAutoTraySelect
    '''<summary>
    ''' トレイ不一致
    '''</summary>
    Private myTrayUnmatch As String = ""

    Private myListPrintTray As String = ""
    Private myReceivePrint As New Parameter.CReceivePrint
    Private myJobOffset As String = ""
    Private myControlPrintJobWhenCopying As String = ""

    '''<summary>
    '''排紙優先設定
    '''</summary>
    Private myOutputTrayPriority As New Parameter.COutputTrayPriority
    ''' <summary>
    ''' The spelling FinisherWaring is shared by the field, the property, Copy and Equals, so a
    ''' rename must touch all of them.
    ''' </summary>
    Private myFinisherWaring As String = ""
    Private myPrintBlankPage As String = ""
    '''<summary>
    '''排紙先設定
    '''</summary>
    Private myBinSetting As New Parameter.CBinSetting

    '''<summary>
    '''AMS(AutoTraySelect)
    '''</summary>
    Public Property AutoTraySelect() As Parameter.CAutoTraySelect
        Get
            Return myAutoTraySelect
        End Get
        Set(ByVal Value As Parameter.CAutoTraySelect)
            myAutoTraySelect = Value
        End Set
    End Property
    '''<summary>
    ''' トレイ不一致
    '''</summary>
    Public Property TrayUnmatch() As String
        Get
            Return myTrayUnmatch
        End Get
        Set(ByVal Value As String)
            myTrayUnmatch = Value
        End Set
    End Property
    Public Property ListPrintTray() As String
        Get
            Return myListPrintTray
        End Get
        Set(ByVal Value As String)
            myListPrintTray = Value
        End Set
    End Property
    Public Property ReceivePrint() As Parameter.CReceivePrint
        Get
            Return myReceivePrint
        End Get
        Set(ByVal Value As Parameter.CReceivePrint)
            myReceivePrint = Value
        End Set
    End Property
    Public Property JobOffset() As String
        Get
            Return myJobOffset
        End Get
        Set(ByVal Value As String)
            myJobOffset = Value
        End Set
    End Property
    Public Property ControlPrintJobWhenCopying() As String
        Get
            Return myControlPrintJobWhenCopying
        End Get
        Set(ByVal Value As String)
            myControlPrintJobWhenCopying = Value
        End Set
    End Property

    '''<summary>
    '''排紙優先設定
    '''</summary>
    Public Property OutputTrayPriority() As Parameter.COutputTrayPriority
        Get
            Return myOutputTrayPriority
        End Get
        Set(ByVal Value As Parameter.COutputTrayPriority)
            myOutputTrayPriority = Value
        End Set
    End Property
    Public Property FinisherWaring() As String
        Get
            Return myFinisherWaring
        End Get
        Set(ByVal Value As String)
            myFinisherWaring = Value
        End Set
    End Property
    Public Property PrintBlankPage() As String
        Get
            Return myPrintBlankPage
        End Get
        Set(ByVal Value As String)
            myPrintBlankPage = Value
        End Set
    End Property

    '''<summary>
    '''排紙先設定
    '''</summary>
    Public Property BinSetting() As Parameter.CBinSetting
        Get
            Return myBinSetting
        End Get
        Set(ByVal Value As Parameter.CBinSetting)
            myBinSetting = Value
        End Set
    End Property

    '''<summary>
    ''' オブジェクトの複製
    '''</summary>
    Public Function Copy() As CCommonPaperHandling
        Dim obj As New CCommonPaperHandling
        With obj
            ' Nested objects go through their own Copy rather than assigning the same reference; a
            ' property set to Nothing beforehand makes this line throw.
            .AutoTraySelect = Me.AutoTraySelect.Copy
            .TrayUnmatch = Me.TrayUnmatch
            .ListPrintTray = Me.ListPrintTray
            .ReceivePrint = Me.ReceivePrint.Copy
            .JobOffset = Me.JobOffset
            .ControlPrintJobWhenCopying = Me.ControlPrintJobWhenCopying
            .OutputTrayPriority = Me.OutputTrayPriority.Copy
            .FinisherWaring = Me.FinisherWaring
            .PrintBlankPage = Me.PrintBlankPage
            .BinSetting = Me.BinSetting.Copy
        End With
        Copy = obj
    End Function

    '''<summary>
    ''' 同一性チェック
    '''</summary>
    Public Overloads Function Equals(ByVal objInfo As CCommonPaperHandling) As Boolean
        With objInfo
            ' String members use ordinal, case-sensitive String.Equals, and nested members use
            ' their own Equals. Neither objInfo nor any member of this instance may be Nothing,
            ' since each is the receiver of a call.
            If (Me.AutoTraySelect.Equals(.AutoTraySelect) = False) Then Return False
            If (Me.TrayUnmatch.Equals(.TrayUnmatch) = False) Then Return False
            If (Me.ListPrintTray.Equals(.ListPrintTray) = False) Then Return False
            If (Me.ReceivePrint.Equals(.ReceivePrint) = False) Then Return False
            If (Me.JobOffset.Equals(.JobOffset) = False) Then Return False
            If (Me.ControlPrintJobWhenCopying.Equals(.ControlPrintJobWhenCopying) = False) Then Return False
            If (Me.OutputTrayPriority.Equals(.OutputTrayPriority) = False) Then Return False
            If (Me.FinisherWaring.Equals(.FinisherWaring) = False) Then Return False
            If (Me.PrintBlankPage.Equals(.PrintBlankPage) = False) Then Return False
            If (Me.BinSetting.Equals(.BinSetting) = False) Then Return False
        End With
        ' Reached only when all ten members matched.
        Return True
    End Function

End Class
End Namespace
