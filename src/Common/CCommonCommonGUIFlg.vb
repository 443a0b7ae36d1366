' Holds small groups of related setting values, nearly all kept as strings: GUI flags, create
' conditions, delete flags, a two-axis dimension, two horizontal direction variants, a pair of
' version strings and an obtain condition. Every class follows one pattern: string fields that
' start as the empty string, pass-through properties, a parameterless constructor, a Copy that
' fills a new instance property by property, and a typed Equals that compares field by field and
' stops at the first difference. CCommonObtainCondition alone holds nested objects; it creates two
' CCommonOffsetRange instances in its constructor and hands copying and comparing to them.
' CCommonDimension and CCommonHorizontal also offer SetDefault to return their fields to the
' starting empty strings.
Imports System

Namespace Common
    ''' <summary>
    ''' 情報部 共通GUIフラグ
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceData クラス作成
    ''' </history>
    Public Class CCommonCommonGUIFlg

#Region "Fields"

        ''' <summary>
        ''' Every string field starts as the empty string rather than Nothing. Equals calls
        ''' String.Equals on this instance's values with no null check, so it depends on no caller
        ''' assigning Nothing through a setter.
        ''' </summary>
        Private myUsingCommonGui As String = ""
        Private myShowSaveCheck As String = ""
        Private myUserChecked As String = ""
        Private myTitle As String = ""
        Private myLanguage As String = ""

#End Region

#Region "Properties"

        ''' <summary>
        ''' Each property only stores and returns the text it is given, with no validation, trimming
        ''' or case change. Whatever a caller assigns is exactly what Copy copies and Equals
        ''' compares.
        ''' </summary>
        Public Property UsingCommonGui() As String
            Get
                Return myUsingCommonGui
            End Get
            Set(ByVal value As String)
                myUsingCommonGui = value
            End Set
        End Property

        Public Property ShowSaveCheck() As String
            Get
                Return myShowSaveCheck
            End Get
            Set(ByVal value As String)
                myShowSaveCheck = value
            End Set
        End Property

        Public Property UserChecked() As String
            Get
                Return myUserChecked
            End Get
            Set(ByVal value As String)
                myUserChecked = value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return myTitle
            End Get
            Set(ByVal value As String)
                myTitle = value
            End Set
        End Property

        Public Property Language() As String
            Get
                Return myLanguage
            End Get
            Set(ByVal value As String)
                myLanguage = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonCommonGUIFlg

            ' Copy fills a new instance through its properties. The string instances are shared
            ' with the source, but .NET strings are immutable and a setter only replaces the
            ' reference, so a later change to either object never shows in the other.
            Dim Obj As New CCommonCommonGUIFlg

            With Obj
                .UsingCommonGui = UsingCommonGui
                .ShowSaveCheck = ShowSaveCheck
                .UserChecked = UserChecked
                .Title = Title
                ' A string property added to this class has to be added here and in Equals too.
                ' Without that, copies quietly reset it to the empty string and comparisons ignore
                ' it.
                .Language = Language

            End With

            Return Obj

        End Function

        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonCommonGUIFlg) As Boolean
            ' This typed overload does not override Object.Equals, so code that compares through
            ' Object, such as collection lookups, still uses reference equality. If objInfo is
            ' Nothing, the first member access in this block throws NullReferenceException instead
            ' of returning False.
            With objInfo

                ' String.Equals compares ordinally and case-sensitively, so 'Ja' against 'ja'
                ' returns False. If this side's value is Nothing the call throws; if only the
                ' other side's value is Nothing it returns False.
                If Not UsingCommonGui.Equals(.UsingCommonGui) Then
                    Return False
                End If
                If Not ShowSaveCheck.Equals(.ShowSaveCheck) Then
                    Return False
                End If
                If Not UserChecked.Equals(.UserChecked) Then
                    Return False
                End If
                If Not Title.Equals(.Title) Then
                    Return False
                End If
                If Not Language.Equals(.Language) Then
                    Return False
                End If

            End With

            ' This line is reached only when all five fields matched. Two freshly constructed
            ' instances, with every field empty, therefore compare as equal.
            Return True

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 情報部 作成項目 情報
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceData クラス作成
    ''' </history>
    Public Class CCommonCreateCondition

