' Builds and runs the print queries for three report forms, each reading one fiscal year's rows
' for the current prefecture from its own table: HENY01, HENY02 or HENY051. All three functions
' follow the same path. Each concatenates a SELECT that adds insurer and prefecture names, the
' print-status row, era-text literals and three GENGO lookups, then passes the text and a report
' ID to PrintExec and returns its Boolean result. They read the shared values gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, whose current values are written straight into the SQL
' text, so callers must set them first.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '******************************************
    '1制限目的外（従たる事業者）　データ出力
    '******************************************
    Public Function H01印2_Print() As Boolean
        '成功の場合True
        Dim M_Flg As Boolean = False

        ' The whole query is built as one string by appending fragments. Each appended piece must
        ' keep its leading comma or space, or adjacent tokens run together.
        Dim strSQL As String = ""

        ' Every HENY01 column is aliased with a tb1_ prefix, so the print layout sees these names
        ' rather than the raw column names.
        strSQL = "select "
        strSQL = strSQL & " tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0066 as tb1_H0066"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0124 as tb1_H0124"
        strSQL = strSQL & ",tb1.H0125 as tb1_H0125"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0039 as tb1_H0039" '合計【1件】
        strSQL = strSQL & ",tb1.H0040 as tb1_H0040"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042" '合計【3-(3)-B】件数
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043" '合計【3-(3)-B】延日数
        strSQL = strSQL & ",tb1.H0044 as tb1_H0044" '合計【3-(3)-C】　再掲 うち就労
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL & ",tb1.H0064 as tb1_H0064"
        strSQL = strSQL & ",tb1.H0065 as tb1_H0065"
        strSQL = strSQL & ",tb1.H0038 as tb1_H0038"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL & ",tb1.H0139 as tb1_H0139"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0137 as tb1_H0137"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0136 as tb1_H0136"
        strSQL = strSQL & ",tb1.H0138 as tb1_H0138"
        strSQL = strSQL & ",tb1.H0101_A as tb1_H0101_A"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0160 as tb1_H0160"
        strSQL = strSQL & ",tb1.H0309 as tb1_H0309"
        ' A correlated subquery reads DIV from the insurer master for the row's own TCD and HCD.
        ' Only this report selects it.
        strSQL = strSQL & ",(select DIV from 保険者マスタ where "
        strSQL = strSQL & " TCD=tb1.TCD " '保険者マスタからとるキーを合わせる
        strSQL = strSQL & " and "
        strSQL = strSQL & " HCD=tb1.HCD) as DIV"

        ' Four constant text columns hold what cm.GetWareki returns for the fiscal date moved by
        ' -2, -1, 0 and +1 years, with spaces removed. Each value is placed inside single quotes,
        ' so it appears identically on every row.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' to_char with 'FM000' zero-pads to three digits with no leading blank, so an oldhcd of 5
        ' prints as 005. A null or zero oldhcd fails the test and falls back to hcd.
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" '旧hcdがある場合は旧hcdを表示する
        ' These come from the left-joined status row, so they are null when no 状況F record matches.
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 are era rows found for three different dates: the fiscal date, gﾈﾝｹﾞﾂ
        ' and stuki. Their GENGO and SDATE are passed to the layout.
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"
        Dim stuki As Date
        ' And binds tighter than Or, so the test reads (1..299) Or 0 Or 999. With gﾈﾝｹﾞﾂ
        ' 2020/06/01, insurer 150 gives 2020/03/01 (three months back) and insurer 400 gives
        ' 2020/04/01 (two months back).
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is embedded through VB's default Date-to-string conversion. The GENGO join below
        ' formats it explicitly as yyyyMMdd instead.
        strSQL = strSQL & ",'" & stuki & "' as stuki"


        ' Left joins keep every HENY01 row even when a master or status row is missing, so the
        ' name columns may be null.
        strSQL = strSQL & " from HENY01 as tb1"
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and "
        strSQL = strSQL & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' for the same year, prefecture and insurer are joined.
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO"
        strSQL = strSQL & " and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each GENGO join finds the era whose SDATE..EDATE range contains the given date, compared
        ' as yyyyMMdd text.
        strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' gﾈﾝﾄﾞ is a Date concatenated into a quoted literal, so the comparison depends on how
        ' that Date converts to text.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        strSQL = strSQL & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        ' gikbn1 is written into the SQL as a literal. When it is 0, only the selected insurer's
        ' rows pass. When it is 1, every insurer flagged SEL = 1 in the master passes instead.
        strSQL = strSQL & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and   " & gikbn1.ToString & " = 0)"
        strSQL = strSQL & " or ( (select SEL from 保険者マスタ"
        strSQL = strSQL & " where "
        strSQL = strSQL & " TCD = tb1.TCD "
        strSQL = strSQL & " and "
        strSQL = strSQL & " HCD = tb1.HCD) "
        strSQL = strSQL & " = 1"
        strSQL = strSQL & "  and   " & gikbn1.ToString & "= 1)) "
        strSQL = strSQL & " and "
        ' The range applies on top of both branches. With gikbn1 = 0 and an insurer number outside
        ' 300..887, such as 100, no rows are selected.
        strSQL = strSQL & " tb1.HCD " & "between 300 and 887"

        ' Rows come out in insurer-code order, which is the order PrintExec receives them.
        strSQL = strSQL & " ORDER BY tb1.hcd "
        strSQL = strSQL & ";"

        Try
            ' The result depends only on PrintExec's return value for report ID "H01印2". A False
            ' return leaves M_Flg False.
            If PrintExec("H01印2", strSQL) Then
                M_Flg = True
            End If

        Catch ex As Exception
            ' The report ID is prefixed to the message and the original exception is kept as the
            ' inner exception, so callers see an exception rather than False.
            Throw New Exception("H01印2" & ex.Message, ex)
        End Try

        ' True only when PrintExec reported success.
        Return M_Flg
    End Function

    '******************************************
    '2制限目的外　データ出力
    '******************************************
    Public Function H02印_Print() As Boolean
        '成功の場合True
        Dim M_Flg As Boolean = False

        ' Same construction as H01印2_Print, but over HENY02, with a shorter column list and no DIV
        ' subquery.
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"

        ' These are the same four era-text literals as the first report, for fiscal years -2
        ' through +1.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" '旧hcdがある場合は旧hcdを表示する
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"
        Dim stuki As Date
        ' Same month offset rule as the first report: three months back for insurer 0, 1..299 or
        ' 999, two months back otherwise.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL = strSQL & ",'" & stuki & "' as stuki"
        ' HENY02 is joined to the same masters, status table and era table as the first report.
        strSQL = strSQL & " from HENY02 as tb1"
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and "
        strSQL = strSQL & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO"
        strSQL = strSQL & " and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' When the fiscal date equals 2019/01/01, gm1's era lookup uses the date five months
        ' later, 2019/06/01. H01印2_Print has no such branch, so its gm1 always uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' The gm2 and gm3 lookups are unaffected by the branch above.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        strSQL = strSQL & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        ' This is the same insurer filter as the first report: the single selected insurer when
        ' gikbn1 is 0, or all SEL = 1 insurers when gikbn1 is 1, limited to HCD 300..887.
        strSQL = strSQL & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and   " & gikbn1.ToString & " = 0)"
        strSQL = strSQL & " or ( (select SEL from 保険者マスタ"
        strSQL = strSQL & " where "
        strSQL = strSQL & " TCD = tb1.TCD "
        strSQL = strSQL & " and "
        strSQL = strSQL & " HCD = tb1.HCD) "
        strSQL = strSQL & " = 1"
        strSQL = strSQL & "  and   " & gikbn1.ToString & "= 1)) "
        strSQL = strSQL & " and "
        strSQL = strSQL & " tb1.HCD " & "between 300 and 887"

        strSQL = strSQL & " ORDER BY tb1.hcd "
        strSQL = strSQL & ";"

        Try
            ' Report ID "H02印" selects the layout PrintExec uses. Success is reported only through
            ' its return value.
            If PrintExec("H02印", strSQL) Then
                M_Flg = True
            End If

        Catch ex As Exception

            ' The exception is rethrown with the report ID prefixed and the original kept as the
            ' inner exception.
            Throw New Exception("H02印" & ex.Message, ex)
        End Try

        Return M_Flg

    End Function


    '******************************************
    '4制限目的外　データ出力
    '******************************************
    Public Function H04印_Print() As Boolean
        '成功の場合True
        Dim M_Flg As Boolean = False

        ' Same construction again, over HENY051. The columns run in groups of three per row
        ' number, from H001x through H015x.
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.H0011 as tb1_H0011"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL & ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H0033 as tb1_H0033"
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0063 as tb1_H0063"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0103 as tb1_H0103"
        strSQL = strSQL & ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0153 as tb1_H0153"

        ' These are the same four era-text literals for fiscal years -2 through +1.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd" '旧hcdがある場合は旧hcdを表示する
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        Dim stuki As Date
        ' Same offset rule: insurer 0, 1..299 or 999 goes three months back from gﾈﾝｹﾞﾂ, and any
        ' other insurer goes two months back.
        stuki = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL = strSQL & ",'" & stuki & "' as stuki"

        ' This function reads HENY051, even though the report ID passed below is "H04印".
        strSQL = strSQL & " from HENY051 as tb1"
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and "
        strSQL = strSQL & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO"
        strSQL = strSQL & " and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' As in H02印_Print, a fiscal date of 2019/01/01 moves only the gm1 lookup to 2019/06/01.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        strSQL = strSQL & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " 'UPD NENDO AUTO
        strSQL = strSQL & " and "
        ' This is the same filter as the other two reports, and the same 300..887 limit applies to
        ' both branches.
        strSQL = strSQL & " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL += " and   " & gikbn1.ToString & " = 0)"
        strSQL = strSQL & " or ( (select SEL from 保険者マスタ"
        strSQL = strSQL & " where "
        strSQL = strSQL & " TCD = tb1.TCD "
        strSQL = strSQL & " and "
        strSQL = strSQL & " HCD = tb1.HCD) "
        strSQL = strSQL & " = 1"
        strSQL = strSQL & "  and   " & gikbn1.ToString & "= 1)) "
        strSQL = strSQL & " and "
        strSQL = strSQL & " tb1.HCD " & "between 300 and 887"

        strSQL = strSQL & " ORDER BY tb1.hcd "
        strSQL = strSQL & ";"

        Try
            ' Report ID "H04印" is passed with the finished SQL. The function returns True only if
            ' PrintExec does.
            If PrintExec("H04印", strSQL) Then
                M_Flg = True
            End If

        Catch ex As Exception

            ' The exception is wrapped with the report ID prefix so the caller can tell which of
            ' the three reports failed.
            Throw New Exception("H04印" & ex.Message, ex)
        End Try

        Return M_Flg
    End Function
End Class
