' Holds the Internet fax settings, mostly raw strings plus three child objects, serialized under
' the type name Ifax. The constructor sets every member to a default, so Copy and Equals can call
' through each member on a fresh instance. Copy assigns the strings directly and duplicates the
' children through their own Copy. Equals compares the same eight members in order. Two XmlIgnore
' Boolean properties convert the Enable and ContentTypeAddition strings to and from Boolean.
Imports System.Xml.Serialization
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent

    ''' <summary>
    ''' This XmlType name, not the class name, is what XmlSerializer writes for this type.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Ifax")> _
    Public Class CPermanentIfax
        ''使用可否設定.
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        ''文字セット.
        Public Property CharSet() As String
            Get
                Return myCharSet
            End Get
            Set(ByVal value As String)
                myCharSet = value
            End Set
        End Property

        ''カラー読込最大解像度設定.
        Public Property MaxResolutionSetting() As String
            Get
                Return myMaxResolutionSetting
            End Get
            Set(ByVal value As String)
                myMaxResolutionSetting = value
            End Set
        End Property

        ''MDN/DSN設定.
        Public Property MdnDsn() As CMdnDsn
            Get
                Return myMdnDsn
            End Get
            Set(ByVal value As CMdnDsn)
                myMdnDsn = value
            End Set
        End Property

        ''ファイル容量.
        Public Property FileSize() As String
            Get
                Return myFileSize
            End Get
            Set(ByVal value As String)
                myFileSize = value
            End Set
        End Property

        ''レポート設定.
        Public Property Report() As CIfaxPermanentReport
            Get
                Return myReport
            End Get
            Set(ByVal value As CIfaxPermanentReport)
                myReport = value
            End Set
        End Property

        ''本体受信能力.
        Public Property MachineReceptionAbility() As CIfaxModeCapability
            Get
                Return myMachineReceptionAbility
            End Get
            Set(ByVal value As CIfaxModeCapability)
                myMachineReceptionAbility = value
            End Set
        End Property

        ''コンテンツタイプ付加設定.
        Public Property ContentTypeAddition() As String
            Get
                Return myContentTypeAddition
            End Get
            Set(ByVal value As String)
                myContentTypeAddition = value
            End Set
        End Property

        Public Sub New()
            ' The text False parses with CBool in IsEnable and matches what that property's setter
            ' writes through CStr, so a default instance round-trips unchanged.
            myEnable = "False"
            ' Default character set and resolution come from the public constants below. The
            ' setters do not check values against them, so any string can be stored.
            myCharSet = CharSet_us_ascii
            myMaxResolutionSetting = MaxResolutionSetting_SuperFine
            myMdnDsn = New CMdnDsn()
            ' Held as text, not as a number. Equals compares it as a string, so 0 and 00 count as
            ' different sizes.
            myFileSize = "0"
            myReport = New CIfaxPermanentReport()
            myMachineReceptionAbility = New CIfaxModeCapability()
            myContentTypeAddition = COMMON_OFF
        End Sub