#Region "Fields"

        ''' <summary>
        ''' This field backs the AutoInfo property. Because the field and property names differ, a
        ''' search for AutoInfo will not find the field.
        ''' </summary>
        Private myAuto As String = ""
        Private myOverWrite As String = ""

#End Region

#Region "Properties"

        Public Property AutoInfo() As String
            Get
                Return myAuto
            End Get
            Set(ByVal value As String)
                myAuto = value
            End Set
        End Property

        Public Property OverWrite() As String
            Get
                Return myOverWrite
            End Get
            Set(ByVal value As String)
                myOverWrite = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonCreateCondition

            Dim Obj As New CCommonCreateCondition

            With Obj
                ' Both values are plain strings. The clone gets the same text, while later setter
                ' calls on either object stay independent.
                .AutoInfo = AutoInfo
                .OverWrite = OverWrite
            End With

            Return Obj

        End Function

        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.10 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonCreateCondition) As Boolean
            With objInfo

                ' AutoInfo is checked first and a mismatch returns at once. For example, 'On'
                ' against 'on' fails the ordinal comparison before OverWrite is looked at.
                If Not AutoInfo.Equals(.AutoInfo) Then
                    Return False
                End If
                If Not OverWrite.Equals(.OverWrite) Then
                    Return False
                End If

            End With

            ' Both fields matched, including the case where both are still the initial empty
            ' string.
            Return True

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 共通   削除フラグ
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceDataクラス新規作成
    ''' </history>
    Public Class CCommonDeleteFlg

#Region "Fields"

        ''' <summary>
        ''' Both flags are free text; nothing here limits them to a set of values. As a result, '1'
        ''' and 'True' are stored and compared as different strings.
        ''' </summary>
        Private myDeleteAll As String = ""
        Private myDeleteNo As String = ""

#End Region

#Region "Properties"

        Public Property DeleteAll() As String
            Get
                Return myDeleteAll
            End Get
            Set(ByVal value As String)
                myDeleteAll = value
            End Set
        End Property

        Public Property DeleteNo() As String
            Get
                Return myDeleteNo
            End Get
            Set(ByVal value As String)
                myDeleteNo = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonDeleteFlg

            Dim Obj As New CCommonDeleteFlg

            With Obj
                ' Only the two strings are carried over, so the clone and the source can be edited
                ' separately from here on.
                .DeleteAll = DeleteAll
                .DeleteNo = DeleteNo
            End With

            Return Obj

        End Function
        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonDeleteFlg) As Boolean
            With objInfo

                ' DeleteAll is compared before DeleteNo, and the first ordinal mismatch ends the
                ' method with False.
                If Not DeleteAll.Equals(.DeleteAll) Then
                    Return False
                End If
                If Not DeleteNo.Equals(.DeleteNo) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 共通      寸法
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceDataクラス新規作成
    ''' </history>
    Public Class CCommonDimension

#Region "Fields"

        ''' <summary>
        ''' X and Y are stored as text, not numbers. Equals therefore treats '10' and '10.0' as
        ''' different even though they describe the same size.
        ''' </summary>
        Private myX As String = ""
        Private myY As String = ""

#End Region

#Region "Properties"

        Public Property X() As String
            Get
                Return myX
            End Get
            Set(ByVal value As String)
                myX = value
            End Set
        End Property

        Public Property Y() As String
            Get
                Return myY
            End Get
            Set(ByVal value As String)
                myY = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonDimension

            Dim Obj As New CCommonDimension

            With Obj
                ' Copying the raw text keeps any formatting the source held, such as leading zeros
                ' or a decimal point, exactly as it was.
                .X = X
                .Y = Y
            End With

            Return Obj

        End Function
        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonDimension) As Boolean
            With objInfo

                ' Worked example: this object holds X='10', Y='20' and the other holds X='10',
                ' Y='20.0'. The X check passes, then the Y check returns False.
                If Not X.Equals(.X) Then
                    Return False
                End If
                If Not Y.Equals(.Y) Then
                    Return False
                End If

            End With

            Return True

        End Function

        ''' <summary>
        ''' 初期値を設定します
        ''' </summary>
        Public Sub SetDefault()
            ' SetDefault writes the fields directly rather than through the properties and
            ' restores the same empty strings the field initializers use. Afterwards, Equals
            ' against a new CCommonDimension returns True.
            myX = ""
            myY = ""
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' 共通       水平方向
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceDataクラス新規作成
    ''' </history>
    Public Class CCommonHorizontal

