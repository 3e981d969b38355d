' Builds a SQL SELECT for each of four reports and passes it, with a report key, to PrintExec,
' which produces the output. Every function follows the same path. It appends the column list,
' era-label literals and a computed start date `stuki`, then joins master, status and GENGO era
' rows, then filters on `gﾈﾝﾄﾞ` and `gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ`, and finally calls PrintExec inside a Try
' that rewraps any exception. The shared inputs `gﾈﾝﾄﾞ`, `gﾈﾝｹﾞﾂ`, `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ`, `gikbn1` and
' `cm` are only read here, so callers must assign them before calling any of these functions.
' `H12印_Print` reads HENY13 and also filters on HCD, while the three HB functions differ from one
' another only in their table pair and report key.
Imports System
Imports System.Web
Imports System.Web.UI
Imports Microsoft.Reporting.WebForms
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports OtherFunctions
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

' 2023.3.10-----------------------------------------------------------------------
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page


#Region "帳票印刷"

    '-----------------------------------------------------------------------
    '　　　　Ｈ１２帳票出力
    '-----------------------------------------------------------------------
    Public Function H12印_Print() As Boolean

        ' Stays False unless PrintExec returns True, so a False from PrintExec reaches the caller
        ' as False, while an exception never returns a value at all.
        Dim res As Boolean = False                          '返り値
        Dim strSQL As String = ""                           'SQL文

        '〈ＳＱＬ文の編集〉
        strSQL = "select "
        ' Every column is aliased as table prefix plus name, so that same-named columns such as
        ' TNM in hm1 and tm1 remain distinct in the result set.
        strSQL &= " tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0021 as tb1_H0021"
        strSQL &= ",tb1.H0023 as tb1_H0023"
        strSQL &= ",tb1.H0031 as tb1_H0031"
        strSQL &= ",tb1.H0033 as tb1_H0033"
        strSQL &= ",tb1.H0041 as tb1_H0041"
        strSQL &= ",tb1.H0042 as tb1_H0042"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0055 as tb1_H0055"
        strSQL &= ",tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0062 as tb1_H0062"
        strSQL &= ",tb1.H0065 as tb1_H0065"
        strSQL &= ",tb1.H0081 as tb1_H0081"
        strSQL &= ",tb1.H0082 as tb1_H0082"
        strSQL &= ",tb1.H0091 as tb1_H0091"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0095 as tb1_H0095"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.H0121 as tb1_H0121"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0131 as tb1_H0131"
        strSQL &= ",tb1.H0132 as tb1_H0132"
        strSQL &= ",tb1.H0141 as tb1_H0141"
        strSQL &= ",tb1.H0142 as tb1_H0142"
        strSQL &= ",tb1.H0145 as tb1_H0145"
        strSQL &= ",tb1.H0151 as tb1_H0151"
        strSQL &= ",tb1.H0152 as tb1_H0152"
        strSQL &= ",tb1.H0171 as tb1_H0171"
        strSQL &= ",tb1.H0172 as tb1_H0172"
        strSQL &= ",tb1.H0175 as tb1_H0175"
        strSQL &= ",tb1.H0211 as tb1_H0211"
        strSQL &= ",tb1.H0212 as tb1_H0212"
        strSQL &= ",tb1.H0224 as tb1_H0224"
        strSQL &= ",tb1.H0214 as tb1_H0214"
        strSQL &= ",tb1.H0216 as tb1_H0216"
        strSQL &= ",tb1.H0218 as tb1_H0218"
        strSQL &= ",tb1.H0223 as tb1_H0223"
        strSQL &= ",tb1.H0227 as tb1_H0227"
        strSQL &= ",tb1.H0219 as tb1_H0219"
        strSQL &= ",tb1.H0228 as tb1_H0228"
        strSQL &= ",tb1.H0046 as tb1_H0046"
        strSQL &= ",tb1.H0086 as tb1_H0086"
        strSQL &= ",tb1.H0246 as tb1_H0246"
        strSQL &= ",tb1.H0241 as tb1_H0241"
        strSQL &= ",tb1.H0047 as tb1_H0047"
        strSQL &= ",tb1.H0087 as tb1_H0087"
        strSQL &= ",tb1.H0247 as tb1_H0247"
        strSQL &= ",tb1.H0242 as tb1_H0242"
        strSQL &= ",tb1.H0251 as tb1_H0251"
        strSQL &= ",tb1.H0261 as tb1_H0261"
        strSQL &= ",tb1.H0271 as tb1_H0271"
        strSQL &= ",tb1.H0252 as tb1_H0252"
        strSQL &= ",tb1.H0262 as tb1_H0262"
        strSQL &= ",tb1.H0272 as tb1_H0272"
        strSQL &= ",tb1.H0275 as tb1_H0275"
        ' The four Wareki columns are constant literals, the same on every row: `cm.GetWareki`'s
        ' text for `gﾈﾝﾄﾞ` two years back, one year back, the year itself and one year ahead, with
        ' single spaces removed by Replace.
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(Space(1), "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki1"
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is greater than zero, otherwise hcd, zero-padded to three digits
        ' with FM dropping the sign space; for example oldhcd 0 and hcd 5 give "005", and oldhcd
        ' 12 gives "012".
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is formatted as 24-hour text, so 14:05:09 is returned as "14:05:09" rather than
        ' as a time value.
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        ' Goes back three months from `gﾈﾝｹﾞﾂ` when `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ` is 0, 1–299 or 999, otherwise
        ' two months. For example, with `gﾈﾝｹﾞﾂ` 2023/06/01, code 5 gives 2023/03/01 and code 350
        ' gives 2023/04/01.
        Dim st_date As Date = CType(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)), Date)
        ' `st_date` is put in the SQL through VB's default Date-to-String conversion, not the
        ' yyyyMMdd form used in the GENGO joins below.
        strSQL &= ",'" & st_date & "' as stuki"
        strSQL &= " from HENY13 as tb1"
        ' Left joins keep every tb1 row even without a matching master or status row; the joined
        ' columns then come back null.
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each GENGO alias picks the era row whose SDATE–EDATE range covers one date: gm1 covers
        ' `gﾈﾝﾄﾞ`, gm2 covers `gﾈﾝｹﾞﾂ` and gm3 covers `st_date`. The fixed-width yyyyMMdd strings
        ' compare in date order. If several rows cover a date, each record repeats once per match.
        strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & st_date.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & st_date.ToString("yyyyMMdd") & "'"
        ' `gﾈﾝﾄﾞ` is compared as text from the default Date conversion, so NENDO must hold that
        ' same text form for rows to match.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' `gikbn1` is inlined as a constant. With 0 only the row whose HCD equals `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ`
        ' passes; with 1 every row whose 保険者マスタ SEL is 1 passes. Any other value selects nothing.
        strSQL &= " and  (" & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0" & ")" '保険者を出力する
        strSQL &= " or ( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD" & ")" & "  = 1" & "  and   " & gikbn1.ToString() & "= 1" & "))"
        ' This range applies in both modes, so with `gikbn1` = 0 a `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ` outside 300–887,
        ' such as 150, returns no rows.
        strSQL &= "  and  tb1.HCD between 300 and 887"
        strSQL &= " ORDER BY tb1.hcd "

        strSQL &= ";"
        Try
            ' "H12印" is the key PrintExec receives together with the query; only a True result
            ' from it makes this function return True.
            If PrintExec("H12印", strSQL) Then res = True
        Catch ex As Exception
            ' Prefixes the report key directly to the message with no separator, so "timeout"
            ' becomes "H12印timeout", and keeps the original exception as the inner exception.
            Throw New Exception("H12印" & ex.Message, ex)
        End Try

        Return res

    End Function
    '-----------------------------------------------------------------------
    '　　　　HB31帳票出力
    '-----------------------------------------------------------------------
    Public Function HB31印_Print() As Boolean

        ' Same return contract as `H12印_Print`: False unless PrintExec reports success.
        Dim res As Boolean = False                          '返り値
        Dim strSQL As String = ""                           'SQL文

        '〈ＳＱＬ文の編集〉
        strSQL = "select "
        ' HB0002 selected here is also the last sort key, so rows reach the report in HB0002 order
        ' within one NENDO and TCD.
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HB0011 as tb1_HB0011"
        strSQL &= ",tb1.HB0012 as tb1_HB0012"
        strSQL &= ",tb1.HB0013 as tb1_HB0013"
        strSQL &= ",tb1.HB0014 as tb1_HB0014"
        strSQL &= ",tb1.HB0010 as tb1_HB0010"
        strSQL &= ",tb1.HB0002 as tb1_HB0002"
        strSQL &= ",tb2.HB011101 as tb2_HB011101"
        strSQL &= ",tb2.HB011201 as tb2_HB011201"
        strSQL &= ",tb2.HB011301 as tb2_HB011301"
        strSQL &= ",tb2.HB011401 as tb2_HB011401"
        ' Same four constant era labels as `H12印_Print`, derived from `gﾈﾝﾄﾞ` only.
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(Space(1), "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki1"
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        ' `st_date` still depends on `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ` here even though this query has no HCD filter;
        ' it feeds only stuki and the gm3 era lookup.
        Dim st_date As Date = CType(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)), Date)
        strSQL &= ",'" & st_date & "' as stuki"
        strSQL &= " from HB03011 as tb1"
        ' The inner join drops any HB03011 row lacking an HB03012 row with the same NENDO and TCD
        ' whose DIV01 equals its DIV. Several such rows multiply the output.
        strSQL &= " inner join HB03012 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The status row is the one stored under HCD 0 (the literal 000) for the same NENDO and
        ' TCD, not a per-HCD row as in `H12印_Print`.
        strSQL &= " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        '元号マスタは和暦を選択した年度の年月日を参照
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '2019/01/01の場合は令和の日付で取得するように仮対応
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' For every other `gﾈﾝﾄﾞ`, gm1 is the era covering `gﾈﾝﾄﾞ` itself; only the exact
            ' value 2019/01/01 is shifted five months, to 2019/06/01, before the lookup.
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & st_date.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & st_date.ToString("yyyyMMdd") & "'"
        ' Unlike `H12印_Print`, no HCD condition follows, so every HB03011 row for this NENDO and
        ' TCD is printed.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' Sort keys match the filter columns first, so HB0002 alone decides order within the
        ' single NENDO and TCD selected.
        strSQL &= " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"

        strSQL &= ";"
        Try
            ' "HB31印" tells PrintExec which report to fill with this query's rows.
            If PrintExec("HB31印", strSQL) Then res = True
        Catch ex As Exception
            ' The key is prepended to the message as in `H12印_Print`, with the original exception
            ' kept as the inner exception.
            Throw New Exception("HB31印" & ex.Message, ex)
        End Try

        Return res

    End Function
    '-----------------------------------------------------------------------
    '　　　　HB32帳票出力
    '-----------------------------------------------------------------------
    Public Function HB32印_Print() As Boolean

        ' Starts False; set to True only after PrintExec succeeds.
        Dim res As Boolean = False                          '返り値
        Dim strSQL As String = ""                           'SQL文

        '〈ＳＱＬ文の編集〉
        strSQL = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HB0011 as tb1_HB0011"
        strSQL &= ",tb1.HB0012 as tb1_HB0012"
        strSQL &= ",tb1.HB0013 as tb1_HB0013"
        strSQL &= ",tb1.HB0014 as tb1_HB0014"
        strSQL &= ",tb1.HB0010 as tb1_HB0010"
        strSQL &= ",tb1.HB0002 as tb1_HB0002"
        strSQL &= ",tb2.HB011101 as tb2_HB011101"
        strSQL &= ",tb2.HB011201 as tb2_HB011201"
        strSQL &= ",tb2.HB011301 as tb2_HB011301"
        strSQL &= ",tb2.HB011401 as tb2_HB011401"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(Space(1), "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki1"
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        Dim st_date As Date = CType(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)), Date)
        strSQL &= ",'" & st_date & "' as stuki"
        strSQL &= " from HB03021 as tb1"
        ' The join rule is the same as `HB31印_Print`, on the HB03021/HB03022 pair: NENDO, TCD and
        ' DIV to DIV01, with unmatched rows dropped.
        strSQL &= " inner join HB03022 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Reads the HCD 0 status row of 状況県F, like the other HB functions.
        strSQL &= " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        '元号マスタは和暦を選択した年度の年月日を参照
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '2019/01/01の場合は令和の日付で取得するように仮対応
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' Era lookup for `gﾈﾝﾄﾞ` unchanged; only 2019/01/01 is moved to 2019/06/01 by the
            ' branch above.
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & st_date.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & st_date.ToString("yyyyMMdd") & "'"
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        ' No HCD filter, so all HB03021 rows for the NENDO and TCD are returned.
        strSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        strSQL &= " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"

        strSQL &= ";"
        Try
            ' "HB32印" is the report key passed to PrintExec.
            If PrintExec("HB32印", strSQL) Then res = True
        Catch ex As Exception
            ' Rewraps with the "HB32印" prefix, keeping the inner exception for its stack trace.
            Throw New Exception("HB32印" & ex.Message, ex)
        End Try

        Return res

    End Function
    '-----------------------------------------------------------------------
    '　　　　HB33帳票出力
    '-----------------------------------------------------------------------
    Public Function HB33印_Print() As Boolean

        ' Same False-by-default return contract as the other three functions.
        Dim res As Boolean = False                          '返り値
        Dim strSQL As String = ""                           'SQL文

        '〈ＳＱＬ文の編集〉
        strSQL = "select "
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HB0011 as tb1_HB0011"
        strSQL &= ",tb1.HB0012 as tb1_HB0012"
        strSQL &= ",tb1.HB0013 as tb1_HB0013"
        strSQL &= ",tb1.HB0014 as tb1_HB0014"
        strSQL &= ",tb1.HB0010 as tb1_HB0010"
        strSQL &= ",tb1.HB0002 as tb1_HB0002"
        strSQL &= ",tb2.HB011101 as tb2_HB011101"
        strSQL &= ",tb2.HB011201 as tb2_HB011201"
        strSQL &= ",tb2.HB011301 as tb2_HB011301"
        strSQL &= ",tb2.HB011401 as tb2_HB011401"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(Space(1), "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(Space(1), "") & "' as Wareki1"
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        Dim st_date As Date = CType(IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)), Date)
        strSQL &= ",'" & st_date & "' as stuki"
        strSQL &= " from HB03031 as tb1"
        ' The HB03031/HB03032 pair is joined on NENDO, TCD and DIV to DIV01; a header without
        ' detail rows is not printed.
        strSQL &= " inner join HB03032 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.DIV =  tb2.DIV01"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Status comes from the HCD 0 row, shared by every row of this report.
        strSQL &= " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"
        '元号マスタは和暦を選択した年度の年月日を参照
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '2019/01/01の場合は令和の日付で取得するように仮対応
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 resolves the era of `st_date`, two or three months before `gﾈﾝｹﾞﾂ` depending on
        ' `gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ`.
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & st_date.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & st_date.ToString("yyyyMMdd") & "'"
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL &= " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        strSQL &= " ORDER BY  tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"

        strSQL &= ";"
        Try
            ' "HB33印" selects the report PrintExec fills.
            If PrintExec("HB33印", strSQL) Then res = True
        Catch ex As Exception
            ' The key is prefixed to the message with no separator; the original exception remains
            ' the inner exception.
            Throw New Exception("HB33印" & ex.Message, ex)
        End Try

        ' True only when PrintExec returned True; a failure inside PrintExec surfaces as the
        ' rethrown exception instead.
        Return res

    End Function
    '2020.05.27-------------------------------------------------------------------------------
#End Region

End Class