#Region " Copy"
        ''' <summary>
        ''' The children are replaced by the results of their own Copy, while the immutable strings
        ''' are assigned directly. Changes to the result's children therefore do not reach this
        ''' instance.
        ''' </summary>
        Public Overloads Function Copy() As CPermanentIfax
            Dim objResult As New CPermanentIfax
            With objResult
                .Enable = Me.Enable
                .CharSet = Me.CharSet
                .MaxResolutionSetting = Me.MaxResolutionSetting
                .MdnDsn = Me.MdnDsn.Copy()
                .FileSize = Me.FileSize
                .Report = Me.Report.Copy()
                .MachineReceptionAbility = Me.MachineReceptionAbility.Copy()
                .ContentTypeAddition = Me.ContentTypeAddition
            End With

            Return objResult
        End Function

#End Region

#Region " Equals"
        ''' <summary>
        ''' Each string member of Me is compared with the instance String.Equals, which is ordinal
        ''' and case-sensitive, so none may be Nothing. The constructor's defaults meet this, but a
        ''' setter given Nothing does not. objInfo must not be Nothing either. Returns False at the
        ''' first differing member.
        ''' </summary>
        Public Overloads Function Equals(objInfo As CPermanentIfax) As Boolean
            With objInfo
                '使用可否設定.
                If Me.Enable.Equals(.Enable) = False Then
                    Return False
                End If

                '文字セット.
                If Me.CharSet.Equals(.CharSet) = False Then
                    Return False
                End If

                'カラー読込最大解像度設定.
                If Me.MaxResolutionSetting.Equals(.MaxResolutionSetting) = False Then
                    Return False
                End If

                'MDN/DSN設定.
                If Me.MdnDsn.Equals(.MdnDsn) = False Then
                    Return False
                End If

                'ファイル容量.
                If Me.FileSize.Equals(.FileSize) = False Then
                    Return False
                End If

                'レポート設定.
                If Me.Report.Equals(.Report) = False Then
                    Return False
                End If

                '本体受信能力.
                If Me.MachineReceptionAbility.Equals(.MachineReceptionAbility) = False Then
                    Return False
                End If

                'コンテンツタイプ付加設定.
                If Me.ContentTypeAddition.Equals(.ContentTypeAddition) = False Then
                    Return False
                End If
            End With

            Return True
        End Function

#End Region

#Region "Bool要素を有するプロパティ(シリアライズ/比較対象外)"

        ''' <summary>
        ''' CBool accepts True and False in any letter case and maps a numeric string to True when
        ''' nonzero, for example 1 gives True and 0 gives False. Other text, such as On, throws
        ''' InvalidCastException. The setter stores CStr(value), which is True or False.
        ''' </summary>
        <XmlIgnore()> _
        Public Property IsEnable() As Boolean
            Get
                Return CBool(myEnable)
            End Get
            Set(ByVal value As Boolean)
                myEnable = CStr(value)
            End Set
        End Property

        <XmlIgnore()> _
        Public Property IsContentTypeAddition() As Boolean
            Get
                ' Unlike the Boolean views in the Fax class, this getter writes Off back into the
                ' field when it is Nothing or empty. Reading the property can therefore change
                ' what is later serialized and compared.
                If myContentTypeAddition Is Nothing OrElse myContentTypeAddition.Length = 0 Then
                    myContentTypeAddition = COMMON_OFF
                End If
                ' An exact, case-sensitive match, so only On yields True; Off, on or any other
                ' text yields False.
                If myContentTypeAddition.Equals(COMMON_ON) Then
                    Return True
                End If
                Return False
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    myContentTypeAddition = COMMON_ON
                Else
                    myContentTypeAddition = COMMON_OFF
                End If
            End Set
        End Property
#End Region

#Region "定数変数定義"
        Private myEnable As String
        Private myCharSet As String
        Private myMaxResolutionSetting As String
        Private myMdnDsn As CMdnDsn
        Private myFileSize As String
        Private myReport As CIfaxPermanentReport
        Private myMachineReceptionAbility As CIfaxModeCapability
        Private myContentTypeAddition As String

        ''文字セット.
        Public Const CharSet_us_ascii As String = "us_ascii"
        Public Const CharSet_iso_2022_jp As String = "iso_2022_jp"
        Public Const CharSet_iso_8859_1 As String = "iso_8859_1"

        ''カラー読込最大解像度設定.
        Public Const MaxResolutionSetting_SuperFine As String = "SuperFine"
        Public Const MaxResolutionSetting_UltraSuperFine As String = "UltraSuperFine"

        ''' <summary>
        ''' Public here, so code outside the class can use the same On and Off text that
        ''' IsContentTypeAddition writes.
        ''' </summary>
        Public Const COMMON_ON As String = "On"
        Public Const COMMON_OFF As String = "Off"
#End Region
    End Class
End Namespace