#Region "Fields"

        ''' <summary>
        ''' All three values are text. Equals compares Enable, Direction and Value as exact ordinal
        ''' strings, in that order.
        ''' </summary>
        Private myEnable As String = ""
        Private myDirection As String = ""
        Private myValue As String = ""

#End Region

#Region "Properties"

        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal value As String)
                myEnable = value
            End Set
        End Property

        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal value As String)
                myDirection = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                myValue = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonHorizontal

            Dim Obj As New CCommonHorizontal

            With Obj
                ' The three assignments mirror the three fields. A field added later has to be
                ' added here too, or the clone resets it to the empty string.
                .Enable = Enable
                .Direction = Direction
                .Value = Value
            End With

            Return Obj

        End Function
        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonHorizontal) As Boolean
            With objInfo

                ' Enable is checked first, so two objects that differ only in Value still pass
                ' this check and the Direction check before returning False.
                If Not Enable.Equals(.Enable) Then
                    Return False
                End If
                If Not Direction.Equals(.Direction) Then
                    Return False
                End If
                If Not Value.Equals(.Value) Then
                    Return False
                End If

            End With

            Return True

        End Function

        ''' <summary>
        ''' 初期値を設定します
        ''' </summary>
        Public Sub SetDefault()
            ' These are the same empty strings the field initializers set, so a reset object
            ' compares equal to a newly constructed CCommonHorizontal.
            myEnable = ""
            myDirection = ""
            myValue = ""
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' 共通       水平方向
    ''' </summary>
    ''' <history>
    ''' 11.03.07 PJT名 DeviceDataクラス新規作成
    ''' </history>
    Public Class CCommonHorizontal2

#Region "Fields"

        ''' <summary>
        ''' This class matches CCommonHorizontal minus the Enable field and minus SetDefault. The
        ''' two are unrelated types, so neither one's Copy or Equals accepts the other.
        ''' </summary>
        Private myDirection As String = ""
        Private myValue As String = ""

#End Region

#Region "Properties"

        Public Property Direction() As String
            Get
                Return myDirection
            End Get
            Set(ByVal value As String)
                myDirection = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return myValue
            End Get
            Set(ByVal value As String)
                myValue = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonHorizontal2

            Dim Obj As New CCommonHorizontal2

            With Obj
                ' Direction and Value are copied as text references; strings are immutable, so the
                ' clone stays independent.
                .Direction = Direction
                .Value = Value
            End With

            Return Obj

        End Function
        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonHorizontal2) As Boolean
            With objInfo

                ' Direction is compared before Value. Both use ordinal String.Equals, which throws
                ' if this side's value was set to Nothing.
                If Not Direction.Equals(.Direction) Then
                    Return False
                End If
                If Not Value.Equals(.Value) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 情報部         Coreバージョン
    ''' </summary>
    ''' <history>
    ''' 11.02.15 PJT名 CoreVersion クラス作成
    ''' </history>
    Public Class CCommonImplementVersion

#Region "Fields"

        ''' <summary>
        ''' Both version values are kept as opaque text. No parsing or numeric ordering happens, so
        ''' '2.0' and '2.00' count as different.
        ''' </summary>
        Private myCore As String = ""
        Private myDeviceCustomize As String = ""

#End Region

#Region "Properties"

        Public Property Core() As String
            Get
                Return myCore
            End Get
            Set(ByVal value As String)
                myCore = value
            End Set
        End Property

        Public Property DeviceCustomize() As String
            Get
                Return myDeviceCustomize
            End Get
            Set(ByVal value As String)
                myDeviceCustomize = value
            End Set
        End Property

#End Region

#Region "Method"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonImplementVersion

            Dim Obj As New CCommonImplementVersion

            With Obj
                ' The clone receives the same two strings. There are no nested objects to copy in
                ' this class.
                .Core = Core
                .DeviceCustomize = DeviceCustomize

            End With

            Return Obj

        End Function
        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonImplementVersion) As Boolean
            With objInfo

                ' Core is compared before DeviceCustomize; the first ordinal mismatch returns
                ' False.
                If Not Core.Equals(.Core) Then
                    Return False
                End If
                If Not DeviceCustomize.Equals(.DeviceCustomize) Then
                    Return False
                End If

            End With

            Return True

        End Function

#End Region

    End Class

    ''' <summary>
    ''' 共通   取得条件
    ''' </summary>
    ''' <history>
    ''' 11.02.10 PJT名 LayoutPage クラス追加
    ''' </history>
    Public Class CCommonObtainCondition

#Region "Fields"

        Private myType As String = ""
        ''' <summary>
        ''' This field has no initializer; the constructor creates it. Copy and Equals call methods
        ''' on it without checks, so setting OffsetRange or IndexRange to Nothing makes those calls
        ''' throw.
        ''' </summary>
        Private myOffsetRange As CCommonOffsetRange
        Private mySpecifiedNo As String = ""
        Private myIndexRange As CCommonOffsetRange

