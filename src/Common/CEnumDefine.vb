Namespace Common
    ''' <summary>
    ''' 列挙型の定義
    ''' </summary>
    Public Class CEnumDefine

        ''' <summary>
        ''' 登録データの編集状態
        ''' </summary>
        Public Enum EEditFlag
            ''' <summary>
            ''' Each enum here takes implicit values counted from 0 in declaration order (Registered
            ''' is 0, OnErrorDuplicate is 6), so inserting or moving a member changes the number of
            ''' every member after it.
            ''' </summary>
            Registered
            NotRegistered
            Modified
            Appended
            Deleted
            OnError
            OnErrorDuplicate
        End Enum

        ''' <summary>
        ''' 送信グループ
        ''' </summary>
        Public Enum SendGroupType
            Scan
            Fax
            DoNotCare
        End Enum

        ''' <summary>
        ''' 送信モード
        ''' </summary>
        Public Enum SendModeType
            ''' <summary>
            ''' None is 0, so an unset SendModeType field reads as None; the list ends with
            ''' UniversalSend at 15.
            ''' </summary>
            None
            NotRegistered
            Abbr
            GroupAbbr
            Box
            BoxBody
            BoxFiery
            Email
            Fax
            Ftp
            Smb
            WebDav
            Ifax
            IPAddressFax
            SipFax
            UniversalSend
        End Enum

        ''' <summary>
        ''' 対象機種
        ''' </summary>
        Public Enum TargetModelType
            ''' <summary>
            ''' Monochrome is 0 and therefore the value of an unset TargetModelType field.
            ''' </summary>
            Monochrome
            Color
        End Enum

        ''' <summary>
        ''' 単位系
        ''' </summary>
        Public Enum UnitType
            ''' <summary>
            ''' Metric is 0, so an unset UnitType field reads as Metric.
            ''' </summary>
            Metric
            Inch
            InchFraction
        End Enum

        ''' <summary>
        ''' 仕向け地
        ''' </summary>
        Public Enum MarketAreaType
            ''' <summary>
            ''' Japan is 0, the value an unset MarketAreaType field holds.
            ''' </summary>
            Japan
            NorthAmerica
            Europe
        End Enum

        ''' <summary>
        ''' FLS
        ''' </summary>
        Public Enum FoolsCapType
            ''' <summary>
            ''' Values run from 0, so Fls1 is 0 and Fls6 is 5, one less than the digit in each name.
            ''' </summary>
            Fls1
            Fls2
            Fls3
            Fls4
            Fls5
            Fls6
        End Enum

        ''' <summary>
        ''' FAX仕向け地。CDevice.FaxMarketAreaTbl の添字をそのまま値にするので、同じ順に並べる。
        ''' </summary>
        Public Enum FaxMarketAreaType
            ''' <summary>
            ''' AR is 0 and ZA is 32, thirty-three members in all, kept in alphabetical order.
            ''' </summary>
            AR
            AT
            AU
            BE
            BR
            CA
            CH
            CN
            DE
            DK
            ES
            EU
            FI
            FR
            GB
            HK
            IE
            IT
            JP
            KR
            MY
            NL
            NO
            NZ
            OT
            PL
            PT
            SA
            SE
            SG
            TW
            US
            ZA
        End Enum

    End Class
End Namespace
