' Holds panel-related permanent settings: several setting objects from the Parameter namespace,
' each created as a default instance, plus plain text values for reset, display, language, unit
' and jam-code options. Copy builds a new panel whose object members come from each member's own
' Copy and whose text members are assigned directly, which is enough because .NET strings are
' immutable. Equals checks all thirteen members in declaration order and stops at the first
' difference. It uses each member type's Equals for objects and case-sensitive ordinal comparison
' for text.
Namespace AdminSetting.Permanent
    Public Class CPanel
        'Mode 1 オートリセット機能設定

#Region "Fields"
        Private mySystemAutoReset As New Parameter.CSystemAutoReset
        Private myAutoReset As New Parameter.CAutoReset
        ''' <summary>
        ''' Text settings start as empty text and are never checked against allowed values. Equals
        ''' compares them exactly, so "Off" and "off" differ.
        ''' </summary>
        Private myAdfReset As String = ""
        Private myNextJobReset As New Parameter.CNextJobReset
        Private myAutoClearByUser As String = ""
        Private myInitialMode As New Parameter.CInitialMode
        Private myScanDisplay As New Parameter.CScanDisplay
        Private myFaxDisplay As New Parameter.CFaxDisplay
        Private myJobDisplay As String = ""
        Private myCopyDisplay As String = ""
        Private myLanguage As String = ""
        Private myUnit As String = ""
        ''' <summary>
        ''' The only text member with a non-empty default, "Off", so a fresh panel differs from one
        ''' whose DisplayJamCode was set to "".
        ''' </summary>
        Private myDisplayJamCode As String = COMMON_OFF 'V5.1追加 韓国DISPLAY表示
#End Region

#Region "Const"
        ''' <summary>
        ''' Named text values for Unit; the setter accepts any text, and nothing here checks Unit
        ''' against these.
        ''' </summary>
        Public Const Unit_Metric As String = "Metric"
        Public Const Unit_Inch As String = "Inch"
        Public Const Unit_InchFraction As String = "InchFraction"

        ''' <summary>
        ''' DisplayJamCode starts as COMMON_OFF. Unlike the private pair in COperationLevel, these
        ''' constants are public.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"
#End Region


#Region "Property"
        Public Property SystemAutoReset() As Parameter.CSystemAutoReset
            Get
                Return mySystemAutoReset
            End Get
            Set(ByVal value As Parameter.CSystemAutoReset)
                mySystemAutoReset = value
            End Set
        End Property

        Public Property AutoReset() As Parameter.CAutoReset
            Get
                Return myAutoReset
            End Get
            Set(ByVal value As Parameter.CAutoReset)
                myAutoReset = value
            End Set
        End Property
        Public Property AdfReset() As String
            Get
                Return myAdfReset
            End Get
            Set(ByVal value As String)
                myAdfReset = value
            End Set
        End Property
        Public Property NextJobReset() As Parameter.CNextJobReset
            Get
                Return myNextJobReset
            End Get
            Set(ByVal value As Parameter.CNextJobReset)
                myNextJobReset = value
            End Set
        End Property
        Public Property AutoClearByUser() As String
            Get
                Return myAutoClearByUser
            End Get
            Set(ByVal value As String)
                myAutoClearByUser = value
            End Set
        End Property

        Public Property InitialMode() As Parameter.CInitialMode
            Get
                Return myInitialMode
            End Get
            Set(ByVal value As Parameter.CInitialMode)
                myInitialMode = value
            End Set
        End Property

        Public Property ScanDisplay() As Parameter.CScanDisplay
            Get
                Return myScanDisplay
            End Get
            Set(ByVal value As Parameter.CScanDisplay)
                myScanDisplay = value
            End Set
        End Property

        Public Property FaxDisplay() As Parameter.CFaxDisplay
            Get
                Return myFaxDisplay
            End Get
            Set(ByVal value As Parameter.CFaxDisplay)
                myFaxDisplay = value
            End Set
        End Property


        Public Property JobDisplay() As String
            Get
                Return myJobDisplay
            End Get
            Set(ByVal value As String)
                myJobDisplay = value
            End Set
        End Property

        Public Property CopyDisplay() As String
            Get
                Return myCopyDisplay
            End Get
            Set(ByVal value As String)
                myCopyDisplay = value
            End Set
        End Property

        Public Property Language() As String
            Get
                Return myLanguage
            End Get
            Set(ByVal value As String)
                myLanguage = value
            End Set
        End Property

        Public Property Unit() As String
            Get
                Return myUnit
            End Get
            Set(ByVal value As String)
                myUnit = value
            End Set
        End Property

        Public Property DisplayJamCode() As String
            Get
                Return myDisplayJamCode
            End Get
            Set(ByVal value As String)
                myDisplayJamCode = value
            End Set
        End Property
#End Region

#Region "Method"
        ''' <summary>
        ''' Object members go through their own Copy and text members are assigned directly. A
        ''' member added to the class has to be added here and in Equals, or copies will not carry
        ''' it.
        ''' </summary>
        Public Function Copy() As CPanel
            Dim wkObj As New CPanel
            With wkObj
                .SystemAutoReset = Me.SystemAutoReset.Copy
                .AutoReset = Me.AutoReset.Copy
                .AdfReset = Me.AdfReset
                .NextJobReset = Me.NextJobReset.Copy
                .AutoClearByUser = Me.AutoClearByUser
                .InitialMode = Me.InitialMode.Copy
                .ScanDisplay = Me.ScanDisplay.Copy
                .FaxDisplay = Me.FaxDisplay.Copy
                .JobDisplay = Me.JobDisplay
                .CopyDisplay = Me.CopyDisplay
                .Language = Me.Language
                .Unit = Me.Unit
                .DisplayJamCode = Me.DisplayJamCode
            End With
            Return wkObj
        End Function

        ''' <summary>
        ''' Text comparisons call String.Equals on this instance's value, so this panel's text
        ''' members must be non-Nothing. An argument member that is Nothing simply compares unequal.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPanel) As Boolean
            With objInfo
                ' Parameter objects compare through their own Equals; what counts as equal for
                ' them is decided in those types.
                If Not Me.SystemAutoReset.Equals(.SystemAutoReset) Then
                    Return False
                End If
                If Not Me.AutoReset.Equals(.AutoReset) Then
                    Return False
                End If
                If Not Me.AdfReset.Equals(.AdfReset) Then
                    Return False
                End If
                If Not Me.NextJobReset.Equals(.NextJobReset) Then
                    Return False
                End If
                If Not Me.AutoClearByUser.Equals(.AutoClearByUser) Then
                    Return False
                End If
                If Not Me.InitialMode.Equals(.InitialMode) Then
                    Return False
                End If
                If Not Me.ScanDisplay.Equals(.ScanDisplay) Then
                    Return False
                End If
                If Not Me.FaxDisplay.Equals(.FaxDisplay) Then
                    Return False
                End If
                If Not Me.JobDisplay.Equals(.JobDisplay) Then
                    Return False
                End If
                If Not Me.CopyDisplay.Equals(.CopyDisplay) Then
                    Return False
                End If
                If Not Me.Language.Equals(.Language) Then
                    Return False
                End If
                If Not Me.Unit.Equals(.Unit) Then
                    Return False
                End If
                ' Example: a fresh panel, with DisplayJamCode "Off", compared with one set to "On"
                ' fails here even if every other member matches.
                If Not Me.DisplayJamCode.Equals(.DisplayJamCode) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

    End Class
End Namespace
