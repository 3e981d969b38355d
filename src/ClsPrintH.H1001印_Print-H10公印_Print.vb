' Builds the SQL for three printed reports and passes each to PrintExec. Each function assembles
' one SELECT over its own table (HENY111, HENY112 or HENY11公). The table is left-joined to 保険者マスタ,
' 都道府県ﾏｽﾀ and three GENGO lookups, plus 状況F in the first two. No parameters are taken: every
' filter and date comes from the shared members gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gikbn1, and from the helper cm, so these must be set before any call. The values are spliced
' into the SQL as literals. Each function returns True only when PrintExec does, and rethrows
' failures with the report name in front.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

#Region "H10：都道府県改善所長殿"

    ''' <summary>
    ''' Returns False when PrintExec reports False, returns True when it reports True, and throws
    ''' when it throws.
    ''' </summary>
    Public Function H1001印_Print() As Boolean
        Dim Result As Boolean = False
        Dim strsql As String = ""
        '
        strsql = "select "
        strsql += " tb1.H0111 as tb1_H0111"
        strsql += ",tb1.H0134 as tb1_H0134"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0113 as tb1_H0113"
        strsql += ",tb1.H0121 as tb1_H0121"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0123 as tb1_H0123"
        strsql += ",tb1.H0131 as tb1_H0131"
        strsql += ",tb1.H0132 as tb1_H0132"
        strsql += ",tb1.H0133 as tb1_H0133"
        strsql += ",tb1.H0135 as tb1_H0135"
        strsql += ",tb1.H0211 as tb1_H0211"
        strsql += ",tb1.H0212 as tb1_H0212"
        strsql += ",tb1.H0213 as tb1_H0213"
        strsql += ",tb1.H0221 as tb1_H0221"
        strsql += ",tb1.H0222 as tb1_H0222"
        strsql += ",tb1.H0223 as tb1_H0223"
        strsql += ",tb1.H0231 as tb1_H0231"
        strsql += ",tb1.H0232 as tb1_H0232"
        strsql += ",tb1.H0233 as tb1_H0233"
        strsql += ",tb1.H0235 as tb1_H0235"
        strsql += ",tb1.H0311 as tb1_H0311"
        strsql += ",tb1.H0312 as tb1_H0312"
        strsql += ",tb1.H0313 as tb1_H0313"
        strsql += ",tb1.H0321 as tb1_H0321"
        strsql += ",tb1.H0322 as tb1_H0322"
        strsql += ",tb1.H0323 as tb1_H0323"
        strsql += ",tb1.H0331 as tb1_H0331"
        strsql += ",tb1.H0332 as tb1_H0332"
        strsql += ",tb1.H0333 as tb1_H0333"
        strsql += ",tb1.H0335 as tb1_H0335"
        strsql += ",tb1.H0411 as tb1_H0411"
        strsql += ",tb1.H0412 as tb1_H0412"
        strsql += ",tb1.H0413 as tb1_H0413"
        strsql += ",tb1.H0421 as tb1_H0421"
        strsql += ",tb1.H0422 as tb1_H0422"
        strsql += ",tb1.H0423 as tb1_H0423"
        strsql += ",tb1.H0431 as tb1_H0431"
        strsql += ",tb1.H0432 as tb1_H0432"
        strsql += ",tb1.H0433 as tb1_H0433"
        strsql += ",tb1.H0435 as tb1_H0435"
        strsql += ",tb1.H0511 as tb1_H0511"
        strsql += ",tb1.H0512 as tb1_H0512"
        strsql += ",tb1.H0513 as tb1_H0513"
        strsql += ",tb1.H0521 as tb1_H0521"
        strsql += ",tb1.H0522 as tb1_H0522"
        strsql += ",tb1.H0523 as tb1_H0523"
        strsql += ",tb1.H0531 as tb1_H0531"
        strsql += ",tb1.H0532 as tb1_H0532"
        strsql += ",tb1.H0533 as tb1_H0533"
        strsql += ",tb1.H0535 as tb1_H0535"
        strsql += ",tb1.H0051 as tb1_H0051"
        strsql += ",tb1.H0052 as tb1_H0052"
        strsql += ",tb1.H0053 as tb1_H0053"
        strsql += ",tb1.H0061 as tb1_H0061"
        strsql += ",tb1.H0062 as tb1_H0062"
        strsql += ",tb1.H0063 as tb1_H0063"
        strsql += ",tb1.H0071 as tb1_H0071"
        strsql += ",tb1.H0072 as tb1_H0072"
        strsql += ",tb1.H0073 as tb1_H0073"
        strsql += ",tb1.H0234 as tb1_H0234"
        strsql += ",tb1.H0334 as tb1_H0334"
        strsql += ",tb1.H0434 as tb1_H0434"
        strsql += ",tb1.H0534 as tb1_H0534"


        ' The four labels are computed once in .NET from gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years,
        ' with all spaces removed. They are added to every row as constant string columns; for
        ' gﾈﾝﾄﾞ = 2020/04/01, cm.GetWareki gets 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' Because all master tables are left-joined, a row of tb1 with no master match is still
        ' printed, with these columns null.
        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"
        strsql += ", tm1.TNM as tm1_TNM"

        ' Prefers oldhcd when it is positive, otherwise hcd, zero-padded to three digits: hcd 5
        ' gives "005", and oldhcd 42 gives "042" whatever hcd is. With no 保険者マスタ row the else
        ' branch yields null.
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strsql += ", jm1.印刷F as jm1_印刷F"
        strsql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time part of ﾁｪｯｸ時間 is kept, as 24-hour text such as "14:05:09".
        strsql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        ' gm1, gm2 and gm3 each pick the GENGO row whose SDATE–EDATE range holds one date: the
        ' date from gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and stuki respectively.
        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"
        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"
        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"

        ' Picks a date three months before gﾈﾝｹﾞﾂ when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or from 1 to 299,
        ' and two months before otherwise. With gﾈﾝｹﾞﾂ = 2020/06/01, 100 gives 2020/03/01 and 350
        ' gives 2020/04/01. IIf evaluates both branches before choosing.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd(DateInterval.Month, -3, gﾈﾝｹﾞﾂ), DateAdd(DateInterval.Month, -2, gﾈﾝｹﾞﾂ))
        ' stuki is derived from the shared gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, not per row, so every row gets the same
        ' value. Its text comes from the default Date-to-String conversion, unlike the yyyyMMdd
        ' form used in the joins.
        strsql += ",'" & stuki & "' as stuki"


        strsql += " from HENY111 as tb1"
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        ' Only 状況F rows with DIV 'H' and the same NENDO, TCD and HCD are joined.
        strsql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Matches only when gﾈﾝﾄﾞ is exactly 2019/01/01. In that case gm1 is looked up at five
        ' months later, 20190601, instead of 20190101.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' SDATE and EDATE are compared as yyyyMMdd text, which orders the same way as the dates
        ' themselves.
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is compared with gﾈﾝﾄﾞ's default string form, so that text must match how NENDO is
        ' stored.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strsql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' gikbn1 selects the mode. With 0, only the single HCD equal to gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is kept. With
        ' 1, every HCD whose 保険者マスタ row has SEL = 1 is kept. Any other value keeps no rows.
        strsql += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " "
        strsql += " and   " & gikbn1.ToString() & " = 0)"
        ' The scalar subquery must return at most one 保険者マスタ row per TCD and HCD for the
        ' comparison to work.
        strsql += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))"
        ' This range applies in both modes. With gikbn1 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 150, the query
        ' returns no rows.
        strsql += "  and  tb1.HCD between 300 and 887"
        strsql += " ORDER BY tb1.hcd "

        strsql += ";"
        Try
            ' The first argument names the report that PrintExec runs the SQL for.
            If PrintExec("H1001印", strsql) = True Then
                Result = True
            End If
        Catch ex As Exception
            ' The report name is prefixed directly to the message with no separator. The original
            ' exception is kept as InnerException.
            Throw New Exception("H1001印" & ex.Message, ex)
        Finally

        End Try
        Return Result
    End Function
    '
    Public Function H1002印_Print() As Boolean
        ' Same query shape as H1001印_Print, but it reads HENY112 and omits the H0051–H0073
        ' columns.
        Dim Result As Boolean = False
        Dim strsql As String = ""
        '
        strsql = "select "
        strsql += " tb1.H0111 as tb1_H0111"
        strsql += ",tb1.H0134 as tb1_H0134"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0113 as tb1_H0113"
        strsql += ",tb1.H0121 as tb1_H0121"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0123 as tb1_H0123"
        strsql += ",tb1.H0131 as tb1_H0131"
        strsql += ",tb1.H0132 as tb1_H0132"
        strsql += ",tb1.H0133 as tb1_H0133"
        strsql += ",tb1.H0135 as tb1_H0135"
        strsql += ",tb1.H0211 as tb1_H0211"
        strsql += ",tb1.H0212 as tb1_H0212"
        strsql += ",tb1.H0213 as tb1_H0213"
        strsql += ",tb1.H0221 as tb1_H0221"
        strsql += ",tb1.H0222 as tb1_H0222"
        strsql += ",tb1.H0223 as tb1_H0223"
        strsql += ",tb1.H0231 as tb1_H0231"
        strsql += ",tb1.H0232 as tb1_H0232"
        strsql += ",tb1.H0233 as tb1_H0233"
        strsql += ",tb1.H0235 as tb1_H0235"
        strsql += ",tb1.H0311 as tb1_H0311"
        strsql += ",tb1.H0312 as tb1_H0312"
        strsql += ",tb1.H0313 as tb1_H0313"
        strsql += ",tb1.H0321 as tb1_H0321"
        strsql += ",tb1.H0322 as tb1_H0322"
        strsql += ",tb1.H0323 as tb1_H0323"
        strsql += ",tb1.H0331 as tb1_H0331"
        strsql += ",tb1.H0332 as tb1_H0332"
        strsql += ",tb1.H0333 as tb1_H0333"
        strsql += ",tb1.H0335 as tb1_H0335"
        strsql += ",tb1.H0411 as tb1_H0411"
        strsql += ",tb1.H0412 as tb1_H0412"
        strsql += ",tb1.H0413 as tb1_H0413"
        strsql += ",tb1.H0421 as tb1_H0421"
        strsql += ",tb1.H0422 as tb1_H0422"
        strsql += ",tb1.H0423 as tb1_H0423"
        strsql += ",tb1.H0431 as tb1_H0431"
        strsql += ",tb1.H0432 as tb1_H0432"
        strsql += ",tb1.H0433 as tb1_H0433"
        strsql += ",tb1.H0435 as tb1_H0435"
        strsql += ",tb1.H0511 as tb1_H0511"
        strsql += ",tb1.H0512 as tb1_H0512"
        strsql += ",tb1.H0513 as tb1_H0513"
        strsql += ",tb1.H0521 as tb1_H0521"
        strsql += ",tb1.H0522 as tb1_H0522"
        strsql += ",tb1.H0523 as tb1_H0523"
        strsql += ",tb1.H0531 as tb1_H0531"
        strsql += ",tb1.H0532 as tb1_H0532"
        strsql += ",tb1.H0533 as tb1_H0533"
        strsql += ",tb1.H0535 as tb1_H0535"
        strsql += ",tb1.H0234 as tb1_H0234"
        strsql += ",tb1.H0334 as tb1_H0334"
        strsql += ",tb1.H0434 as tb1_H0434"
        strsql += ",tb1.H0534 as tb1_H0534"

        ' These labels, the joins and the stuki rule must stay identical to the other two
        ' functions, or the same report year would render differently.
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"
        strsql += ", tm1.TNM as tm1_TNM"
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strsql += ", jm1.印刷F as jm1_印刷F"
        strsql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strsql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"
        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"
        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"

        ' Same rule as in H1001印_Print: a fixed three- or two-month offset from gﾈﾝｹﾞﾂ, chosen by
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd(DateInterval.Month, -3, gﾈﾝｹﾞﾂ), DateAdd(DateInterval.Month, -2, gﾈﾝｹﾞﾂ))
        strsql += ",'" & stuki & "' as stuki"

        ' Only the source table differs here. The joins and filters below repeat H1001印_Print line
        ' for line.
        strsql += " from HENY112 as tb1"
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        strsql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' The 2019/01/01 case again moves the gm1 lookup date to 20190601.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' The gikbn1 modes and the HCD 300–887 range work exactly as in H1001印_Print.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strsql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        strsql += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " "
        strsql += " and   " & gikbn1.ToString() & " = 0)"
        strsql += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString() & "= 1))"
        strsql += "  and  tb1.HCD between 300 and 887"
        strsql += " ORDER BY tb1.hcd "

        strsql += ";"
        Try
            ' A False from PrintExec is passed through as False without an exception.
            If PrintExec("H1002印", strsql) = True Then
                Result = True
            End If
        Catch ex As Exception
            ' The thrown message starts with "H1002印" so the caller can tell which report failed.
            Throw New Exception("H1002印" & ex.Message, ex)
        Finally

        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Selects the single HCD = 999 row for the current TCD and NENDO. There is no 状況F join, so no
    ''' jm1 columns are present.
    ''' </summary>
    Public Function H10公印_Print() As Boolean
        Dim Result As Boolean = False
        Dim strsql As String = ""
        '
        strsql = "select "
        strsql += " tb1.H0111 as tb1_H0111"
        strsql += ",tb1.H0134 as tb1_H0134"
        strsql += ",tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"
        strsql += ",tb1.H0112 as tb1_H0112"
        strsql += ",tb1.H0113 as tb1_H0113"
        strsql += ",tb1.H0121 as tb1_H0121"
        strsql += ",tb1.H0122 as tb1_H0122"
        strsql += ",tb1.H0123 as tb1_H0123"
        strsql += ",tb1.H0131 as tb1_H0131"
        strsql += ",tb1.H0132 as tb1_H0132"
        strsql += ",tb1.H0133 as tb1_H0133"
        strsql += ",tb1.H0135 as tb1_H0135"
        strsql += ",tb1.H0211 as tb1_H0211"
        strsql += ",tb1.H0212 as tb1_H0212"
        strsql += ",tb1.H0213 as tb1_H0213"
        strsql += ",tb1.H0221 as tb1_H0221"
        strsql += ",tb1.H0222 as tb1_H0222"
        strsql += ",tb1.H0223 as tb1_H0223"
        strsql += ",tb1.H0231 as tb1_H0231"
        strsql += ",tb1.H0232 as tb1_H0232"
        strsql += ",tb1.H0233 as tb1_H0233"
        strsql += ",tb1.H0235 as tb1_H0235"
        strsql += ",tb1.H0311 as tb1_H0311"
        strsql += ",tb1.H0312 as tb1_H0312"
        strsql += ",tb1.H0313 as tb1_H0313"
        strsql += ",tb1.H0321 as tb1_H0321"
        strsql += ",tb1.H0322 as tb1_H0322"
        strsql += ",tb1.H0323 as tb1_H0323"
        strsql += ",tb1.H0331 as tb1_H0331"
        strsql += ",tb1.H0332 as tb1_H0332"
        strsql += ",tb1.H0333 as tb1_H0333"
        strsql += ",tb1.H0335 as tb1_H0335"
        strsql += ",tb1.H0411 as tb1_H0411"
        strsql += ",tb1.H0412 as tb1_H0412"
        strsql += ",tb1.H0413 as tb1_H0413"
        strsql += ",tb1.H0421 as tb1_H0421"
        strsql += ",tb1.H0422 as tb1_H0422"
        strsql += ",tb1.H0423 as tb1_H0423"
        strsql += ",tb1.H0431 as tb1_H0431"
        strsql += ",tb1.H0432 as tb1_H0432"
        strsql += ",tb1.H0433 as tb1_H0433"
        strsql += ",tb1.H0435 as tb1_H0435"
        strsql += ",tb1.H0511 as tb1_H0511"
        strsql += ",tb1.H0512 as tb1_H0512"
        strsql += ",tb1.H0513 as tb1_H0513"
        strsql += ",tb1.H0521 as tb1_H0521"
        strsql += ",tb1.H0522 as tb1_H0522"
        strsql += ",tb1.H0523 as tb1_H0523"
        strsql += ",tb1.H0531 as tb1_H0531"
        strsql += ",tb1.H0532 as tb1_H0532"
        strsql += ",tb1.H0533 as tb1_H0533"
        strsql += ",tb1.H0535 as tb1_H0535"
        strsql += ",tb1.H0051 as tb1_H0051"
        strsql += ",tb1.H0052 as tb1_H0052"
        strsql += ",tb1.H0053 as tb1_H0053"
        strsql += ",tb1.H0061 as tb1_H0061"
        strsql += ",tb1.H0062 as tb1_H0062"
        strsql += ",tb1.H0063 as tb1_H0063"
        strsql += ",tb1.H0071 as tb1_H0071"
        strsql += ",tb1.H0072 as tb1_H0072"
        strsql += ",tb1.H0073 as tb1_H0073"
        ' These columns (H0081, H0082 and the H0x61/H0x62 pairs) appear only in this query, since
        ' only HENY11公 is read for them.
        strsql += ",tb1.H0081 as tb1_H0081"
        strsql += ",tb1.H0082 as tb1_H0082"
        strsql += ",tb1.H0234 as tb1_H0234"
        strsql += ",tb1.H0334 as tb1_H0334"
        strsql += ",tb1.H0434 as tb1_H0434"
        strsql += ",tb1.H0534 as tb1_H0534"

        strsql += ",tb1.H0161 as tb1_H0161"
        strsql += ",tb1.H0162 as tb1_H0162"

        strsql += ",tb1.H0261 as tb1_H0261"
        strsql += ",tb1.H0262 as tb1_H0262"

        strsql += ",tb1.H0361 as tb1_H0361"
        strsql += ",tb1.H0362 as tb1_H0362"

        strsql += ",tb1.H0461 as tb1_H0461"
        strsql += ",tb1.H0462 as tb1_H0462"

        strsql += ",tb1.H0561 as tb1_H0561"
        strsql += ",tb1.H0562 as tb1_H0562"

        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strsql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strsql += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strsql += ", hm1.TNM as hm1_TNM"
        strsql += ", hm1.HNM as hm1_HNM"
        strsql += ", tm1.TNM as tm1_TNM"
        strsql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"


        strsql += ", gm1.GENGO as gm1_GENGO"
        strsql += ", gm1.SDATE as gm1_SDATE"
        strsql += ", gm2.GENGO as gm2_GENGO"
        strsql += ", gm2.SDATE as gm2_SDATE"
        strsql += ", gm3.GENGO as gm3_GENGO"
        strsql += ", gm3.SDATE as gm3_SDATE"
        ' stuki still follows gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ even though the filter below fixes HCD at 999. With
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 350 it is two months back, not three.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd(DateInterval.Month, -3, gﾈﾝｹﾞﾂ), DateAdd(DateInterval.Month, -2, gﾈﾝｹﾞﾂ))
        strsql += ",'" & stuki & "' as stuki"


        strsql += " from HENY11公 as tb1"
        strsql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strsql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Uses the same gm1 date rule as the other two reports.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strsql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        strsql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strsql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' gikbn1 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ play no part in this filter, so the HCD 300–887 range does not
        ' apply.
        strsql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strsql += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & ""
        ' At most the rows of HCD 999 are returned, so ordering by hcd has no effect unless there
        ' are several.
        strsql += " and  tb1.HCD = 999"
        strsql += " ORDER BY tb1.hcd "

        strsql += ";"
        Try
            ' PrintExec gets the report name "H10公印" together with this SQL.
            If PrintExec("H10公印", strsql) = True Then
                Result = True
            End If
        Catch ex As Exception
            ' The failure is wrapped with the report name in the same way as in the other two
            ' functions.
            Throw New Exception("H10公印" & ex.Message, ex)
        Finally

        End Try
        Return Result
    End Function


#End Region


End Class
