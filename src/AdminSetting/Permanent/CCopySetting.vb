' Holds the copy settings as twelve strings and one nested AmsSelect object, none of which is
' parsed or validated here. Copy builds a new instance, assigning the strings directly and calling
' AmsSelect's own Copy. Equals walks the same thirteen members in the same order and returns False
' at the first one that differs. The fields, Copy and Equals must stay in step: a setting left out
' of Copy resets to its empty default in copies, and one left out of Equals is ignored when
' comparing.
Namespace AdminSetting.Permanent
'''<summary>
'''Information of the setting of a copy
'''</summary>
Public Class CCopySetting
    ''' <summary>
    ''' Every string setting starts empty, so two new instances compare equal and a copy of a new
    ''' instance is all empty too.
    ''' </summary>
    Private myAutoSort As String = ""
    Private myMagnification As String = ""
    ''' <summary>
    ''' The spelling A6WithPaostCard is shared by the field, the property, Copy and Equals, so a
    ''' rename has to change all of them.
    ''' </summary>
    Private myA6WithPaostCard As String = ""
    Private mySmallSizeCopy As String = ""
    Private myAutoBooklet As String = ""
    Private myInterSheetTray As String = ""
    Private myPriorityBrankSheetTray As String = ""
    ''' <summary>
    ''' The only nested object. It is created with the instance so Copy and Equals can call into it;
    ''' replacing it with Nothing makes both throw.
    ''' </summary>
    Private myAmsSelect As New Parameter.CAmsSelect

    Private myForceTraySelect As String = ""
    Private myReversePaper As String = ""
    Private myPlatenCopyDirection As String = ""
    Private myValidDigitShiftValue As String = ""
    Private myThreeFoldingSide As String = ""

    '''<summary>
    '''Set/Get AutoSort 
    '''</summary>
    Public Property AutoSort() As String
        Get
            Return myAutoSort
        End Get
        Set(ByVal Value As String)
            myAutoSort = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get Magnification
    '''</summary>
    Public Property Magnification() As String
        Get
            Return myMagnification
        End Get
        Set(ByVal Value As String)
            myMagnification = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get A6WithPostCard
    '''</summary>
    Public Property A6WithPaostCard() As String
        Get
            Return myA6WithPaostCard
        End Get
        Set(ByVal Value As String)
            myA6WithPaostCard = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get SmallSizeCopy 
    '''</summary>
    Public Property SmallSizeCopy() As String
        Get
            Return mySmallSizeCopy
        End Get
        Set(ByVal Value As String)
            mySmallSizeCopy = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get AutoBooklet
    '''</summary>
    Public Property AutoBooklet() As String
        Get
            Return myAutoBooklet
        End Get
        Set(ByVal Value As String)
            myAutoBooklet = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get InterSheetTray
    '''</summary>
    Public Property InterSheetTray() As String
        Get
            Return myInterSheetTray
        End Get
        Set(ByVal Value As String)
            myInterSheetTray = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get PriorityBrankSheetTray
    '''</summary>
    Public Property PriorityBrankSheetTray() As String
        Get
            Return myPriorityBrankSheetTray
        End Get
        Set(ByVal Value As String)
            myPriorityBrankSheetTray = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get AmsSelect
    '''</summary>
    Public Property AmsSelect() As Parameter.CAmsSelect
        Get
            Return myAmsSelect
        End Get
        Set(ByVal Value As Parameter.CAmsSelect)
            myAmsSelect = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ForceTraySelect
    '''</summary>
    Public Property ForceTraySelect() As String
        Get
            Return myForceTraySelect
        End Get
        Set(ByVal Value As String)
            myForceTraySelect = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ReversePaper
    '''</summary>
    Public Property ReversePaper() As String
        Get
            Return myReversePaper
        End Get
        Set(ByVal Value As String)
            myReversePaper = Value
        End Set
    End Property

    '''<summary>
    '''     Set/Get PlatenCopyDirection
    ''' </summary>
    Public Property PlatenCopyDirection() As String
        Get
            Return myPlatenCopyDirection
        End Get
        Set(ByVal Value As String)
            myPlatenCopyDirection = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ValidDigitShiftValue
    '''</summary>
    Public Property ValidDigitShiftValue() As String
        Get
            ' Held as text like the rest, and Equals compares the text, so "5" and "05" count as
            ' different.
            Return myValidDigitShiftValue
        End Get
        Set(ByVal Value As String)
            myValidDigitShiftValue = Value
        End Set
    End Property

    '''<summary>
    '''Set/Get ThreeFoldingSide
    '''</summary>
    Public Property ThreeFoldingSide() As String
        Get
            Return myThreeFoldingSide
        End Get
        Set(ByVal Value As String)
            myThreeFoldingSide = Value
        End Set
    End Property

    '---------------------------------------------------------------------------
    '	Copy the settings 
    '---------------------------------------------------------------------------
    Public Function Copy() As CCopySetting
        Dim objCopy As New CCopySetting

        With objCopy
            ' Strings are assigned directly, which is enough because .NET strings cannot be
            ' changed in place.
            .AutoSort = Me.AutoSort
            .Magnification = Me.Magnification
            .A6WithPaostCard = Me.A6WithPaostCard
            .SmallSizeCopy = Me.SmallSizeCopy
            .AutoBooklet = Me.AutoBooklet
            .InterSheetTray = Me.InterSheetTray
            .PriorityBrankSheetTray = Me.PriorityBrankSheetTray
            ' AmsSelect alone goes through its own Copy instead of sharing the reference.
            .AmsSelect = Me.AmsSelect.Copy
            .ForceTraySelect = Me.ForceTraySelect
            .ReversePaper = Me.ReversePaper
            .PlatenCopyDirection = Me.PlatenCopyDirection
            .ValidDigitShiftValue = Me.ValidDigitShiftValue
            .ThreeFoldingSide = Me.ThreeFoldingSide
        End With

        Return objCopy
    End Function

    '---------------------------------------------------------------------------
    '	Compare value of each element between current object and setting object
    '	return) setting object and current object, True  : be identical, False : be different
    '---------------------------------------------------------------------------
    Public Overloads Function Equals(ByVal objInfo As CCopySetting) As Boolean
        With objInfo
            ' Each string is compared ordinally and case-sensitively; for instance "On" against
            ' "on" makes the result False. This instance's strings must not be Nothing because
            ' each is the receiver of Equals, while a Nothing member on objInfo just yields False.
            If (Me.AutoSort.Equals(.AutoSort) = False) Then Return False
            If (Me.Magnification.Equals(.Magnification) = False) Then Return False
            If (Me.A6WithPaostCard.Equals(.A6WithPaostCard) = False) Then Return False
            If (Me.SmallSizeCopy.Equals(.SmallSizeCopy) = False) Then Return False
            If (Me.AutoBooklet.Equals(.AutoBooklet) = False) Then Return False
            If (Me.InterSheetTray.Equals(.InterSheetTray) = False) Then Return False
            If (Me.PriorityBrankSheetTray.Equals(.PriorityBrankSheetTray) = False) Then Return False
            ' The nested object is compared by its own Equals, so what counts as equal there is
            ' decided by that class.
            If (Me.AmsSelect.Equals(.AmsSelect) = False) Then Return False
            If (Me.ForceTraySelect.Equals(.ForceTraySelect) = False) Then Return False
            If (Me.ReversePaper.Equals(.ReversePaper) = False) Then Return False
            If (Me.PlatenCopyDirection.Equals(.PlatenCopyDirection) = False) Then Return False
            If (Me.ValidDigitShiftValue.Equals(.ValidDigitShiftValue) = False) Then Return False
            If (Me.ThreeFoldingSide.Equals(.ThreeFoldingSide) = False) Then Return False
        End With

        ' Reached only when all thirteen members matched.
        Return True
    End Function

End Class
End Namespace
