' Builds one SQL statement per printed form and passes it, with a form key, to PrintExec. Each
' public function returns True only when PrintExec reports success. The HB37印, HB38印, HB38印2 and
' HB39印 queries share one skeleton: rows for one year and prefecture, four cm.GetWareki strings
' for consecutive years, master names, the status row from 状況県F, and three GENGO rows matched by
' date range. HJERR印_Print instead lists HJERR rows that have a non-empty error code. Inputs come
' from class members read at call time (gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gikbn1, cm),
' and Option Strict Off permits the implicit conversions used below.
Option Strict Off

Imports System.Drawing.Printing

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Reads HB03071 rows joined to HB03072 on year, prefecture and tb1.DIV = tb2.DIV01, limited to
    ''' gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and sorted by HB0002, then prints them as form HB37印.
    ''' </summary>
    Public Function HB37印_Print() As Boolean
        Dim ret As Boolean = False
        '実行するSQL文
        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"

        strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
        strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
        strSQL = strSQL & ",tb1.HB0013 as tb1_HB0013"
        strSQL = strSQL & ",tb1.HB0014 as tb1_HB0014"
        strSQL = strSQL & ",tb1.HB0010 as tb1_HB0010"
        strSQL = strSQL & ",tb1.HB0002 as tb1_HB0002"
        strSQL = strSQL & ",tb2.HB011102 as tb2_HB011102"
        strSQL = strSQL & ",tb2.HB011202 as tb2_HB011202"
        strSQL = strSQL & ",tb2.HB011302 as tb2_HB011302"
        strSQL = strSQL & ",tb2.HB011402 as tb2_HB011402"

        ' These four literal columns hold cm.GetWareki for the year two before, one before, the
        ' same as and one after gﾈﾝﾄﾞ, with spaces removed. DateAdd with "yyyy" moves whole years
        ' and keeps the month and day. The values are computed in VB, so every row carries the
        ' same four strings.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' Uses the insurer's oldhcd when it is positive and HCD otherwise. FM000 gives three
        ' zero-padded digits with no leading blank, so 7 becomes 007. When no hm1 row matches,
        ' both values are null and so is the column.
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' jm1 is matched by year and prefecture with fixed HCD 0 and DIV 'H', not by tb1.HCD. As a
        ' result, every row of one query shows the same 印刷F, check date and check time.
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' Takes the date three months before gﾈﾝｹﾞﾂ when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 1 to 299, 0 or 999, and
        ' two months before otherwise. VB's And binds tighter than Or, so the range test is
        ' grouped first. For a gﾈﾝｹﾞﾂ in June, 150 gives March and 300 gives April. IIf evaluates
        ' both DateAdd calls and returns Object, which is converted to Date.
        Dim wSTUKI As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                        DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is written with the default Date-to-string conversion, whereas the gm3 join below
        ' formats the same date as yyyyMMdd.
        strSQL = strSQL & ",'" & wSTUKI & "' as stuki"

        strSQL = strSQL & " from HB03071 as tb1"
        ' The inner join drops tb1 rows that have no matching tb2 row. The left joins after it
        ' keep rows even when a master row is missing, leaving nulls in its columns.
        strSQL = strSQL & " inner join HB03072 as tb2 on tb1.NENDO = " & " tb2.NENDO and tb1.TCD = " & " tb2.TCD and tb1.DIV = " & " tb2.DIV01"

        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        ' When gﾈﾝﾄﾞ equals this one literal, gm1 is looked up five months later, so a first of
        ' January becomes the first of June. For any other year the date itself is used.
        If (gﾈﾝﾄﾞ = "2019/01/01") Then '2019年4月以降
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' Each GENGO alias picks rows whose SDATE to EDATE range covers its date, compared as
        ' yyyyMMdd strings: gm1 for the year, gm2 for gﾈﾝｹﾞﾂ and gm3 for wSTUKI. If no range
        ' covers the date, those columns are null.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'"
        ' NENDO is compared with the default string form of gﾈﾝﾄﾞ in quotes, while TCD gets the
        ' prefecture number unquoted.
        strSQL = strSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        strSQL = strSQL & " ORDER BY " & " tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        strSQL = strSQL & ";"

        Try
            ' PrintExec receives the form key and the finished statement; only a True result makes
            ' this function return True.
            If PrintExec("HB37印", strSQL) = True Then
                ret = True
            End If
        Catch ex As Exception
            ' The form key is joined to the inner message with no separator, and the original
            ' exception is kept as InnerException.
            Throw New Exception("HB37印" & ex.Message, ex)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Builds the same query as HB37印_Print over HB03081 and HB03082, adds four HB02xx03 columns
    ''' from tb2, and prints it as form HB38印.
    ''' </summary>
    Public Function HB38印_Print() As Boolean
        Dim ret As Boolean = False
        '実行するSQL文
        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"

        strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
        strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
        strSQL = strSQL & ",tb1.HB0013 as tb1_HB0013"
        strSQL = strSQL & ",tb1.HB0014 as tb1_HB0014"
        strSQL = strSQL & ",tb1.HB0010 as tb1_HB0010"
        strSQL = strSQL & ",tb1.HB0002 as tb1_HB0002"
        strSQL = strSQL & ",tb2.HB011102 as tb2_HB011102"
        strSQL = strSQL & ",tb2.HB011202 as tb2_HB011202"
        strSQL = strSQL & ",tb2.HB011302 as tb2_HB011302"
        strSQL = strSQL & ",tb2.HB011402 as tb2_HB011402"
        ' These four columns are the only select-list difference from HB37印_Print; the joins,
        ' filter and sort order match it.
        strSQL = strSQL & ",tb2.HB021103 as tb2_HB021103"
        strSQL = strSQL & ",tb2.HB021203 as tb2_HB021203"
        strSQL = strSQL & ",tb2.HB021303 as tb2_HB021303"
        strSQL = strSQL & ",tb2.HB021403 as tb2_HB021403"

        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' Same rule as in HB37印_Print: three months back for insurer numbers 1 to 299, 0 or 999,
        ' otherwise two.
        Dim wSTUKI As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                        DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL = strSQL & ",'" & wSTUKI & "' as stuki"

        strSQL = strSQL & " from HB03081 as tb1"
        strSQL = strSQL & " inner join HB03082 as tb2 on tb1.NENDO = " & " tb2.NENDO and tb1.TCD = " & " tb2.TCD and tb1.DIV = " & " tb2.DIV01"

        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        If (gﾈﾝﾄﾞ = "2019/01/01") Then '2019年4月以降
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        strSQL = strSQL & " ORDER BY " & " tb1.NENDO ASC,tb1.TCD ASC,tb1.HB0002 ASC"
        strSQL = strSQL & ";"

        Try
            ' The key HB38印 selects the form in PrintExec, and the error prefix below uses the
            ' same key.
            If PrintExec("HB38印", strSQL) = True Then
                ret = True
            End If
        Catch ex As Exception
            Throw New Exception("HB38印" & ex.Message, ex)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Prints form HB38印2 from HB03082 alone, reading the eight HB01/HB02 columns directly from it.
    ''' There is no insurer join, so there are no hm1 columns.
    ''' </summary>
    Public Function HB38印2_Print() As Boolean
        Dim ret As Boolean = False
        '実行するSQL文
        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"

        strSQL = strSQL & ",tb1.HB011102 as tb1_HB011102"
        strSQL = strSQL & ",tb1.HB011202 as tb1_HB011202"
        strSQL = strSQL & ",tb1.HB011302 as tb1_HB011302"
        strSQL = strSQL & ",tb1.HB011402 as tb1_HB011402"
        strSQL = strSQL & ",tb1.HB021103 as tb1_HB021103"
        strSQL = strSQL & ",tb1.HB021203 as tb1_HB021203"
        strSQL = strSQL & ",tb1.HB021303 as tb1_HB021303"
        strSQL = strSQL & ",tb1.HB021403 as tb1_HB021403"

        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        Dim wSTUKI As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                        DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL = strSQL & ",'" & wSTUKI & "' as stuki"

        ' HB03082 is the driving table, so no inner join filters its rows; only the where clause
        ' narrows them.
        strSQL = strSQL & " from HB03082 as tb1"

        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        If (gﾈﾝﾄﾞ = "2019/01/01") Then '2019年4月以降
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'"
        ' DIV01 = 0 keeps a single division of HB03082, and the rows are sorted by year and
        ' prefecture only.
        strSQL = strSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.DIV01 = 0"
        strSQL = strSQL & " ORDER BY " & " tb1.NENDO ASC,tb1.TCD ASC"
        strSQL = strSQL & ";"

        Try
            If PrintExec("HB38印2", strSQL) = True Then
                ret = True
            End If
        Catch ex As Exception
            Throw New Exception("HB38印2" & ex.Message, ex)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Prints form HB39印 from HB03091 joined to HB03092, adding HCD and insurer names and ordering
    ''' by HCD.
    ''' </summary>
    Public Function HB39印_Print() As Boolean
        Dim ret As Boolean = False
        '実行するSQL文
        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"

        strSQL = strSQL & ",tb1.HB0011 as tb1_HB0011"
        strSQL = strSQL & ",tb1.HB0012 as tb1_HB0012"
        strSQL = strSQL & ",tb2.件数03 as tb2_件数03"
        strSQL = strSQL & ",tb2.HB001103 as tb2_HB001103"
        strSQL = strSQL & ",tb2.HB001203 as tb2_HB001203"

        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        Dim wSTUKI As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999,
                        DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL = strSQL & ",'" & wSTUKI & "' as stuki"


        strSQL = strSQL & " from HB03091 as tb1"
        ' Unlike the other forms, this join has no DIV condition. Each tb1 row pairs with every
        ' HB03092 row of the same year and prefecture, so three such rows yield three output rows
        ' per tb1 row.
        strSQL = strSQL & " inner join HB03092 as tb2 on tb1.NENDO = " & " tb2.NENDO and tb1.TCD = " & " tb2.TCD"

        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        strSQL = strSQL & " left join 状況県F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=000 and jm1.DIV='H'"

        If (gﾈﾝﾄﾞ = "2019/01/01") Then '2019年4月以降
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'" & " AND gm3.EDATE >= " & "'" & wSTUKI.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows come out grouped by insurer code HCD within each year and prefecture.
        strSQL = strSQL & " ORDER BY " & " tb1.NENDO ASC,tb1.TCD ASC,tb1.HCD ASC"
        strSQL = strSQL & ";"

        Try
            If PrintExec("HB39印", strSQL) = True Then
                ret = True
            End If
        Catch ex As Exception
            Throw New Exception("HB39印" & ex.Message, ex)
        End Try
        Return ret
    End Function

    '2015.07.28 エラーリスト追加
    Public Function HJERR印_Print() As Boolean
        ' Prints form HJERR印 from HJERR with insurer and prefecture names. Unlike the other forms
        ' it filters neither year nor prefecture and has no gm3 or stuki column. gikbn1 is inlined
        ' as the literal tb1_GNKBN, so every row gets the same value.
        Dim ret As Boolean = False
        '実行するSQL文
        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.ERRCD as tb1_ERRCD"
        strSQL = strSQL & ",tb1.様式 as tb1_様式"
        strSQL = strSQL & ",tb1.ﾁｪｯｸ内容 as tb1_ﾁｪｯｸ内容"
        strSQL = strSQL & ",tb1.左辺 as tb1_左辺"
        strSQL = strSQL & ",tb1.右辺 as tb1_右辺"
        strSQL = strSQL & ",tb1.正誤 as tb1_正誤"
        'ﾁｪｯｸﾘｽﾄの場合該当様式の本体/高額を表示
        strSQL = strSQL & "," & gikbn1.ToString & " as tb1_GNKBN"
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' Same insurer code rule as in the other forms: oldhcd when positive, otherwise HCD, as
        ' three digits.
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & " from HJERR as tb1"
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and " & " hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' gm1 follows the same single-year rule as the other forms, and gm2 matches gﾈﾝｹﾞﾂ.
        If (gﾈﾝﾄﾞ = "2019/01/01") Then '2019年4月以降
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'" & " AND gm1.EDATE >= " & "'" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'" & " AND gm2.EDATE >= " & "'" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        ' Rows with an empty error code are excluded, and so are rows with a null errcd, because a
        ' comparison with null is never true in SQL.
        strSQL = strSQL & " where errcd <> ''"
        ' kbn is used for sorting but is not selected; rows come out by prefecture, insurer, kbn,
        ' error code and month.
        strSQL = strSQL & " order by tb1.tcd , tb1.hcd , tb1.kbn , tb1.errcd , tb1.tuki"
        strSQL = strSQL & ";"

        Try
            ' Success and error handling match the other print functions, using the key HJERR印.
            If PrintExec("HJERR印", strSQL) = True Then
                ret = True
            End If
        Catch ex As Exception
            Throw New Exception("HJERR印" & ex.Message, ex)
        End Try
        Return ret
    End Function
End Class
