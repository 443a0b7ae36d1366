' Pairs an implementation version with a protocol version for one supported OpenAPI entry, and
' both fields start as new instances so the properties are non-Nothing by default. Copy and Equals
' go through the two items in the same order and hand the work to each item's own Copy and Equals.
' The list type in this namespace builds its Copy and Equals from these two methods.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common

Namespace Version
''' <summary>
''' OpenAPI対応バージョン
'''</summary>
''' <remarks></remarks>
<System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.Version")> _
Public Class COpenAPISupportVersion
    'データ名称：Implement_Version
    'VADDS名称：ImplementVersion
    'キー値：機種依存見積もり_プロトコル
    'Edy情報識別子：-
    Private myImplementVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonImplementVersion

    ''' <summary>
    ''' データ名称：ImplementVersion<br/>
    ''' VADDS名称：ImplementVersion<br/>
    ''' キー値：機種依存見積もり_プロトコル<br/>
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
    'データ名称：Protocol_Version
    'VADDS名称：ProtocolVersion
    'キー値：プロトコルバージョン
    'Edy情報識別子：-
    Private myProtocolVersion As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion
    ''' <summary>
    ''' データ名称：ProtocolVersion<br/>
    ''' VADDS名称：ProtocolVersion<br/>
    ''' キー値：プロトコルバージョン<br/>
    ''' Edy情報識別子：-
    '''</summary>
    ''' <remarks>
    '''</remarks>
    Public Property ProtocolVersion() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion
        Get
            Return Me.myProtocolVersion
        End Get
        Set(value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonVersion)
            Me.myProtocolVersion = value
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
    Public Function Copy() As COpenAPISupportVersion
        Dim copyed As New COpenAPISupportVersion()
        With copyed
            ' Assigning through the properties of the fresh instance replaces the default items it
            ' was constructed with, so those defaults are simply discarded.
            .ImplementVersion = Me.ImplementVersion.Copy
            .ProtocolVersion = Me.ProtocolVersion.Copy
        End With
        Return copyed
    End Function

    '''<summary>
    '''比較メソッド
    '''</summary>
    '''<remarks>Compare all properties</remarks>
    Public Function Equals(ByVal objInfo As COpenAPISupportVersion) As Boolean
        ' The argument must not be Nothing. The check stops at the first item that differs, so
        ' ProtocolVersion is compared only when ImplementVersion matches.
        With objInfo

            If Me.ImplementVersion.Equals(.ImplementVersion) = False Then

                Return False

            End If

            If Me.ProtocolVersion.Equals(.ProtocolVersion) = False Then

                Return False

            End If

        End With

        ' Reached only when both items matched.
        Return True

    End Function

End Class
End Namespace
