' Builds two report queries as SQL text and hands each, with its form key, to PrintExec, returning
' True only when PrintExec reports success. H05印_Print reads HENY06 and H0601印_Print reads
' HENY071. Both queries are otherwise alike: they join the insurer master, the prefecture master,
' the status table for DIV 'H' and three GENGO era rows, and they add four era-year strings that
' are computed in VB. Both depend on shared state set beforehand: gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, gikbn1 and cm. Every value is put into the SQL text as a literal, and no
' parameters are used.
Imports System.Data.OleDb

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' H05印刷
    ''' </summary>
    Public Function H05印_Print() As Boolean

        ' Starts as False, so the function returns False when PrintExec returns False.
        H05印_Print = False

        Dim strSQL As String = "" '//共通SQL文
        '//SQL文作成
        strSQL = "select "
        ' Each column is aliased with its table alias as a prefix, so that same-named columns from
        ' different tables, such as hm1_TNM and tm1_TNM, stay distinct in the result.
        strSQL &= " tb1.H0188 as tb1_H0188"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        ' The grid is eight blocks, H0011 through H0018, and each block has suffixes 01 to 17, for
        ' 136 columns. Keep each block complete when adding or removing columns.
        strSQL &= ",tb1.H001101 as tb1_H001101"
        strSQL &= ",tb1.H001102 as tb1_H001102"
        strSQL &= ",tb1.H001103 as tb1_H001103"
        strSQL &= ",tb1.H001104 as tb1_H001104"
        strSQL &= ",tb1.H001105 as tb1_H001105"
        strSQL &= ",tb1.H001106 as tb1_H001106"
        strSQL &= ",tb1.H001107 as tb1_H001107"
        strSQL &= ",tb1.H001108 as tb1_H001108"
        strSQL &= ",tb1.H001109 as tb1_H001109"
        strSQL &= ",tb1.H001110 as tb1_H001110"
        strSQL &= ",tb1.H001111 as tb1_H001111"
        strSQL &= ",tb1.H001112 as tb1_H001112"
        strSQL &= ",tb1.H001113 as tb1_H001113"
        strSQL &= ",tb1.H001114 as tb1_H001114"
        strSQL &= ",tb1.H001115 as tb1_H001115"
        strSQL &= ",tb1.H001116 as tb1_H001116"
        strSQL &= ",tb1.H001117 as tb1_H001117"
        strSQL &= ",tb1.H001201 as tb1_H001201"
        strSQL &= ",tb1.H001202 as tb1_H001202"
        strSQL &= ",tb1.H001203 as tb1_H001203"
        strSQL &= ",tb1.H001204 as tb1_H001204"
        strSQL &= ",tb1.H001205 as tb1_H001205"
        strSQL &= ",tb1.H001206 as tb1_H001206"
        strSQL &= ",tb1.H001207 as tb1_H001207"
        strSQL &= ",tb1.H001208 as tb1_H001208"
        strSQL &= ",tb1.H001209 as tb1_H001209"
        strSQL &= ",tb1.H001210 as tb1_H001210"
        strSQL &= ",tb1.H001211 as tb1_H001211"
        strSQL &= ",tb1.H001212 as tb1_H001212"
        strSQL &= ",tb1.H001213 as tb1_H001213"
        strSQL &= ",tb1.H001214 as tb1_H001214"
        strSQL &= ",tb1.H001215 as tb1_H001215"
        strSQL &= ",tb1.H001216 as tb1_H001216"
        strSQL &= ",tb1.H001217 as tb1_H001217"
        strSQL &= ",tb1.H001301 as tb1_H001301"
        strSQL &= ",tb1.H001302 as tb1_H001302"
        strSQL &= ",tb1.H001303 as tb1_H001303"
        strSQL &= ",tb1.H001304 as tb1_H001304"
        strSQL &= ",tb1.H001305 as tb1_H001305"
        strSQL &= ",tb1.H001306 as tb1_H001306"
        strSQL &= ",tb1.H001307 as tb1_H001307"
        strSQL &= ",tb1.H001308 as tb1_H001308"
        strSQL &= ",tb1.H001309 as tb1_H001309"
        strSQL &= ",tb1.H001310 as tb1_H001310"
        strSQL &= ",tb1.H001311 as tb1_H001311"
        strSQL &= ",tb1.H001312 as tb1_H001312"
        strSQL &= ",tb1.H001313 as tb1_H001313"
        strSQL &= ",tb1.H001314 as tb1_H001314"
        strSQL &= ",tb1.H001315 as tb1_H001315"
        strSQL &= ",tb1.H001316 as tb1_H001316"
        strSQL &= ",tb1.H001317 as tb1_H001317"
        strSQL &= ",tb1.H001401 as tb1_H001401"
        strSQL &= ",tb1.H001402 as tb1_H001402"
        strSQL &= ",tb1.H001403 as tb1_H001403"
        strSQL &= ",tb1.H001404 as tb1_H001404"
        strSQL &= ",tb1.H001405 as tb1_H001405"
        strSQL &= ",tb1.H001406 as tb1_H001406"
        strSQL &= ",tb1.H001407 as tb1_H001407"
        strSQL &= ",tb1.H001408 as tb1_H001408"
        strSQL &= ",tb1.H001409 as tb1_H001409"
        strSQL &= ",tb1.H001410 as tb1_H001410"
        strSQL &= ",tb1.H001411 as tb1_H001411"
        strSQL &= ",tb1.H001412 as tb1_H001412"
        strSQL &= ",tb1.H001413 as tb1_H001413"
        strSQL &= ",tb1.H001414 as tb1_H001414"
        strSQL &= ",tb1.H001415 as tb1_H001415"
        strSQL &= ",tb1.H001416 as tb1_H001416"
        strSQL &= ",tb1.H001417 as tb1_H001417"
        strSQL &= ",tb1.H001501 as tb1_H001501"
        strSQL &= ",tb1.H001502 as tb1_H001502"
        strSQL &= ",tb1.H001503 as tb1_H001503"
        strSQL &= ",tb1.H001504 as tb1_H001504"
        strSQL &= ",tb1.H001505 as tb1_H001505"
        strSQL &= ",tb1.H001506 as tb1_H001506"
        strSQL &= ",tb1.H001507 as tb1_H001507"
        strSQL &= ",tb1.H001508 as tb1_H001508"
        strSQL &= ",tb1.H001509 as tb1_H001509"
        strSQL &= ",tb1.H001510 as tb1_H001510"
        strSQL &= ",tb1.H001511 as tb1_H001511"
        strSQL &= ",tb1.H001512 as tb1_H001512"
        strSQL &= ",tb1.H001513 as tb1_H001513"
        strSQL &= ",tb1.H001514 as tb1_H001514"
        strSQL &= ",tb1.H001515 as tb1_H001515"
        strSQL &= ",tb1.H001516 as tb1_H001516"
        strSQL &= ",tb1.H001517 as tb1_H001517"
        strSQL &= ",tb1.H001601 as tb1_H001601"
        strSQL &= ",tb1.H001602 as tb1_H001602"
        strSQL &= ",tb1.H001603 as tb1_H001603"
        strSQL &= ",tb1.H001604 as tb1_H001604"
        strSQL &= ",tb1.H001605 as tb1_H001605"
        strSQL &= ",tb1.H001606 as tb1_H001606"
        strSQL &= ",tb1.H001607 as tb1_H001607"
        strSQL &= ",tb1.H001608 as tb1_H001608"
        strSQL &= ",tb1.H001609 as tb1_H001609"
        strSQL &= ",tb1.H001610 as tb1_H001610"
        strSQL &= ",tb1.H001611 as tb1_H001611"
        strSQL &= ",tb1.H001612 as tb1_H001612"
        strSQL &= ",tb1.H001613 as tb1_H001613"
        strSQL &= ",tb1.H001614 as tb1_H001614"
        strSQL &= ",tb1.H001615 as tb1_H001615"
        strSQL &= ",tb1.H001616 as tb1_H001616"
        strSQL &= ",tb1.H001617 as tb1_H001617"
        strSQL &= ",tb1.H001701 as tb1_H001701"
        strSQL &= ",tb1.H001702 as tb1_H001702"
        strSQL &= ",tb1.H001703 as tb1_H001703"
        strSQL &= ",tb1.H001704 as tb1_H001704"
        strSQL &= ",tb1.H001705 as tb1_H001705"
        strSQL &= ",tb1.H001706 as tb1_H001706"
        strSQL &= ",tb1.H001707 as tb1_H001707"
        strSQL &= ",tb1.H001708 as tb1_H001708"
        strSQL &= ",tb1.H001709 as tb1_H001709"
        strSQL &= ",tb1.H001710 as tb1_H001710"
        strSQL &= ",tb1.H001711 as tb1_H001711"
        strSQL &= ",tb1.H001712 as tb1_H001712"
        strSQL &= ",tb1.H001713 as tb1_H001713"
        strSQL &= ",tb1.H001714 as tb1_H001714"
        strSQL &= ",tb1.H001715 as tb1_H001715"
        strSQL &= ",tb1.H001716 as tb1_H001716"
        strSQL &= ",tb1.H001717 as tb1_H001717"
        strSQL &= ",tb1.H001801 as tb1_H001801"
        strSQL &= ",tb1.H001802 as tb1_H001802"
        strSQL &= ",tb1.H001803 as tb1_H001803"
        strSQL &= ",tb1.H001804 as tb1_H001804"
        strSQL &= ",tb1.H001805 as tb1_H001805"
        strSQL &= ",tb1.H001806 as tb1_H001806"
        strSQL &= ",tb1.H001807 as tb1_H001807"
        strSQL &= ",tb1.H001808 as tb1_H001808"
        strSQL &= ",tb1.H001809 as tb1_H001809"
        strSQL &= ",tb1.H001810 as tb1_H001810"
        strSQL &= ",tb1.H001811 as tb1_H001811"
        strSQL &= ",tb1.H001812 as tb1_H001812"
        strSQL &= ",tb1.H001813 as tb1_H001813"
        strSQL &= ",tb1.H001814 as tb1_H001814"
        strSQL &= ",tb1.H001815 as tb1_H001815"
        strSQL &= ",tb1.H001816 as tb1_H001816"
        strSQL &= ",tb1.H001817 as tb1_H001817"

        ' Four era-year strings are built for the years two before, one before, equal to and one
        ' after gﾈﾝﾄﾞ, with spaces removed. They go in as quoted constants, so every row carries
        ' the same four values. For gﾈﾝﾄﾞ 2021/04/01, the dates passed to GetWareki are
        ' 2019/04/01, 2020/04/01, 2021/04/01 and 2022/04/01.
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL &= ", hm1.TNM as hm1_TNM"
        strSQL &= ", hm1.HNM as hm1_HNM"
        strSQL &= ", tm1.TNM as tm1_TNM"


        ' The insurer code is shown as three-digit zero-padded text, and oldhcd is used when it is
        ' positive. With oldhcd 12 the result is '012'. With oldhcd 0 or null and hcd 45, the test
        ' fails and the result is '045'. FM stops to_char from adding a leading sign space.
        strSQL &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        strSQL &= ", jm1.印刷F as jm1_印刷F"
        strSQL &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is returned as 24-hour text, and the check date is returned unformatted.
        strSQL &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' The three GENGO joins below supply the era name and start date for three reference
        ' dates: gm1 for the year, gm2 for gﾈﾝｹﾞﾂ and gm3 for sttDate.
        strSQL &= ", gm1.GENGO as gm1_GENGO"
        strSQL &= ", gm1.SDATE as gm1_SDATE"
        strSQL &= ", gm2.GENGO as gm2_GENGO"
        strSQL &= ", gm2.SDATE as gm2_SDATE"
        strSQL &= ", gm3.GENGO as gm3_GENGO"
        strSQL &= ", gm3.SDATE as gm3_SDATE"
        Dim sttDate As Date
        ' sttDate is three months before gﾈﾝｹﾞﾂ when the insurer number is 0, 1 to 299, or 999,
        ' and two months before it otherwise. With gﾈﾝｹﾞﾂ 2021/06/01, number 100 gives 2021/03/01
        ' and number 350 gives 2021/04/01. IIf returns Object, and that value is converted to Date
        ' here.
        sttDate = IIf(((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999)), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki uses VB's default Date-to-String conversion, so its text follows the current
        ' culture. This differs from the fixed yyyyMMdd form used in the GENGO joins.
        strSQL &= ",'" & sttDate & "' as stuki"

        ' tb1 is the only source of rows. Every join is a left join, so a missing master, status
        ' or era row gives nulls in its columns and never drops the tb1 row.
        strSQL &= " from HENY06 as tb1"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The status row is matched on year, prefecture and insurer, and only rows with DIV 'H'
        ' are used.
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' When gﾈﾝﾄﾞ is exactly 2019/01/01, the era lookup date moves five months forward to
        ' 20190601. Any other year is looked up as is.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' The era range is checked by comparing yyyyMMdd strings, which sort in date order
            ' only if SDATE and EDATE hold the same eight-digit form. Two overlapping era rows
            ' would duplicate every tb1 row.
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If


        ' gm2 is the era covering gﾈﾝｹﾞﾂ, and gm3 is the era covering sttDate, so the period end
        ' and period start can fall in different eras.
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & sttDate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sttDate.ToString("yyyyMMdd") & "'"

        ' Rows must match the year and the prefecture. If gikbn1 is 0, only the insurer
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected. If gikbn1 is 1, every insurer whose master row has SEL = 1 is
        ' selected. Any other value of gikbn1 matches nothing. In both modes HCD must also lie
        ' between 300 and 887 inclusive, so with gikbn1 0 and insurer 100 the query returns no
        ' rows.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        ' Rows come out in ascending insurer code, one block per insurer.
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        ' PrintExec runs the query for form key H05印. Only a True result sets the return value.
        Try
            '//印刷実行
            If PrintExec("H05印", strSQL) = True Then
                H05印_Print = True
            End If
        Catch ex As Exception
            ' The form key is prefixed to the message with no separator, and the original
            ' exception is kept as InnerException.
            Throw New Exception("H05印" & ex.Message, ex)
        End Try

        Return H05印_Print

    End Function

    ''' <summary>
    ''' H0601印刷
    ''' </summary>
    Public Function H0601印_Print() As Boolean

        ' Starts as False, so the function returns False when PrintExec returns False.
        H0601印_Print = False

        Dim strSQL As String = "" '//共通SQL文
        '//SQL文作成
        strSQL = "select "
        ' This function selects a hand-picked set of single HENY071 columns rather than a numbered
        ' grid. From the era strings onward the statement matches H05印_Print, so a change to the
        ' shared part belongs in both functions.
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


        ' These era strings are the same four as in H05印_Print: two years before, one year before,
        ' the same year and one year after gﾈﾝﾄﾞ.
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
        Dim sttDate As Date
        ' sttDate follows the same rule as in H05œ_Print: three months back for insurer 0, 1 to
        ' 299 or 999, and two months back otherwise.
        sttDate = IIf(((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999)), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL &= ",'" & sttDate & "' as stuki"

        ' HENY071 is the only source of rows, and the joined tables only add columns.
        strSQL &= " from HENY071 as tb1"
        strSQL &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' As in H05印_Print, only gﾈﾝﾄﾞ 2019/01/01 is shifted five months, to 20190601, for the gm1
        ' era lookup.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"

        End If
        ' The gm2 and gm3 era lookups use gﾈﾝｹﾞﾂ and sttDate, compared as yyyyMMdd strings.
        strSQL &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL &= " left join GENGO as gm3 on gm3.SDATE <= '" & sttDate.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & sttDate.ToString("yyyyMMdd") & "'"

        ' The filter is the same as in H05印_Print: gikbn1 0 selects the single insurer, gikbn1 1
        ' selects insurers with SEL = 1, and HCD must always lie between 300 and 887.
        strSQL &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        strSQL &= " ORDER BY tb1.hcd "
        strSQL &= ";"

        ' PrintExec runs the query for form key H0601印. Only a True result sets the return value.
        Try
            '//印刷実行
            If PrintExec("H0601印", strSQL) = True Then
                H0601印_Print = True
            End If
        Catch ex As Exception
            ' The form key is prefixed to the message, and the original exception is kept as
            ' InnerException.
            Throw New Exception("H0601印" & ex.Message, ex)
        End Try

        Return H0601印_Print

    End Function

End Class
