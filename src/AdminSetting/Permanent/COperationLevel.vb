' Holds the operation-lock settings: a protected copy program list, an edit state, and a set of
' lock values kept as text. Most lock texts also have XmlIgnore Boolean views, a lock view and an
' inverted _Permission view, so XML serialization sees only the text, the list and nothing else.
' Those views read the text through CBool and write True or False text back, and their getters
' also store "False" into an empty field, so a read changes the object. Copy duplicates every
' field including the edit state; Equals skips the edit state and compares most locks through
' their Boolean views.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
    Public Class COperationLevel

#Region "Fields"
        ''' <summary>
        ''' Starts as Registered. Copy copies it, Equals ignores it, and it is what IsError and
        ''' IsEdited decide from.
        ''' </summary>
        Private myEditFlag As CEnumDefine.EEditFlag = CEnumDefine.EEditFlag.Registered
        Private myProtectCopyProgramList As New CProtectCopyProgramCollection
        ''' <summary>
        ''' Lock fields start as empty text. The CBool-based views treat empty or Nothing as False
        ''' and replace it with the text "False" on first read; AuthDataRegisterLock instead uses
        ''' On/Off text and stays empty when read.
        ''' </summary>
        Private myMagnificationLock As String = ""
        Private myOverlayLock As String = ""
        Private myAddressLock As String = ""
        Private myDeleteJobLock As String = ""
        Private myPriorityJobChangeLock As String = ""
        Private myDirectEditAddressLock As String = ""
        Private myFromAddressLock As String = ""
        ''' <summary>
        ''' Compared as raw text in Equals; it has no Boolean view in this class.
        ''' </summary>
        Private myFromAddressLock2 As String = ""   '*by 2008.03.04 GCR V4.1 Copy機能改善study ※項目集約時に名称が変わる
        Private myAuthDataRegisterLock As String = ""
#End Region

#Region "Const"
        ''' <summary>
        ''' Text used only by IsAuthDataRegisterLock, where only an exact, case-sensitive "On" reads
        ''' as True.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' While one of these names is stored, only the raw AddressLock text is usable: the Boolean
        ''' views pass the field to CBool, which throws InvalidCastException on such text.
        ''' </summary>
        Public Const AddressLock_Allow As String = "Allow"
        Public Const AddressLock_FixedAdmin As String = "FixedAdminAddr"
        Public Const AddressLock_PriorityUser As String = "PriorityUserAddr"
#End Region

#Region "Property"
        Public Property ProtectCopyProgramList() As CProtectCopyProgramCollection
            Get
                Return myProtectCopyProgramList
            End Get
            Set(ByVal value As CProtectCopyProgramCollection)
                myProtectCopyProgramList = value
            End Set
        End Property

        Public Property MagnificationLock() As String
            Get
                Return myMagnificationLock
            End Get
            Set(ByVal value As String)
                myMagnificationLock = value
            End Set
        End Property
        Public Property OverlayLock() As String
            Get
                Return myOverlayLock
            End Get
            Set(ByVal value As String)
                myOverlayLock = value
            End Set
        End Property

        Public Property AddressLock() As String ' V4.0.2.0②
            Get
                Return myAddressLock
            End Get
            Set(ByVal value As String)
                myAddressLock = value
            End Set
        End Property
        Public Property DeleteJobLock() As String
            Get
                Return myDeleteJobLock
            End Get
            Set(ByVal value As String)
                myDeleteJobLock = value
            End Set
        End Property
        Public Property PriorityJobChangeLock() As String
            Get
                Return myPriorityJobChangeLock
            End Get
            Set(ByVal value As String)
                myPriorityJobChangeLock = value
            End Set
        End Property
        Public Property DirectEditAddressLock() As String
            Get
                Return myDirectEditAddressLock
            End Get
            Set(ByVal value As String)
                myDirectEditAddressLock = value
            End Set
        End Property
        '*by 2008.03.04 GCR V4.1 Copy機能改善study ---start
        Public Property FromAddressLock() As String
            Get
                Return myFromAddressLock
            End Get
            Set(ByVal value As String)
                myFromAddressLock = value
            End Set
        End Property

        Public Property FromAddressLock2() As String
            Get
                Return myFromAddressLock2
            End Get
            Set(ByVal value As String)
                myFromAddressLock2 = value
            End Set
        End Property
        '*by 2008.03.04 GCR V4.1 Copy機能改善study ---end

        Public Property AuthDataRegisterLock() As String
            Get
                Return myAuthDataRegisterLock
            End Get
            Set(ByVal value As String)
                myAuthDataRegisterLock = value
            End Set
        End Property

#End Region


#Region "Method"
        ''' <summary>
        ''' Strings are immutable, so assigning them directly shares nothing that can change; only
        ''' the program list goes through its own Copy. EditFlag is copied as well, so a copy of a
        ''' Modified record still reports IsEdited.
        ''' </summary>
        Public Function Copy() As COperationLevel
            Dim wkObj As New COperationLevel
            With wkObj
                .EditFlag = Me.EditFlag
                .ProtectCopyProgramList = Me.ProtectCopyProgramList.Copy
                .MagnificationLock = Me.MagnificationLock
                .OverlayLock = Me.OverlayLock
                .AddressLock = Me.AddressLock
                .DeleteJobLock = Me.DeleteJobLock
                .PriorityJobChangeLock = Me.PriorityJobChangeLock
                .DirectEditAddressLock = Me.DirectEditAddressLock
                .FromAddressLock = Me.FromAddressLock
                .FromAddressLock2 = Me.FromAddressLock2
                .AuthDataRegisterLock = Me.AuthDataRegisterLock
            End With
            Return wkObj
        End Function

        ''' <summary>
        ''' Compares the program list, then the locks in field order, and returns False at the first
        ''' difference. Locks with a Boolean view are compared after CBool, so "", "False" and "0"
        ''' all match, and "True" matches "1"; as a side effect, empty fields on both objects become
        ''' "False". AddressLock, DirectEditAddressLock and FromAddressLock2 are compared as
        ''' case-sensitive text, so "" and "False" differ there.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COperationLevel) As Boolean
            With objInfo
                If Not Me.ProtectCopyProgramList.Equals(.ProtectCopyProgramList) Then
                    Return False
                End If
                If Not Me.IsMagnificationLock.Equals(.IsMagnificationLock) Then
                    Return False
                End If
                If Not Me.IsOverlayLock.Equals(.IsOverlayLock) Then
                    Return False
                End If
                ' Compared as raw text: AddressLock also holds the named AddressLock_* values, which CBool
                ' cannot read.
                If Not Me.AddressLock.Equals(.AddressLock) Then
                    Return False
                End If
                If Not Me.IsDeleteJobLock.Equals(.IsDeleteJobLock) Then
                    Return False
                End If
                If Not Me.IsPriorityJobChangeLock.Equals(.IsPriorityJobChangeLock) Then
                    Return False
                End If
                ' Raw text comparison, since DirectEditAddressLock has no Boolean view in this
                ' class.
                If Not Me.DirectEditAddressLock.Equals(.DirectEditAddressLock) Then
                    Return False
                End If
                If Not Me.IsFromAddressLock.Equals(.IsFromAddressLock) Then
                    Return False
                End If
                If Not Me.FromAddressLock2.Equals(.FromAddressLock2) Then
                    Return False
                End If
                ' Goes through the On/Off view, so "", "Off" and any text other than "On" all
                ' compare equal.
                If Not Me.IsAuthDataRegisterLock.Equals(.IsAuthDataRegisterLock) Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region

