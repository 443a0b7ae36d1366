' Holds TSI settings: an Enable string, a NotExistSpecifiedBox string, a collection of CTsiSetting
' entries, a PrintAfterReceived flag and a second configuration object. The three IsLinked*
' queries scan TsiList in order and return True at the first entry whose own check matches, so
' they answer whether any entry is linked, never which one. Copy and Equals depend on the
' constructor having made every field non-Nothing. IsPrintAfterReceived is a Boolean view over an
' "On"/"Off" string that XML serialization skips.
Imports System

Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter
Namespace AdminSetting.Permanent

    ''' <summary>
    ''' TSIï¿½ï¿½
    ''' </summary>
    ''' <remarks>TSI</remarks>
    Public Class CTsi
        Private myEnable As String
        Private myNotExistSpecifiedBox As String
        Private myTsiList As CTsiCollection
        Private myPrintAfterReceived As String
        Private myTsiConfiguration2 As CTsiConfiguration2
        ''' <summary>
        ''' These constants are used only by IsPrintAfterReceived and are private. Code that sets
        ''' PrintAfterReceived directly must use the literal text "On" for the getter to return
        ''' True.
        ''' </summary>
        Private Const COMMON_ON As String = "On"
        Private Const COMMON_OFF As String = "Off"

        ''' <summary>
        ''' æœ‰åŠ¹/ç„¡åŠ¹
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>Enable</remarks>
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''' <summary>
        ''' æŒ‡å®šãƒœãƒƒã‚¯ã‚¹ç„¡æ™‚ å°åˆ·/ãƒœãƒƒã‚¯ã‚¹æŒ‡å®š
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>NotExistSpecifiedBox</remarks>
        Public Property NotExistSpecifiedBox() As String
            Get
                Return myNotExistSpecifiedBox
            End Get
            Set(ByVal value As String)
                myNotExistSpecifiedBox = value
            End Set
        End Property

        ''' <summary>
        ''' TSIãƒªã‚¹ãƒˆ
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>TsiList</remarks>
        Public Property TsiList() As CTsiCollection
            Get
                Return myTsiList
            End Get
            Set(ByVal value As CTsiCollection)
                myTsiList = value
            End Set
        End Property

        ''' <summary>
        ''' å—ä¿¡å¾Œè‡ªå‹•å°åˆ·
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>PrintAfterReceived</remarks>
        Public Property PrintAfterReceived() As String
            Get
                Return myPrintAfterReceived
            End Get
            Set(ByVal value As String)
                myPrintAfterReceived = value
            End Set
        End Property

        ''' <summary>
        ''' ãƒ†ã‚£ãƒ¼ï¼ã‚¨ãƒ«ï¼ã‚¹ã‚¢ã‚¤è¨­å®šæƒ…å ±2
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        Public Property TsiConfiguration2() As CTsiConfiguration2
            Get
                Return myTsiConfiguration2
            End Get
            Set(ByVal value As CTsiConfiguration2)
                myTsiConfiguration2 = value
            End Set
        End Property

        Public Sub New()
            ' Enable starts as the literal "False", and this class has no Boolean view of it.
            ' NotExistSpecifiedBox and PrintAfterReceived start empty, which IsPrintAfterReceived
            ' reads as False.
            myEnable = "False"
            myNotExistSpecifiedBox = ""
            myTsiList = New CTsiCollection
            myPrintAfterReceived = ""
            myTsiConfiguration2 = New CTsiConfiguration2
        End Sub

        Public Function Copy() As CTsi
            Dim tmpTsi As New CTsi
            With tmpTsi
                .Enable = Me.Enable
                .NotExistSpecifiedBox = Me.NotExistSpecifiedBox
                ' TsiList and TsiConfiguration2 must be non-Nothing, because their Copy is called
                ' unconditionally.
                .TsiList = Me.TsiList.Copy
                .PrintAfterReceived = Me.PrintAfterReceived
                .TsiConfiguration2 = Me.TsiConfiguration2.Copy
            End With

            Return tmpTsi
        End Function

        ''' <summary>
        ''' The three strings are compared ordinally and case-sensitively, and TsiList and
        ''' TsiConfiguration2 are delegated to their own Equals. The method stops at the first
        ''' difference. A Nothing objInfo, or a Nothing field on this instance, throws
        ''' NullReferenceException.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTsi) As Boolean
            With objInfo
                If Enable.Equals(.Enable) = False Then
                    Return False
                End If
                If NotExistSpecifiedBox.Equals(.NotExistSpecifiedBox) = False Then
                    Return False
                End If
                If TsiList.Equals(.TsiList) = False Then
                    Return False
                End If
                If PrintAfterReceived.Equals(.PrintAfterReceived) = False Then
                    Return False
                End If
                If TsiConfiguration2.Equals(.TsiConfiguration2) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        ''' <summary>
        ''' æŒ‡å®šã®çŸ­ç¸®ç•ªå·ã‚»ãƒ³ã‚¿ãƒ¼TSIã§ç™»éŒ²ã•ã‚Œã¦ã„ã‚‹ã‹ã€‚
        ''' </summary>
        ''' <param name="abbrNo">çŸ­ç¸®ç•ªå·</param>
        ''' <returns>TSIã§ç™»éŒ²ã•ã‚Œã¦ã„ã‚‹å ´åˆã€True</returns>
        ''' <remarks>IsLinkedToAbbr</remarks>
        Public Function IsLinkedToAbbr(ByVal abbrNo As String) As Boolean
            ' Each element is cast to CTsiSetting as the loop runs. An empty list returns False
            ' without calling anything, and a Nothing TsiList throws NullReferenceException.
            For Each setting As CTsiSetting In TsiList
                If setting.IsLinkedToAbbr(abbrNo) = True Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' æŒ‡å®šã®çŸ­ç¸®ã‚°ãƒ«ãƒ¼ãƒ—ã§ç™»éŒ²ã•ã‚Œã¦ã„ã‚‹ã‹ã€‚
        ''' </summary>
        ''' <param name="groupAbbrNo"></param>
        ''' <returns>TSIã§ç™»éŒ²ã•ã‚Œã¦ã„ã‚‹å ´åˆã€True</returns>
        ''' <remarks>IsLinkedToGroupAbbr</remarks>
        Public Function IsLinkedToGroupAbbr(ByVal groupAbbrNo As String) As Boolean
            ' Same first-match scan as IsLinkedToAbbr, delegating to each entry's
            ' IsLinkedToGroupAbbr. The argument is passed through unchanged.
            For Each setting As CTsiSetting In TsiList
                If setting.IsLinkedToGroupAbbr(groupAbbrNo) = True Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' æŒ‡å®šã®ãƒœãƒƒã‚¯ã‚¹IDã¸æŒ¯ã‚Šåˆ†ã‘ã¦ã„ã‚‹ã‹ã€‚
        ''' </summary>
        ''' <param name="boxID">ãƒœãƒƒã‚¯ã‚¹ID</param>
        ''' <returns>æŒ¯ã‚Šåˆ†ã‘è¨­å®šã—ã¦ã„ã‚‹å ´åˆã€True</returns>
        ''' <remarks>IsLinkedToBox</remarks>
        Public Function IsLinkedToBox(ByVal boxID As String) As Boolean
            ' Same scan using each entry's IsLinkedToBox. Once one entry matches, the method
            ' returns True and later entries are not consulted.
            For Each setting As CTsiSetting In TsiList
                If setting.IsLinkedToBox(boxID) = True Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' å—ä¿¡å¾Œè‡ªå‹•å°åˆ·
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks>PrintAfterReceived</remarks>
        <Xml.Serialization.XmlIgnore()> _
        Public Property IsPrintAfterReceived() As Boolean
            Get
                ' Nothing or empty reads as False without writing anything back. This differs from
                ' CSecurity's On/Off getters, which store "Off", so reading this property never
                ' changes what Equals compares.
                If myPrintAfterReceived Is Nothing OrElse myPrintAfterReceived.Length = 0 Then
                    Return False
                End If
                ' Only the exact, case-sensitive text "On" gives True. "Off", "on" or any other
                ' text falls through to the final False.
                If myPrintAfterReceived.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' The setter always stores one of the two constants, so after a set the field
                ' holds "On" or "Off" and is never empty.
                If value Then
                    myPrintAfterReceived = COMMON_ON
                Else
                    myPrintAfterReceived = COMMON_OFF
                End If

            End Set
        End Property
    End Class
End Namespace
