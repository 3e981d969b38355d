' Two functions each build one SQL query for a print layout and pass it, with a layout key, to
' PrintExec, returning True only when PrintExec returns True. Both read the class's shared values
' for fiscal year gﾈﾝﾄﾞ, year-month gﾈﾝｹﾞﾂ, prefecture and insurer numbers, and gikbn1, and write
' them into the query text as literals. HK35B印_Print reads HENK032B, and HK35印_Print reads HENK032
' with more columns plus an era-formatted date; apart from that, the joins, computed columns and
' filter are the same. Exceptions are rethrown with the layout key put in front of the message.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '高齢受給者証（35条）（保険者別）
    Function HK35B印_Print() As Boolean
        ' flg stays False unless PrintExec returns True, so a False result means PrintExec
        ' reported no success without throwing.
        Dim flg As Boolean = False
        Dim prtcnt As Integer = 0
        Dim sql As String = ""
        'データ取得

        sql = "select "
        sql += " tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0101 as tb1_H0101"
        sql += ",tb1.H0102 as tb1_H0102"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        ' DIV comes from a correlated subquery on the row's TCD/HCD pair, so it is null when no
        ' insurer master row matches.
        sql += ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV"
        ' Four era-year labels, from two years before gﾈﾝﾄﾞ to one year after, are computed in VB
        ' by cm.GetWareki with spaces removed. They are returned as constant columns so the layout
        ' can print them on every row.
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        '2021-11-18
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql += ", jm1.印刷F as jm1_印刷F"
        sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        ' Insurer numbers 0, 1 to 299 and 999 go back three months from gﾈﾝｹﾞﾂ, and any other
        ' number goes back two. For example, gﾈﾝｹﾞﾂ June 1 with insurer 350 gives April 1, and
        ' with insurer 120 gives March 1. The test uses the global insurer number, not each row's
        ' HCD, so one stuki applies to the whole result.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        ' stuki is embedded with the default Date-to-string conversion, so this column's text
        ' depends on the current culture, while the GENGO joins below use yyyyMMdd.
        sql += ",'" & stuki & "' as stuki"

        sql += " from HENK032B as tb1"
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The left join keeps insurers that have no status row; only status rows with DIV 'H' can
        ' match.
        sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' gm1, gm2 and gm3 each pick the GENGO row whose SDATE to EDATE range contains, in turn,
        ' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and stuki. The dates are compared as yyyyMMdd strings, which sort in date
        ' order.
        sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' With gikbn1 = 0, only insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected. With gikbn1 = 1, every insurer
        ' whose master SEL is 1 is selected. Any other gikbn1 matches nothing. HCD must also fall
        ' between 300 and 887, so a single insurer numbered outside that range returns no rows.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        sql += " ORDER BY tb1.hcd "
        sql += ";"

        Try
            If PrintExec("HK35B印", sql) Then
                flg = True
            End If
        Catch ex As Exception
            ' The original exception is kept as InnerException, and the layout key is put before
            ' its message with no separator.
            Throw New Exception("HK35B印" & ex.Message, ex)
        End Try
        Return flg
    End Function


    '高齢受給者証（35条）
    Function HK35印_Print() As Boolean
        ' As in the other function, flg becomes True only when PrintExec returns True.
        Dim flg As Boolean = False
        Dim prtcnt As Integer = 0
        Dim sql As String = ""
        'データ取得

        sql = "select "
        sql += " tb1.H0002 as tb1_H0002"
        sql += ",tb1.H0003 as tb1_H0003"
        sql += ",tb1.H0004 as tb1_H0004"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.H0033 as tb1_H0033"
        sql += ",tb1.H0034 as tb1_H0034"
        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"
        sql += ",tb1.H0153 as tb1_H0153"
        sql += ",tb1.H0154 as tb1_H0154"
        sql += ",tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0124 as tb1_H0124"
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0013 as tb1_H0013"
        sql += ",tb1.H0014 as tb1_H0014"
        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0022 as tb1_H0022"
        sql += ",tb1.H0023 as tb1_H0023"
        sql += ",tb1.H0024 as tb1_H0024"
        sql += ",tb1.H0041 as tb1_H0041"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0043 as tb1_H0043"
        sql += ",tb1.H0044 as tb1_H0044"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0114 as tb1_H0114"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0101 as tb1_H0101"
        sql += ",tb1.H0102 as tb1_H0102"
        sql += ",tb1.H0103 as tb1_H0103"
        sql += ",tb1.H0104 as tb1_H0104"
        sql += ",tb1.H0161 as tb1_H0161"
        sql += ",tb1.H0162 as tb1_H0162"
        sql += ",tb1.H0163 as tb1_H0163"
        sql += ",tb1.H0164 as tb1_H0164"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0181 as tb1_H0181"
        sql += ",tb1.H0182 as tb1_H0182"
        sql += ",tb1.H0183 as tb1_H0183"
        sql += ",tb1.H0184 as tb1_H0184"
        ' The DIV, era labels, master names, status and era columns match HK35B印_Print, so a
        ' layout change that relies on them should be made in both queries.
        sql += ",(select DIV from 保険者マスタ where  TCD=tb1.TCD  and  HCD=tb1.HCD) as DIV"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" & cm.GetWareki(DateAdd("yyyy", +1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        '2021-11-18
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql += ", jm1.印刷F as jm1_印刷F"
        sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        ' stuki uses the same three-month or two-month rule as HK35B印_Print, based on the global
        ' insurer number.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))

        sql += ",'" & stuki & "' as stuki"
        ' Builds the H0004 date in era form. The year is H0004's calendar year minus the first
        ' four digits of the era's SDATE, plus 1, and month and day lose their leading zeros. For
        ' example, H0004 2021-04-05 under an era starting 20190501 gives 2021 - 2019 + 1 = 3, so
        ' the era name followed by 3年4月5日.
        sql += ", (gg1.GENGO || to_number(to_char(tb1.H0004,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0004,'MM'),'99') || '月' || to_number(to_char(tb1.H0004,'DD'),'99') || '日') AS GH0004"

        sql += " from HENK032 as tb1"
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        sql += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        ' Unlike gm1 to gm3, which use fixed dates, gg1 matches each row by its own H0004 date.
        sql += " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0004,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0004,'YYYYMMDD')"
        ' The filter is the same as in HK35B印_Print: a single insurer when gikbn1 is 0, insurers
        ' with SEL 1 when gikbn1 is 1, and always HCD 300 to 887.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   " & gikbn1.ToString & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))  and  tb1.HCD between 300 and 887"
        sql += " ORDER BY tb1.hcd "
        sql += ";"

        Try
            If PrintExec("HK35印", sql) Then
                flg = True
            End If
        Catch ex As Exception
            Throw New Exception("HK35印" & ex.Message, ex)
        End Try
        Return flg
    End Function

End Class
