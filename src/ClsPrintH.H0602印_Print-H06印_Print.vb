' Builds one SQL query per report and hands it, with a layout name, to PrintExec; the three
' variants differ in source table and in which HCD values they take. Each function reads shared
' page settings (gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1), so these must be set before
' any call, and their values are concatenated straight into the SQL text. Every query joins the
' source table to the 保険者マスタ and 都道府県ﾏｽﾀ masters and three times to GENGO. Every query also adds
' four year labels from cm.GetWareki as constant columns. H0602印 takes HCD 300–887 from HENY072,
' H06印 takes HCD 1–299 from HENY071, and H06公印 takes only HCD 999 from HENY071公.
Imports System.Data.OleDb
Imports SELNETIX.ClsCommon


Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec reports success for the "H0602印" layout. A False from
    ''' PrintExec leaves the initial False in place.
    ''' </summary>
    Public Function H0602印_Print() As Boolean
        H0602印_Print = False

        Dim strSQL As String = ""
        ' Each column is aliased with its table prefix, which keeps same-named columns apart; for
        ' example hm1.TNM and tm1.TNM come out as hm1_TNM and tm1_TNM.
        strSQL = "select "
        strSQL &= " tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0071 as tb1_H0071"
        strSQL &= ",tb1.H0073 as tb1_H0073"
        strSQL &= ",tb1.H0081_A as tb1_H0081_A"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0074 as tb1_H0074"
        strSQL &= ",tb1.H0154 as tb1_H0154"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0112 as tb1_H0112"

        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0184 as tb1_H0184"
        strSQL &= ",tb1.H0164 as tb1_H0164"
        strSQL &= ",tb1.H0192 as tb1_H0192"
        strSQL &= ",tb1.H0134 as tb1_H0134"
        strSQL &= ",tb1.H0174 as tb1_H0174"
        strSQL &= ",tb1.H0202 as tb1_H0202"
        strSQL &= ",tb1.H0212 as tb1_H0212"
        strSQL &= ",tb1.H0102 as tb1_H0102"
        strSQL &= ",tb1.H0144 as tb1_H0144"
        strSQL &= ",tb1.H0244 as tb1_H0244"
        strSQL &= ",tb1.H0264 as tb1_H0264"
        strSQL &= ",tb1.H0254 as tb1_H0254"
        strSQL &= ",tb1.H0234 as tb1_H0234"
        strSQL &= ",tb1.H0222 as tb1_H0222"
        strSQL &= ",tb1.H0274 as tb1_H0274"
        strSQL &= ",tb1.H0284 as tb1_H0284"
        strSQL &= ",tb1.H0291 as tb1_H0291"
        strSQL &= ",tb1.H0301 as tb1_H0301"
        strSQL &= ",tb1.H0311 as tb1_H0311"
        strSQL &= ",tb1.H0321 as tb1_H0321"
        strSQL &= ",tb1.H0292 as tb1_H0292"
        strSQL &= ",tb1.H0293 as tb1_H0293"
        strSQL &= ",tb1.H0313 as tb1_H0313"
        strSQL &= ",tb1.H0314 as tb1_H0314"
        strSQL &= ",tb1.H0331 as tb1_H0331"
        strSQL &= ",tb1.H0341 as tb1_H0341"
        strSQL &= ",tb1.H0351 as tb1_H0351"
        strSQL &= ",tb1.H0332 as tb1_H0332"
        strSQL &= ",tb1.H0342 as tb1_H0342"
        strSQL &= ",tb1.H0352 as tb1_H0352"
        strSQL &= ",tb1.H0333 as tb1_H0333"
        strSQL &= ",tb1.H0343 as tb1_H0343"
        strSQL &= ",tb1.H0353 as tb1_H0353"
        strSQL &= ",tb1.H0334 as tb1_H0334"
        strSQL &= ",tb1.H0344 as tb1_H0344"
        strSQL &= ",tb1.H0354 as tb1_H0354"
        strSQL &= ",tb1.H0372 as tb1_H0372"
        strSQL &= ",tb1.H0382 as tb1_H0382"
        ' The four year labels are computed in .NET, not in SQL. gﾈﾝﾄﾞ is shifted by −2, −1, 0 and
        ' +1 years, passed through cm.GetWareki with spaces removed, and embedded as a quoted
        ' literal, so every row carries the same four values. For gﾈﾝﾄﾞ = 2020/04/01 the inputs
        ' are 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 come from left joins, so the name columns are null for codes that are
        ' missing from the masters.
        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        ' Shows the older code when one is recorded (oldhcd > 0), otherwise the current code, as
        ' three digits. FM drops the leading sign space that to_char would add, so 7 becomes
        ' "007". With no master row, both codes are null and the column is null.
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time of day of ﾁｪｯｸ時間 is returned, as 24-hour text such as 14:05:09.
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 are the GENGO rows whose SDATE–EDATE range covers the gm1 lookup date,
        ' gﾈﾝｹﾞﾂ and w_date1, as set up by the joins below.
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"

        ' w_date1 steps back three months from gﾈﾝｹﾞﾂ when the global gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or
        ' within 1–299, and two months otherwise; And binds tighter than Or, so the range test
        ' forms one term. For gﾈﾝｹﾞﾂ = 2020/06/01 this gives 2020/03/01 for code 100 and
        ' 2020/04/01 for code 500. The test uses the global code, not each row's HCD, so one date
        ' applies to the whole result.
        Dim w_date1 As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is w_date1 turned to text by VB's default Date conversion, whose format follows
        ' the current culture. The GENGO joins below use a fixed yyyyMMdd form instead.
        strSQL &= ",'" & w_date1 & "' as stuki"

        strSQL &= " from HENY072 as tb1"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' 状況F is matched on year, prefecture and insurer code, limited to DIV 'H'. The left join
        ' keeps rows that have no status entry, with their jm1 columns null.
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' For a year start of 2019/01/01 the gm1 lookup date moves five months forward, to
        ' 2019/06/01. Any other gﾈﾝﾄﾞ is used as is.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 is found for gﾈﾝｹﾞﾂ and gm3 for w_date1 in the same way. If no GENGO range covers a
        ' date, its columns are null; overlapping ranges would repeat each source row.
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & w_date1.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & w_date1.ToString("yyyyMMdd") & "'"

        '単県は県ｺｰﾄﾞのみ 選択抽出時は保険者も
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"

        ' The filter above keeps year gﾈﾝﾄﾞ and prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. With gikbn1 = 0 it
        ' takes only HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, with gikbn1 = 1 every HCD whose master row has SEL
        ' = 1, and with any other gikbn1 nothing. All rows stay within HCD 300–887, so under
        ' gikbn1 = 0 a code outside that range returns no rows.
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        Try

            ' PrintExec receives the layout name and the finished SQL, and its Boolean becomes
            ' this function's result.
            If PrintExec("H0602印", strSQL) = True Then
                H0602印_Print = True
            End If

        Catch ex As Exception
            ' The new exception prefixes the layout name and keeps ex as InnerException, so the
            ' caller can tell which report failed.
            Throw New Exception("H0602印" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same flow as H0602印_Print, but it reads HENY071公 and adds the H0021–H0043 and H0011–H0013
    ''' columns. It has no 状況F join and so no jm1 columns, and it uses gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ only for
    ''' w_date1.
    ''' </summary>
    Public Function H06公印_Print() As Boolean
        H06公印_Print = False

        Dim strSQL As String = ""
        strSQL = "select "
        strSQL &= " tb1.H0021 as tb1_H0021"
        strSQL &= ",tb1.H0031 as tb1_H0031"
        strSQL &= ",tb1.H0032 as tb1_H0032"
        strSQL &= ",tb1.H0033 as tb1_H0033"
        strSQL &= ",tb1.H0041 as tb1_H0041"
        strSQL &= ",tb1.H0043 as tb1_H0043"
        strSQL &= ",tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0071 as tb1_H0071"
        strSQL &= ",tb1.H0073 as tb1_H0073"
        strSQL &= ",tb1.H0081_A as tb1_H0081_A"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0074 as tb1_H0074"
        strSQL &= ",tb1.H0154 as tb1_H0154"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0112 as tb1_H0112"

        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0184 as tb1_H0184"
        strSQL &= ",tb1.H0164 as tb1_H0164"
        strSQL &= ",tb1.H0192 as tb1_H0192"
        strSQL &= ",tb1.H0134 as tb1_H0134"
        strSQL &= ",tb1.H0174 as tb1_H0174"
        strSQL &= ",tb1.H0202 as tb1_H0202"
        strSQL &= ",tb1.H0212 as tb1_H0212"
        strSQL &= ",tb1.H0102 as tb1_H0102"
        strSQL &= ",tb1.H0144 as tb1_H0144"
        strSQL &= ",tb1.H0244 as tb1_H0244"
        strSQL &= ",tb1.H0264 as tb1_H0264"
        strSQL &= ",tb1.H0254 as tb1_H0254"
        strSQL &= ",tb1.H0234 as tb1_H0234"
        strSQL &= ",tb1.H0222 as tb1_H0222"
        strSQL &= ",tb1.H0274 as tb1_H0274"
        strSQL &= ",tb1.H0284 as tb1_H0284"
        strSQL &= ",tb1.H0291 as tb1_H0291"
        strSQL &= ",tb1.H0301 as tb1_H0301"
        strSQL &= ",tb1.H0311 as tb1_H0311"
        strSQL &= ",tb1.H0321 as tb1_H0321"
        strSQL &= ",tb1.H0292 as tb1_H0292"
        strSQL &= ",tb1.H0293 as tb1_H0293"
        strSQL &= ",tb1.H0313 as tb1_H0313"
        strSQL &= ",tb1.H0314 as tb1_H0314"
        strSQL &= ",tb1.H0331 as tb1_H0331"
        strSQL &= ",tb1.H0341 as tb1_H0341"
        strSQL &= ",tb1.H0351 as tb1_H0351"
        strSQL &= ",tb1.H0332 as tb1_H0332"
        strSQL &= ",tb1.H0342 as tb1_H0342"
        strSQL &= ",tb1.H0352 as tb1_H0352"
        strSQL &= ",tb1.H0333 as tb1_H0333"
        strSQL &= ",tb1.H0343 as tb1_H0343"
        strSQL &= ",tb1.H0353 as tb1_H0353"
        strSQL &= ",tb1.H0334 as tb1_H0334"
        strSQL &= ",tb1.H0344 as tb1_H0344"
        strSQL &= ",tb1.H0354 as tb1_H0354"
        strSQL &= ",tb1.H0372 as tb1_H0372"
        strSQL &= ",tb1.H0382 as tb1_H0382"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"

        ' w_date1 depends on the global gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, not on the fixed HCD 999 selected below.
        ' With a global code of 0 or 999 it is three months back, but with 500 the 999 rows get
        ' the two-month offset.
        Dim w_date1 As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL &= ",'" & w_date1 & "' as stuki"

        strSQL &= " from HENY071公 as tb1"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' The three functions repeat these GENGO joins, so a change to one needs copying to the
        ' others to keep their era columns alike.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & w_date1.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & w_date1.ToString("yyyyMMdd") & "'"

        ' Only HCD 999 rows for the chosen year and prefecture are read, regardless of gikbn1.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD = 999"
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        Try

            ' Uses layout name "H06公印", which is also the prefix of any rethrown message.
            If PrintExec("H06公印", strSQL) = True Then
                H06公印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("H06公印" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same query shape as H0602印_Print, including the 状況F join and jm1 columns. It reads HENY071,
    ''' adds the H0021–H0043 and H0011–H0013 columns, and limits HCD to 1–299.
    ''' </summary>
    Public Function H06印_Print() As Boolean
        H06印_Print = False

        Dim strSQL As String = ""
        strSQL = "select "
        strSQL &= " tb1.H0021 as tb1_H0021"
        strSQL &= ",tb1.H0031 as tb1_H0031"
        strSQL &= ",tb1.H0032 as tb1_H0032"
        strSQL &= ",tb1.H0033 as tb1_H0033"
        strSQL &= ",tb1.H0041 as tb1_H0041"
        strSQL &= ",tb1.H0043 as tb1_H0043"
        strSQL &= ",tb1.H0061 as tb1_H0061"
        strSQL &= ",tb1.H0071 as tb1_H0071"
        strSQL &= ",tb1.H0073 as tb1_H0073"
        strSQL &= ",tb1.H0081_A as tb1_H0081_A"
        strSQL &= ",tb1.H0122 as tb1_H0122"
        strSQL &= ",tb1.H0074 as tb1_H0074"
        strSQL &= ",tb1.H0154 as tb1_H0154"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0051 as tb1_H0051"
        strSQL &= ",tb1.H0052 as tb1_H0052"
        strSQL &= ",tb1.H0112 as tb1_H0112"

        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.H0053 as tb1_H0053"
        strSQL &= ",tb1.H0092 as tb1_H0092"
        strSQL &= ",tb1.H0184 as tb1_H0184"
        strSQL &= ",tb1.H0164 as tb1_H0164"
        strSQL &= ",tb1.H0192 as tb1_H0192"
        strSQL &= ",tb1.H0134 as tb1_H0134"
        strSQL &= ",tb1.H0174 as tb1_H0174"
        strSQL &= ",tb1.H0202 as tb1_H0202"
        strSQL &= ",tb1.H0212 as tb1_H0212"
        strSQL &= ",tb1.H0102 as tb1_H0102"
        strSQL &= ",tb1.H0144 as tb1_H0144"
        strSQL &= ",tb1.H0244 as tb1_H0244"
        strSQL &= ",tb1.H0264 as tb1_H0264"
        strSQL &= ",tb1.H0254 as tb1_H0254"
        strSQL &= ",tb1.H0234 as tb1_H0234"
        strSQL &= ",tb1.H0222 as tb1_H0222"
        strSQL &= ",tb1.H0274 as tb1_H0274"
        strSQL &= ",tb1.H0284 as tb1_H0284"
        strSQL &= ",tb1.H0291 as tb1_H0291"
        strSQL &= ",tb1.H0301 as tb1_H0301"
        strSQL &= ",tb1.H0311 as tb1_H0311"
        strSQL &= ",tb1.H0321 as tb1_H0321"
        strSQL &= ",tb1.H0292 as tb1_H0292"
        strSQL &= ",tb1.H0293 as tb1_H0293"
        strSQL &= ",tb1.H0313 as tb1_H0313"
        strSQL &= ",tb1.H0314 as tb1_H0314"
        strSQL &= ",tb1.H0331 as tb1_H0331"
        strSQL &= ",tb1.H0341 as tb1_H0341"
        strSQL &= ",tb1.H0351 as tb1_H0351"
        strSQL &= ",tb1.H0332 as tb1_H0332"
        strSQL &= ",tb1.H0342 as tb1_H0342"
        strSQL &= ",tb1.H0352 as tb1_H0352"
        strSQL &= ",tb1.H0333 as tb1_H0333"
        strSQL &= ",tb1.H0343 as tb1_H0343"
        strSQL &= ",tb1.H0353 as tb1_H0353"
        strSQL &= ",tb1.H0334 as tb1_H0334"
        strSQL &= ",tb1.H0344 as tb1_H0344"
        strSQL &= ",tb1.H0354 as tb1_H0354"
        strSQL &= ",tb1.H0372 as tb1_H0372"
        strSQL &= ",tb1.H0382 as tb1_H0382"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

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

        ' Under gikbn1 = 0 any returned row has the selected code in 1–299, so w_date1 is three
        ' months before gﾈﾝｹﾞﾂ. Under gikbn1 = 1 it still follows the global code; for example
        ' 2020/06/01 becomes 2020/04/01 if that code is 500.
        Dim w_date1 As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL &= ",'" & w_date1 & "' as stuki"

        strSQL &= " from HENY071 as tb1"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' The gm1 lookup date follows the same 2019/01/01 rule as in the other two functions.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & w_date1.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & w_date1.ToString("yyyyMMdd") & "'"

        '単県は県ｺｰﾄﾞのみ 選択抽出時は保険者も
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 001 and 299"

        ' The filter above works as in H0602印_Print but bounds HCD to 001–299, which reads
        ' numerically as 1–299. The SEL subquery yields null when the master has no row, so such
        ' insurers are left out under gikbn1 = 1.
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        Try

            ' Layout "H06印"; the function returns True only when PrintExec succeeds.
            If PrintExec("H06印", strSQL) = True Then
                H06印_Print = True
            End If

        Catch ex As Exception
            Throw New Exception("H06印" & ex.Message, ex)
        End Try
    End Function


End Class
