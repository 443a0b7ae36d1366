' Holds three version items of the device: the MIB version, the implementation version and the
' supported-version list. Each item's field starts as a new instance, so the getters return a
' non-Nothing object until a caller assigns something else. Copy builds a new instance and fills
' it from each item's own Copy, and Equals walks the same three items in the same order. Both
' methods read through every item, so assigning Nothing to a property makes later Copy or Equals
' calls fail.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common

Namespace Version
''' <summary>
''' MIBバージョン情報
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class CMibVersionInf
    'データ名称：Version
    'VADDS名称：Version
    'キー値：リクエストデータ内容
    'Edy情報識別子：-
    Private myVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion()
    ''' <summary>
    ''' データ名称：Version<br/>
    ''' VADDS名称：Version<br/>
    ''' キー値：リクエストデータ内容<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property Version() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion
        Get
            Return Me.myVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion)
            Me.myVersion = value
        End Set
    End Property
    'データ名称：Implement_Version
    'VADDS名称：ImplementVersion
    'キー値：機種依存見積もり_全体
    'Edy情報識別子：-
    Private myImplementVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonImplementVersion
    ''' <summary>
    ''' データ名称：ImplementVersion<br/>
    ''' VADDS名称：ImplementVersion<br/>
    ''' キー値：機種依存見積もり_全体<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property ImplementVersion() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonImplementVersion
        Get
            Return Me.myImplementVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonImplementVersion)
            Me.myImplementVersion = value
        End Set
    End Property
    'データ名称：Support_Version_List
    'VADDS名称：SupportVersionList
    'キー値：対応MIBバージョン
    'Edy情報識別子：-
    Private mySupportVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonSupportVersionList
    ''' <summary>
    ''' データ名称：SupportVersionList<br/>
    ''' VADDS名称：SupportVersionList<br/>
    ''' キー値：対応MIBバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property SupportVersion() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonSupportVersionList
        Get
            Return Me.mySupportVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonSupportVersionList)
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
    Public Function Copy() As CMibVersionInf
        Dim copyed As New CMibVersionInf()
        With copyed
            ' Each property receives the result of the item's own Copy instead of the reference
            ' held here, so how deep the copy goes depends on those Copy methods.
            .Version = Me.Version.Copy
            .ImplementVersion = Me.ImplementVersion.Copy
            .SupportVersion = Me.SupportVersion.Copy
        End With
        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As CMibVersionInf) As Boolean
        ' objInfo must not be Nothing, because every member access inside this With block reads
        ' through it. Items are compared as this instance's item against the other's, in field
        ' order, and the first mismatch returns False without checking the rest.
        With objInfo

            If Me.Version.Equals(.Version) = False Then

                Return False

            End If

            If Me.ImplementVersion.Equals(.ImplementVersion) = False Then

                Return False

            End If

            If Me.SupportVersion.Equals(.SupportVersion) = False Then

                Return False

            End If

        End With

        ' Reached only when all three items matched.
        Return True

    End Function

End Class
End Namespace
