' Holds image adjustment settings: a density shift child and three level strings. New fills them
' with a fresh child and empty strings. Copy clones the child through its own Copy and assigns the
' strings directly. Equals compares all four members in order and returns False at the first
' difference.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent

    ''' <summary>
    ''' With no XmlType attribute, XmlSerializer names this type after the class.
    ''' </summary>
    Public Class CPermanentImageAdjust
        ''濃度変更.
        Public Property DensityShift() As CDensityShift
            Get
                Return myDensityShift
            End Get
            Set(ByVal value As CDensityShift)
                myDensityShift = value
            End Set
        End Property

        ''レベル調整.
        Public Property LevelType() As String
            Get
                Return myLevelType
            End Get
            Set(ByVal value As String)
                myLevelType = value
            End Set
        End Property
        Public Property AeLevel() As String
            Get
                Return myAeLevel
            End Get
            Set(ByVal value As String)
                myAeLevel = value
            End Set
        End Property
        Public Property AcsLevel() As String
            Get
                Return myAcsLevel
            End Get
            Set(ByVal value As String)
                myAcsLevel = value
            End Set
        End Property

        Public Sub New()
            myDensityShift = New CDensityShift()
            ' Empty strings rather than Nothing let Equals call the instance String.Equals on a
            ' default-built object. An empty value equals only another empty value, not Nothing.
            myLevelType = ""
            myAeLevel = ""
            myAcsLevel = ""
        End Sub

#Region " Copy"
        Public Overloads Function Copy() As CPermanentImageAdjust
            Dim objResult As New CPermanentImageAdjust
            With objResult
                .DensityShift = Me.DensityShift.Copy()
                .LevelType = Me.LevelType
                .AeLevel = Me.AeLevel
                .AcsLevel = Me.AcsLevel
            End With

            Return objResult
        End Function

#End Region

#Region " Equals"
        ''' <summary>
        ''' objInfo and each member of Me must be non-Nothing. The three level strings compare
        ''' ordinally and case-sensitively, so the same level written in different letter case
        ''' counts as a difference.
        ''' </summary>
        Public Overloads Function Equals(objInfo As CPermanentImageAdjust) As Boolean
            With objInfo
                '濃度変更.
                If Me.DensityShift.Equals(.DensityShift) = False Then
                    Return False
                End If

                'レベル調整.
                If Me.LevelType.Equals(.LevelType) = False Then
                    Return False
                End If
                If Me.AeLevel.Equals(.AeLevel) = False Then
                    Return False
                End If
                If Me.AcsLevel.Equals(.AcsLevel) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#Region "変数定義"
        Private myDensityShift As CDensityShift
        Private myLevelType As String
        Private myAeLevel As String
        Private myAcsLevel As String
#End Region

    End Class

End Namespace
