Namespace Version
''' <summary>
''' WSdlバージョン情報
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class CWsdlVersion
    'データ名称：Major
    'VADDS名称：Major
    'キー値：メジャーバージョン
    'Edy情報識別子：-
    Private myMajor As New String("")
    ''' <summary>
    ''' データ名称：Major<br/>
    ''' VADDS名称：Major<br/>
    ''' キー値：メジャーバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property Major() As String
        Get
            Return Me.myMajor
        End Get
        Set(value As String)
            Me.myMajor = value
        End Set
    End Property
    'データ名称：Minor
    'VADDS名称：Minor
    'キー値：マイナーバージョン
    'Edy情報識別子：-
    Private myMinor As New String("")
    ''' <summary>
    ''' データ名称：Minor<br/>
    ''' VADDS名称：Minor<br/>
    ''' キー値：マイナーバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property Minor() As String
        Get
            Return Me.myMinor
        End Get
        Set(value As String)
            Me.myMinor = value
        End Set
    End Property

    '''<summary>
    '''コンストラクタ
    '''</summary>
    Public Sub New()
    End Sub

    '''<summary>
    '''コピーメソッド
    '''</summary>
    '''<returns>copyedobject</returns>
    '''<remarks>Copy all properties</remarks>
    Public Function Copy() As CWsdlVersion
        Dim copyed As New CWsdlVersion()
        With copyed
            ' Strings cannot be changed in place, so assigning Major and Minor is enough to keep
            ' the copy independent.
            .Major = Me.Major
            .Minor = Me.Minor
        End With
        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As CWsdlVersion) As Boolean
        With objInfo

            ' Major and Minor are compared as text with ordinal, case-sensitive String.Equals, not
            ' as numbers, so "1" and "01" are unequal. A Nothing argument, or a Nothing Major or
            ' Minor on this side, throws NullReferenceException.
            If Me.Major.Equals(.Major) = False Then

                Return False

            End If

            If Me.Minor.Equals(.Minor) = False Then

                Return False

            End If

        End With

        Return True

    End Function

End Class
End Namespace
