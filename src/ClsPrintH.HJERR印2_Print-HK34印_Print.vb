' Builds a SELECT statement as text for each report, joining a data table to the 保険者マスタ, 都道府県ﾏｽﾀ
' and GENGO tables, and passes the report name and SQL to PrintExec. The methods do not take
' arguments. Every filter, date and flag comes from shared values such as gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1, gikbn2, gskbn1 and gskbn3, so those must be set before a
' call. Each method returns True only when PrintExec returns True. Any exception is rethrown with
' the report name prefixed to its message.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Web.UI
Imports System.Web
Imports System.Web.UI.WebControls
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Reads HJERR rows for the chosen TCD and HCD and optionally narrows them by KBN and 正誤. It
    ''' adds master names and era rows for gﾈﾝﾄﾞ and gﾈﾝｹﾞﾂ, then prints through PrintExec.
    ''' </summary>
    Public Function HJERR印2_Print() As Boolean
        HJERR印2_Print = False

        Dim SQLtxt As String = ""
        SQLtxt = "select "
        SQLtxt &= " tb1.TCD as tb1_TCD"
        SQLtxt &= ",tb1.HCD as tb1_HCD"
        SQLtxt &= ",tb1.NENDO as tb1_NENDO"
        SQLtxt &= ",tb1.TUKI as tb1_TUKI"
        SQLtxt &= ",tb1.ERRCD as tb1_ERRCD"
        SQLtxt &= ",tb1.様式 as tb1_様式"
        SQLtxt &= ",tb1.ﾁｪｯｸ内容 as tb1_ﾁｪｯｸ内容"
        SQLtxt &= ",tb1.左辺 as tb1_左辺"
        SQLtxt &= ",tb1.右辺 as tb1_右辺"
        SQLtxt &= ",tb1.正誤 as tb1_正誤"
        ' gikbn1 is written into the SQL as a literal, so every returned row carries the same
        ' tb1_GNKBN value.
        SQLtxt &= "," & gikbn1.ToString & " as tb1_GNKBN"


        SQLtxt &= ", hm1.TNM as hm1_TNM"
        SQLtxt &= ", hm1.HNM as hm1_HNM"

        SQLtxt &= ", tm1.TNM as tm1_TNM"
        ' Prefers oldhcd when it is positive and pads the code to three digits, e.g. oldhcd 12
        ' gives '012', while oldhcd 0 with hcd 7 gives '007'.
        SQLtxt &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLtxt &= ", gm1.GENGO as gm1_GENGO"
        SQLtxt &= ", gm1.SDATE as gm1_SDATE"
        SQLtxt &= ", gm2.GENGO as gm2_GENGO"
        SQLtxt &= ", gm2.SDATE as gm2_SDATE"

        SQLtxt &= " from HJERR as tb1"
        SQLtxt &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' When gﾈﾝﾄﾞ is exactly 2019/01/01, the era row is looked up five months later
        ' ('20190601'); any other gﾈﾝﾄﾞ is used as is, e.g. 2020/04/01 gives '20200401'. SDATE and
        ' EDATE are compared as yyyyMMdd strings, whose text order matches date order.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Because this is a left join, a date that no GENGO range covers still returns the HJERR
        ' row, with null gm2 columns. A date covered by two ranges returns the row twice.
        SQLtxt &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' For codes 0, 888 and 999 the rows are filtered by TCD and HCD alone, with no 状況F check.
        If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 888 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999 Then
            SQLtxt &= "  where tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  And  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        Else
            ' The scalar subquery keeps a row only when the 状況F row for the same NENDO, TCD and
            ' HCD, with DIV equal to gskbn1, has ﾁｪｯｸF = 1. If no such row exists the subquery is
            ' NULL, the comparison is not true and the row is dropped. Single quotes in gskbn1 are
            ' doubled so the value stays one SQL literal.
            SQLtxt &= "  where (Select ﾁｪｯｸF from 状況F where " &
            " NENDO = tb1.NENDO " &
            " And  TCD = tb1.TCD  And  HCD = tb1.HCD " &
            " And  DIV =  '" & Replace(gskbn1, "'", "''") & "') = 1 And  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  And  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        End If
        ' A gikbn2 of zero means no KBN filter at all.
        If Not gikbn2 = 0 Then
            SQLtxt &= "  And  tb1.KBN =  " & gikbn2.ToString
        End If
        ' An empty gskbn3 adds no 正誤 filter. Otherwise its quotes are doubled, as for gskbn1.
        If Not gskbn3 = "" Then
            SQLtxt &= "  And  tb1.正誤 =  '" & Replace(gskbn3, "'", "''") & "'"
        End If

        ' KBN is part of the sort key even though it is not selected, so rows group by TCD, HCD
        ' and KBN before ERRCD and month.
        SQLtxt &= "  order by tb1.tcd,tb1.hcd,tb1.kbn,tb1.errcd,tb1.tuki"

        SQLtxt &= ";"
        ' The result stays False unless PrintExec returns True.
        Try
            If PrintExec("HJERR印2", SQLtxt) = True Then
                HJERR印2_Print = True
            End If

        Catch ex As Exception
            ' The report name is joined directly to the message with no separator. The original
            ' exception is kept as InnerException, so its stack trace is not lost.
            Throw New Exception("HJERR印2" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Reads HENK03B公 rows for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, with HCD fixed at
    ''' 999. gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ does not filter rows here but still decides the stuki month.
    ''' </summary>
    Public Function HK31B公印_Print() As Boolean
        HK31B公印_Print = False

        Dim SQLtxt As String = ""
        SQLtxt = "select "
        SQLtxt &= " tb1.H0011 as tb1_H0011"
        SQLtxt &= ",tb1.H0012 as tb1_H0012"
        SQLtxt &= ",tb1.H0021 as tb1_H0021"
        SQLtxt &= ",tb1.NENDO as tb1_NENDO"
        SQLtxt &= ",tb1.HCD as tb1_HCD"
        SQLtxt &= ",tb1.H0061 as tb1_H0061"
        SQLtxt &= ",tb1.H0062 as tb1_H0062"
        SQLtxt &= ",tb1.H0071 as tb1_H0071"
        SQLtxt &= ",tb1.H0072 as tb1_H0072"
        SQLtxt &= ",tb1.H0081 as tb1_H0081"
        SQLtxt &= ",tb1.H0082 as tb1_H0082"
        SQLtxt &= ",tb1.H0091 as tb1_H0091"
        SQLtxt &= ",tb1.H0092 as tb1_H0092"
        SQLtxt &= ",tb1.TCD as tb1_TCD"
        ' The four Wareki columns hold cm.GetWareki text for gﾈﾝﾄﾞ from two years back to one year
        ' ahead, with spaces removed. They are embedded as constants, so every row carries the
        ' same text. For example, gﾈﾝﾄﾞ 2020/04/01 uses 2018/04/01, 2019/04/01, 2020/04/01 and
        ' 2021/04/01.
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SQLtxt &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        SQLtxt &= ", hm1.TNM as hm1_TNM"
        SQLtxt &= ", hm1.HNM as hm1_HNM"

        SQLtxt &= ", tm1.TNM as tm1_TNM"
        SQLtxt &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLtxt &= ", gm1.GENGO as gm1_GENGO"
        SQLtxt &= ", gm1.SDATE as gm1_SDATE"
        SQLtxt &= ", gm2.GENGO as gm2_GENGO"
        SQLtxt &= ", gm2.SDATE as gm2_SDATE"
        SQLtxt &= ", gm3.GENGO as gm3_GENGO"
        SQLtxt &= ", gm3.SDATE as gm3_SDATE"

        '月
        Dim wskdate As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' VB evaluates And before Or, so the date goes three months back for codes 1 to 299, 0 or
        ' 999, and two months back otherwise. For example, gﾈﾝｹﾞﾂ 2020/05/01 gives 2020/02/01 for
        ' code 999 and 2020/03/01 for code 500. IIf evaluates both DateAdd calls and returns
        ' Object, which Option Strict Off converts to Date. stuki uses the default Date-to-string
        ' conversion, not yyyyMMdd.
        SQLtxt &= ",'" & wskdate & "' as stuki"

        SQLtxt &= " from HENK03B公 as tb1"
        SQLtxt &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"


        SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 carries the era row that covers the stuki date. gm1 covers gﾈﾝﾄﾞ and gm2 covers
        ' gﾈﾝｹﾞﾂ.
        SQLtxt &= " left join GENGO as gm3 on gm3.SDATE <= '" & wskdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wskdate.ToString("yyyyMMdd") & "'"
        ' NENDO is compared with gﾈﾝﾄﾞ through its default string conversion. Since HCD is fixed
        ' at 999, the ORDER BY sees a single HCD value.
        SQLtxt &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD = 999"
        SQLtxt &= " ORDER BY tb1.hcd "

        SQLtxt &= ";"
        Try
            If PrintExec("HK31B公印", SQLtxt) = True Then
                HK31B公印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("HK31B公印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Same query shape as HK31B公印_Print, but over HENK03公. It adds the H00x1 to H00x4 column
    ''' groups and the GH0004 era-date text built from H0004.
    ''' </summary>
    Public Function HK31公印_Print() As Boolean
        HK31公印_Print = False

        Dim SQLtxt As String = ""
        SQLtxt = "select "
        SQLtxt &= " tb1.H0002 as tb1_H0002"
        SQLtxt &= ",tb1.H0003 as tb1_H0003"
        SQLtxt &= ",tb1.H0004 as tb1_H0004"
        SQLtxt &= ",tb1.H0011 as tb1_H0011"
        SQLtxt &= ",tb1.H0012 as tb1_H0012"
        SQLtxt &= ",tb1.H0013 as tb1_H0013"
        SQLtxt &= ",tb1.H0014 as tb1_H0014"
        SQLtxt &= ",tb1.H0021 as tb1_H0021"
        SQLtxt &= ",tb1.H0022 as tb1_H0022"
        SQLtxt &= ",tb1.H0023 as tb1_H0023"
        SQLtxt &= ",tb1.H0024 as tb1_H0024"
        SQLtxt &= ",tb1.H0031 as tb1_H0031"
        SQLtxt &= ",tb1.H0032 as tb1_H0032"
        SQLtxt &= ",tb1.H0033 as tb1_H0033"
        SQLtxt &= ",tb1.H0034 as tb1_H0034"

        SQLtxt &= ",tb1.H0151 as tb1_H0151"
        SQLtxt &= ",tb1.H0152 as tb1_H0152"
        SQLtxt &= ",tb1.H0153 as tb1_H0153"
        SQLtxt &= ",tb1.H0154 as tb1_H0154"

        SQLtxt &= ",tb1.NENDO as tb1_NENDO"
        SQLtxt &= ",tb1.TCD as tb1_TCD"
        SQLtxt &= ",tb1.HCD as tb1_HCD"
        SQLtxt &= ",tb1.H0101 as tb1_H0101"
        SQLtxt &= ",tb1.H0102 as tb1_H0102"
        SQLtxt &= ",tb1.H0103 as tb1_H0103"
        SQLtxt &= ",tb1.H0104 as tb1_H0104"
        SQLtxt &= ",tb1.H0121 as tb1_H0121"
        SQLtxt &= ",tb1.H0122 as tb1_H0122"
        SQLtxt &= ",tb1.H0123 as tb1_H0123"
        SQLtxt &= ",tb1.H0124 as tb1_H0124"

        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SQLtxt &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        SQLtxt &= ", hm1.TNM as hm1_TNM"
        SQLtxt &= ", hm1.HNM as hm1_HNM"

        SQLtxt &= ", tm1.TNM as tm1_TNM"
        SQLtxt &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLtxt &= ", gm1.GENGO as gm1_GENGO"
        SQLtxt &= ", gm1.SDATE as gm1_SDATE"
        SQLtxt &= ", gm2.GENGO as gm2_GENGO"
        SQLtxt &= ", gm2.SDATE as gm2_SDATE"
        SQLtxt &= ", gm3.GENGO as gm3_GENGO"
        SQLtxt &= ", gm3.SDATE as gm3_SDATE"

        ' Builds an era date from H0004 and the gg1 row that covers it. The year is counted from
        ' the start year in the leading digits of SDATE. For example, H0004 2020-03-15 with SDATE
        ' '20190501' gives 2020 - 2019 + 1 = 2, producing GENGO followed by '2年3月15日'.
        SQLtxt &= ", (gg1.GENGO || to_number(to_char(tb1.H0004,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0004,'MM'),'99') || '月' || to_number(to_char(tb1.H0004,'DD'),'99') || '日') AS GH0004"

        '月
        Dim wskdate As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SQLtxt &= ",'" & wskdate & "' as stuki"

        SQLtxt &= " from HENK03公 as tb1"
        SQLtxt &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"


        SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm3 on gm3.SDATE <= '" & wskdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wskdate.ToString("yyyyMMdd") & "'"
        ' Unlike gm1 to gm3, whose dates are constants in the SQL, gg1 is matched per row against
        ' that row's own H0004.
        SQLtxt &= " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0004,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0004,'YYYYMMDD')"

        SQLtxt &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD = 999"
        SQLtxt &= " ORDER BY tb1.hcd "

        SQLtxt &= ";"
        Try
            If PrintExec("HK31公印", SQLtxt) = True Then
                HK31公印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("HK31公印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Reads HENK03B rows whose HCD is between 300 and 887, selected either by a single code or by
    ''' the SEL flag depending on gikbn1. It adds the 状況F print and check columns and the era rows.
    ''' </summary>
    Public Function HK34B印_Print() As Boolean
        HK34B印_Print = False

        Dim SQLtxt As String = ""
        SQLtxt = "select "
        SQLtxt &= " tb1.H0011 as tb1_H0011"
        SQLtxt &= ",tb1.H0012 as tb1_H0012"
        SQLtxt &= ",tb1.HCD as tb1_HCD"

        SQLtxt &= ",tb1.H0041 as tb1_H0041"
        SQLtxt &= ",tb1.H0042 as tb1_H0042"
        SQLtxt &= ",tb1.NENDO as tb1_NENDO"
        SQLtxt &= ",tb1.TCD as tb1_TCD"

        SQLtxt &= ",tb1.H0061 as tb1_H0061"
        SQLtxt &= ",tb1.H0062 as tb1_H0062"
        SQLtxt &= ",tb1.H0071 as tb1_H0071"
        SQLtxt &= ",tb1.H0072 as tb1_H0072"
        SQLtxt &= ",tb1.H0081 as tb1_H0081"
        SQLtxt &= ",tb1.H0082 as tb1_H0082"
        SQLtxt &= ",tb1.H0091 as tb1_H0091"
        SQLtxt &= ",tb1.H0092 as tb1_H0092"

        ' The scalar subquery fetches DIV from 保険者マスタ for the row's TCD and HCD. It gives NULL
        ' when no master row exists.
        SQLtxt &= ",(select DIV from 保険者マスタ where " _
            & " TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as DIV"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SQLtxt &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        SQLtxt &= ", hm1.TNM as hm1_TNM"
        SQLtxt &= ", hm1.HNM as hm1_HNM"

        SQLtxt &= ", tm1.TNM as tm1_TNM"
        SQLtxt &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLtxt &= ", jm1.印刷F as jm1_印刷F"
        SQLtxt &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is formatted as HH24:MI:SS, e.g. 14:05:09. All jm1 columns are null when
        ' no 状況F row with DIV 'H' matches.
        SQLtxt &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        SQLtxt &= ", gm1.GENGO as gm1_GENGO"
        SQLtxt &= ", gm1.SDATE as gm1_SDATE"
        SQLtxt &= ", gm2.GENGO as gm2_GENGO"
        SQLtxt &= ", gm2.SDATE as gm2_SDATE"
        SQLtxt &= ", gm3.GENGO as gm3_GENGO"
        SQLtxt &= ", gm3.SDATE as gm3_SDATE"

        '月
        Dim wskdate As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki depends on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, not on each row's HCD, so it is the same for every row.
        ' For a code between 300 and 887 it is two months before gﾈﾝｹﾞﾂ.
        SQLtxt &= ",'" & wskdate & "' as stuki"

        SQLtxt &= " from HENK03B as tb1"
        SQLtxt &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV is fixed at 'H' here, whereas HJERR印2_Print filters 状況F by gskbn1.
        SQLtxt &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"


        SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm3 on gm3.SDATE <= '" & wskdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wskdate.ToString("yyyyMMdd") & "'"
        ' gikbn1 is embedded as a literal, so only one branch can be true. With 0, only HCD =
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept. With 1, every HCD whose master SEL is 1 is kept. Either way HCD
        ' must lie between 300 and 887, so gikbn1 0 with code 999 returns nothing.
        SQLtxt &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        SQLtxt &= " ORDER BY tb1.hcd "

        SQLtxt &= ";"
        Try
            If PrintExec("HK34B印", SQLtxt) = True Then
                HK34B印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("HK34B印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Same selection as HK34B印_Print, but over HENK03. It has wider column groups and adds the
    ''' GH0004 era-date text built from H0004.
    ''' </summary>
    Public Function HK34印_Print() As Boolean
        HK34印_Print = False

        Dim SQLtxt As String = ""
        SQLtxt = "select "
        SQLtxt &= " tb1.H0002 as tb1_H0002"
        SQLtxt &= ",tb1.H0003 as tb1_H0003"
        SQLtxt &= ",tb1.H0004 as tb1_H0004"

        SQLtxt &= ",tb1.H0011 as tb1_H0011"
        SQLtxt &= ",tb1.H0012 as tb1_H0012"
        SQLtxt &= ",tb1.H0013 as tb1_H0013"
        SQLtxt &= ",tb1.H0014 as tb1_H0014"
        SQLtxt &= ",tb1.HCD as tb1_HCD"

        SQLtxt &= ",tb1.H0041 as tb1_H0041"
        SQLtxt &= ",tb1.H0042 as tb1_H0042"
        SQLtxt &= ",tb1.H0043 as tb1_H0043"
        SQLtxt &= ",tb1.H0044 as tb1_H0044"
        SQLtxt &= ",tb1.H0051 as tb1_H0051"
        SQLtxt &= ",tb1.H0052 as tb1_H0052"
        SQLtxt &= ",tb1.H0053 as tb1_H0053"
        SQLtxt &= ",tb1.H0054 as tb1_H0054"
        SQLtxt &= ",tb1.H0061 as tb1_H0061"
        SQLtxt &= ",tb1.H0062 as tb1_H0062"
        SQLtxt &= ",tb1.H0063 as tb1_H0063"
        SQLtxt &= ",tb1.H0064 as tb1_H0064"

        SQLtxt &= ",tb1.H0151 as tb1_H0151"
        SQLtxt &= ",tb1.H0152 as tb1_H0152"
        SQLtxt &= ",tb1.H0153 as tb1_H0153"
        SQLtxt &= ",tb1.H0154 as tb1_H0154"

        SQLtxt &= ",tb1.NENDO as tb1_NENDO"
        SQLtxt &= ",tb1.TCD as tb1_TCD"
        SQLtxt &= ",tb1.H0111 as tb1_H0111"
        SQLtxt &= ",tb1.H0112 as tb1_H0112"
        SQLtxt &= ",tb1.H0113 as tb1_H0113"
        SQLtxt &= ",tb1.H0114 as tb1_H0114"
        SQLtxt &= ",tb1.H0131 as tb1_H0131"
        SQLtxt &= ",tb1.H0132 as tb1_H0132"
        SQLtxt &= ",tb1.H0133 as tb1_H0133"
        SQLtxt &= ",tb1.H0134 as tb1_H0134"

        SQLtxt &= ",(select DIV from 保険者マスタ where " _
            & " TCD=tb1.TCD " _
            & " and  HCD=tb1.HCD) as DIV"

        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        SQLtxt &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        SQLtxt &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        SQLtxt &= ", hm1.TNM as hm1_TNM"
        SQLtxt &= ", hm1.HNM as hm1_HNM"

        SQLtxt &= ", tm1.TNM as tm1_TNM"
        SQLtxt &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        SQLtxt &= ", jm1.印刷F as jm1_印刷F"
        SQLtxt &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        SQLtxt &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        SQLtxt &= ", gm1.GENGO as gm1_GENGO"
        SQLtxt &= ", gm1.SDATE as gm1_SDATE"
        SQLtxt &= ", gm2.GENGO as gm2_GENGO"
        SQLtxt &= ", gm2.SDATE as gm2_SDATE"
        SQLtxt &= ", gm3.GENGO as gm3_GENGO"
        SQLtxt &= ", gm3.SDATE as gm3_SDATE"

        '月
        Dim wskdate As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        SQLtxt &= ",'" & wskdate & "' as stuki"

        ' Built the same way as GH0004 in HK31公印_Print, from the gg1 row joined below.
        SQLtxt &= ", (gg1.GENGO || to_number(to_char(tb1.H0004,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0004,'MM'),'99') || '月' || to_number(to_char(tb1.H0004,'DD'),'99') || '日') AS GH0004"

        SQLtxt &= " from HENK03 as tb1"
        SQLtxt &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        SQLtxt &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        SQLtxt &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"


        SQLtxt &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        SQLtxt &= " left join GENGO as gm3 on gm3.SDATE <= '" & wskdate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & wskdate.ToString("yyyyMMdd") & "'"
        SQLtxt &= " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0004,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0004,'YYYYMMDD')"

        ' Same filter as HK34B印_Print. A gikbn1 other than 0 or 1 makes both branches false, so no
        ' rows are returned.
        SQLtxt &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " & " and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        SQLtxt &= " ORDER BY tb1.hcd "

        SQLtxt &= ";"
        Try
            If PrintExec("HK34印", SQLtxt) = True Then
                HK34印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("HK34印" & ex.Message, ex)
        End Try

    End Function

End Class