#Region "Property"
        ''' <summary>
        ''' True when the stored text converts to True through CBool. The setter stores the text
        ''' "True" or "False" by implicit conversion of the Boolean.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsPriorityJobChangeLock() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myPriorityJobChangeLock = Nothing OrElse myPriorityJobChangeLock.Length = 0 Then
                    ' Assigning False to a String field stores the text "False", so even a read
                    ' writes to the object; CBool then reads that text back as False.
                    myPriorityJobChangeLock = False
                End If
                Return CBool(myPriorityJobChangeLock)
            End Get
            Set(ByVal value As Boolean)
                myPriorityJobChangeLock = value
            End Set
        End Property

        ''' <summary>
        ''' Inverse view of the same field: reading returns Not CBool of the text, and setting True
        ''' stores "False". Example: a stored "True" reads False here and True through
        ''' IsPriorityJobChangeLock.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsPriorityJobChangeLock_Permission() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myPriorityJobChangeLock = Nothing OrElse myPriorityJobChangeLock.Length = 0 Then
                    myPriorityJobChangeLock = False
                End If
                Return Not CBool(myPriorityJobChangeLock)
            End Get
            Set(ByVal value As Boolean)
                myPriorityJobChangeLock = Not value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern as IsPriorityJobChangeLock, but for DeleteJobLock; the text must be
        ''' readable by CBool, or the getter throws InvalidCastException.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDeleteJobLock() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myDeleteJobLock = Nothing OrElse myDeleteJobLock.Length = 0 Then
                    myDeleteJobLock = False
                End If
                Return CBool(myDeleteJobLock)
            End Get
            Set(ByVal value As Boolean)
                myDeleteJobLock = value
            End Set
        End Property

        ''' <summary>
        ''' Inverted view of DeleteJobLock. Getter and setter both negate, so a value written here
        ''' reads back unchanged.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsDeleteJobLock_Permission() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myDeleteJobLock = Nothing OrElse myDeleteJobLock.Length = 0 Then
                    myDeleteJobLock = False
                End If
                Return Not CBool(myDeleteJobLock)
            End Get
            Set(ByVal value As Boolean)
                myDeleteJobLock = Not value
            End Set
        End Property

        ''' <summary>
        ''' Works only while AddressLock holds CBool-readable text. Setting it overwrites any
        ''' AddressLock_* name with "True" or "False".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAddressLock() As Boolean  ' V4.0.2.0②
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myAddressLock = Nothing OrElse myAddressLock.Length = 0 Then
                    myAddressLock = False
                End If
                Return CBool(myAddressLock)
            End Get
            Set(ByVal value As Boolean)
                myAddressLock = value
            End Set
        End Property


        ''' <summary>
        ''' Inverted view of AddressLock; setting True stores "False" and replaces any AddressLock_*
        ''' name.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAddressLock_Permission() As Boolean   ' V4.0.2.0②
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myAddressLock = Nothing OrElse myAddressLock.Length = 0 Then
                    myAddressLock = False
                End If
                Return Not CBool(myAddressLock)
            End Get
            Set(ByVal value As Boolean)
                myAddressLock = Not value
            End Set
        End Property

        ''' <summary>
        ''' The view Equals uses for MagnificationLock, so an empty field and "False" compare as the
        ''' same.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsMagnificationLock() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myMagnificationLock = Nothing OrElse myMagnificationLock.Length = 0 Then
                    myMagnificationLock = False
                End If
                Return CBool(myMagnificationLock)
            End Get
            Set(ByVal value As Boolean)
                myMagnificationLock = value
            End Set
        End Property
        ''' <summary>
        ''' Shares its field with IsMagnificationLock, so the two always read as opposites once the
        ''' field holds CBool-readable text.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsMagnificationLock_Permission() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myMagnificationLock = Nothing OrElse myMagnificationLock.Length = 0 Then
                    myMagnificationLock = False
                End If
                Return Not CBool(myMagnificationLock)
            End Get
            Set(ByVal value As Boolean)
                myMagnificationLock = Not value
            End Set
        End Property
        ''' <summary>
        ''' The view Equals uses for FromAddressLock; FromAddressLock2 has no such view and is
        ''' compared as raw text.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFromAddressLock() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myFromAddressLock = Nothing OrElse myFromAddressLock.Length = 0 Then
                    myFromAddressLock = False
                End If
                Return CBool(myFromAddressLock)
            End Get
            Set(ByVal value As Boolean)
                myFromAddressLock = value
            End Set
        End Property
        ''' <summary>
        ''' Inverted view of FromAddressLock, with the same empty-field handling.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsFromAddressLock_Permission() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myFromAddressLock = Nothing OrElse myFromAddressLock.Length = 0 Then
                    myFromAddressLock = False
                End If
                Return Not CBool(myFromAddressLock)
            End Get
            Set(ByVal value As Boolean)
                myFromAddressLock = Not value
            End Set
        End Property

        ''' <summary>
        ''' The view Equals uses for OverlayLock, so "" and "False" count as equal.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsOverlayLock() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myOverlayLock = Nothing OrElse myOverlayLock.Length = 0 Then
                    myOverlayLock = False
                End If
                Return CBool(myOverlayLock)
            End Get
            Set(ByVal value As Boolean)
                myOverlayLock = value
            End Set
        End Property
        ''' <summary>
        ''' Inverted view of OverlayLock; it stores "False" into an empty field just as the lock
        ''' view does.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsOverlayLock_Permission() As Boolean
            Get
                'フィールド値がヌルまたは未設定の場合は、Falseを設定し、処理を続ける
                If myOverlayLock = Nothing OrElse myOverlayLock.Length = 0 Then
                    myOverlayLock = False
                End If
                Return Not CBool(myOverlayLock)
            End Get
            Set(ByVal value As Boolean)
                myOverlayLock = Not value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the edit state out of XML, so an object built by XmlSerializer starts
        ''' from the field default, Registered.
        ''' </summary>
        <XmlIgnore()> _
        Public Property EditFlag() As CEnumDefine.EEditFlag
            Get
                Return myEditFlag
            End Get
            Set(ByVal value As CEnumDefine.EEditFlag)
                myEditFlag = value
            End Set
        End Property
#End Region

#Region "Method"
        ''' <summary>
        ''' True only for OnError and OnErrorDuplicate; every other value, including the default
        ''' Registered, is not an error.
        ''' </summary>
        Public Function IsError() As Boolean
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.OnError, _
                     CEnumDefine.EEditFlag.OnErrorDuplicate
                    Return True
                Case Else
                    Return False
            End Select
        End Function
        ''' <summary>
        ''' True only for Modified; OnError and the default Registered both count as unedited.
        ''' </summary>
        Public Function IsEdited() As Boolean
            Select Case myEditFlag
                Case CEnumDefine.EEditFlag.Modified
                    Return True
                Case Else
                    Return False
            End Select
        End Function
#End Region

#Region "Property"


        ''' <summary>
        ''' Unlike the other views, this one uses On/Off text and never calls CBool. Empty or
        ''' Nothing returns False without changing the field, exactly "On" returns True, and any
        ''' other text such as "on" or "True" returns False. The setter writes only "On" or "Off".
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsAuthDataRegisterLock() As Boolean
            Get                             'フィールド値が未設定の場合は、Falseを設定し、処理を続ける
                If myAuthDataRegisterLock = Nothing OrElse myAuthDataRegisterLock.Length = 0 Then
                    Return False
                End If

                If myAuthDataRegisterLock.Equals(COMMON_ON) = True Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myAuthDataRegisterLock = COMMON_ON
                Else
                    myAuthDataRegisterLock = COMMON_OFF
                End If
            End Set
        End Property
#End Region

    End Class
End Namespace
