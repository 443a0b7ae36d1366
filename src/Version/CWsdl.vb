'-----------------------------------------------------------------------
'これもキーの形はversion.majorとversion.minor
'概要：WSDLの対応状況を表すクラス
'  enableは「対応している」か「対応していない」の二つを文字列で表す
'-----------------------------------------------------------------------
Namespace Version
''' <summary>
''' WSDLバージョン情報
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class CWsdl
    'データ名称：Enable
    'VADDS名称：Enable
    'キー値：有効/無効
    'Edy情報識別子：-
    Private myEnable As New String("")
    ''' <summary>
    ''' データ名称：Enable<br/>
    ''' VADDS名称：Enable<br/>
    ''' キー値：有効/無効<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property Enable() As String
        Get
            Return Me.myEnable
        End Get
        Set(value As String)
            Me.myEnable = value
        End Set
    End Property
    'データ名称：Version
    'VADDS名称：Version
    'キー値：WSDLバージョン
    'Edy情報識別子：-
    Private myVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.CWsdlVersion
    ''' <summary>
    ''' データ名称：Version<br/>
    ''' VADDS名称：Version<br/>
    ''' キー値：WSDLバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property Version() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.CWsdlVersion
        Get
            Return Me.myVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.CWsdlVersion)
            Me.myVersion = value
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
    Public Function Copy() As CWsdl
        Dim copyed As New CWsdl()
        With copyed
            ' Enable is a String and strings cannot be changed in place, so assigning it is
            ' enough. Version is copied through CWsdlVersion.Copy so the copy has its own
            ' instance.
            .Enable = Me.Enable
            .Version = Me.Version.Copy
        End With
        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As CWsdl) As Boolean
        With objInfo

            ' String.Equals is ordinal and case-sensitive, so a difference in letter case counts
            ' as unequal. Enable set to Nothing on this side throws NullReferenceException, while
            ' on the other side it returns False. A Nothing argument also throws.
            If Me.Enable.Equals(.Enable) = False Then

                Return False

            End If

            If Me.Version.Equals(.Version) = False Then

                Return False

            End If

        End With

        Return True

    End Function

End Class
End Namespace