#End Region

#Region "Properties"

        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

        Public Property OffsetRange() As CCommonOffsetRange
            Get
                Return myOffsetRange
            End Get
            Set(ByVal value As CCommonOffsetRange)
                myOffsetRange = value
            End Set
        End Property

        Public Property SpecifiedNo() As String
            Get
                Return mySpecifiedNo
            End Get
            Set(ByVal value As String)
                mySpecifiedNo = value
            End Set
        End Property

        Public Property IndexRange() As CCommonOffsetRange
            Get
                Return myIndexRange
            End Get
            Set(ByVal value As CCommonOffsetRange)
                myIndexRange = value
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 コンストラクタ
        ''' </history>
        Public Sub New()
            ' Both ranges are created here so a new instance is usable by Copy and Equals right
            ' away. Without them, those methods would dereference Nothing.
            myOffsetRange = New CCommonOffsetRange
            myIndexRange = New CCommonOffsetRange
        End Sub
        ''' <summary>
        ''' 複製を作成します
        ''' </summary>
        ''' <returns>複製を返します</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 複製作成メンバ作成
        ''' </history>
        Public Function Copy() As CCommonObtainCondition

            Dim Obj As New CCommonObtainCondition

            With Obj
                .Type = Type
                ' Each nested range goes through CCommonOffsetRange.Copy instead of being assigned
                ' directly. A direct assignment would leave the source and the clone holding the
                ' same range instance, so a change to one range would show through both objects.
                .OffsetRange = OffsetRange.Copy
                .SpecifiedNo = SpecifiedNo
                .IndexRange = IndexRange.Copy
            End With

            Return Obj

        End Function

        ''' <summary>
        ''' 比較をします
        ''' </summary>
        ''' <param name="objInfo">比較対象オブジェクト</param>
        ''' <returns>True=同じ,False=異なる</returns>
        ''' <remarks></remarks>
        ''' <history>
        ''' 11.02.15 PJT名 比較メンバ作成
        ''' </history>
        Public Function Equals(ByVal objInfo As CCommonObtainCondition) As Boolean
            With objInfo


                If Not Type.Equals(.Type) Then
                    Return False
                End If
                ' Range comparison is handed to CCommonOffsetRange.Equals, so that class decides
                ' what counts as equal ranges. The order is Type, OffsetRange, SpecifiedNo, then
                ' IndexRange, and the first mismatch ends the method.
                If Not OffsetRange.Equals(.OffsetRange) Then
                    Return False
                End If
                If Not SpecifiedNo.Equals(.SpecifiedNo) Then
                    Return False
                End If
                If Not IndexRange.Equals(.IndexRange) Then
                    Return False
                End If


            End With

            ' True means both string fields matched ordinally and both nested ranges reported
            ' equal.
            Return True
        End Function

#End Region

    End Class


End Namespace
