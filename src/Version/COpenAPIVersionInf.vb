' Wraps the list of supported OpenAPI versions in a single property whose field starts as an empty
' list. Copy and Equals pass straight to the list's own Copy and Equals, so entries are copied and
' compared one by one in list order.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common

Namespace Version
''' <summary>
''' OpenAPIバージョン情報
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class COpenAPIVersionInf
    'データ名称：Support_Version_List
    'VADDS名称：SupportVersionList
    'キー値：対応OpenAPIバージョン
    'Edy情報識別子：-
    Private mySupportVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.COpenAPISupportVersionList
    ''' <summary>
    ''' データ名称：SupportVersionList<br/>
    ''' VADDS名称：SupportVersionList<br/>
    ''' キー値：対応OpenAPIバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property SupportVersion() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.COpenAPISupportVersionList
        Get
            Return Me.mySupportVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Version.COpenAPISupportVersionList)
            Me.mySupportVersion = value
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
    Public Function Copy() As COpenAPIVersionInf
        Dim copyed As New COpenAPIVersionInf()
        With copyed
            ' The new instance gets the list's Copy, which is a separate list object filled with
            ' copies of each entry, not the list held here.
            .SupportVersion = Me.SupportVersion.Copy
        End With
        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As COpenAPIVersionInf) As Boolean
        ' objInfo must not be Nothing. The list's Equals returns False when the other list is
        ' Nothing or has a different count.
        With objInfo

            If Me.SupportVersion.Equals(.SupportVersion) = False Then

                Return False

            End If

        End With

        Return True

    End Function

End Class
End Namespace
