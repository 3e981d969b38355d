' Builds one SQL SELECT for each of the two report variants and hands it, with a report ID, to
' PrintExec, which does the output. The queries read shared settings at call time: the fiscal-year
' date gﾈﾝﾄﾞ, the month date gﾈﾝｹﾞﾂ, the prefecture number, the insurer number and the mode flag
' gikbn1. These must be set before either function runs, because every date, era lookup and filter
' comes from them. The first query reads HENY08011A on its own. The second pairs HENY08011 with
' HENY08012 and returns a much wider column set. Both return True only when PrintExec succeeds,
' and both rethrow a failure with the report ID at the front of the message.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

#Region "H204 新後期高齢者負担額内訳集計表"
    ''' <summary>H204 新後期高齢者負担額内訳集計表（全国）</summary>
    Public Function H0701Z印_Print() As Boolean
        ' The result stays False unless PrintExec returns True. An exception from PrintExec never
        ' reaches the Return; it is rethrown below instead.
        Dim bRtn As Boolean = False

        '帳票出力用SQL
        Dim sSql As String = ""

        '帳票出力用SQL
        sSql = ""
        ' Each selected column gets an alias with its table prefix (tb1_, hm1_, tm1_ and so on).
        ' This keeps same-named columns from different tables apart in the result, such as TNM
        ' from both hm1 and tm1.
        sSql &= "select "
        sSql &= " tb1.NENDO as tb1_NENDO"
        sSql &= ",tb1.TCD as tb1_TCD"
        sSql &= ",tb1.HCD as tb1_HCD"
        sSql &= ",tb1.H2171 as tb1_H2171"
        sSql &= ",tb1.H2173 as tb1_H2173"
        sSql &= ",tb1.H2177 as tb1_H2177"
        sSql &= ",tb1.H204001 as tb1_H204001"
        sSql &= ",tb1.H204002 as tb1_H204002"
        sSql &= ",tb1.H204003 as tb1_H204003"
        sSql &= ",tb1.H204004 as tb1_H204004"
        sSql &= ",tb1.H204005 as tb1_H204005"
        sSql &= ",tb1.H204006 as tb1_H204006"
        sSql &= ",tb1.H204007 as tb1_H204007"
        sSql &= ",tb1.H204008 as tb1_H204008"
        sSql &= ",tb1.H204009 as tb1_H204009"
        sSql &= ",tb1.H204101 as tb1_H204101"
        sSql &= ",tb1.H204102 as tb1_H204102"
        sSql &= ",tb1.H204103 as tb1_H204103"
        sSql &= ",tb1.H204104 as tb1_H204104"
        sSql &= ",tb1.H204105 as tb1_H204105"
        sSql &= ",tb1.H204106 as tb1_H204106"
        sSql &= ",tb1.H204107 as tb1_H204107"
        sSql &= ",tb1.H204108 as tb1_H204108"
        sSql &= ",tb1.H204109 as tb1_H204109"
        sSql &= ",tb1.H204301 as tb1_H204301"
        sSql &= ",tb1.H204302 as tb1_H204302"
        sSql &= ",tb1.H204303 as tb1_H204303"
        sSql &= ",tb1.H204304 as tb1_H204304"
        sSql &= ",tb1.H204305 as tb1_H204305"
        sSql &= ",tb1.H204306 as tb1_H204306"
        sSql &= ",tb1.H204307 as tb1_H204307"
        sSql &= ",tb1.H204308 as tb1_H204308"
        sSql &= ",tb1.H204309 as tb1_H204309"
        sSql &= ",tb1.H204601 as tb1_H204601"
        sSql &= ",tb1.H204602 as tb1_H204602"
        sSql &= ",tb1.H204603 as tb1_H204603"
        sSql &= ",tb1.H204604 as tb1_H204604"
        sSql &= ",tb1.H204605 as tb1_H204605"
        sSql &= ",tb1.H204606 as tb1_H204606"
        sSql &= ",tb1.H204607 as tb1_H204607"
        sSql &= ",tb1.H204608 as tb1_H204608"
        sSql &= ",tb1.H204609 as tb1_H204609"
        sSql &= ",tb1.H204701 as tb1_H204701"
        sSql &= ",tb1.H204702 as tb1_H204702"
        sSql &= ",tb1.H204703 as tb1_H204703"
        sSql &= ",tb1.H204704 as tb1_H204704"
        sSql &= ",tb1.H204705 as tb1_H204705"
        sSql &= ",tb1.H204706 as tb1_H204706"
        sSql &= ",tb1.H204707 as tb1_H204707"
        sSql &= ",tb1.H204708 as tb1_H204708"
        sSql &= ",tb1.H204709 as tb1_H204709"
        sSql &= ",tb1.H204201 as tb1_H204201"
        sSql &= ",tb1.H204202 as tb1_H204202"
        sSql &= ",tb1.H204203 as tb1_H204203"
        sSql &= ",tb1.H204204 as tb1_H204204"
        sSql &= ",tb1.H204205 as tb1_H204205"
        sSql &= ",tb1.H204206 as tb1_H204206"
        sSql &= ",tb1.H204207 as tb1_H204207"
        sSql &= ",tb1.H204208 as tb1_H204208"
        sSql &= ",tb1.H204209 as tb1_H204209"

        ' The four era-text columns are computed in VB, not in the database. The fiscal-year date
        ' is shifted by -2, -1, 0 and +1 years and passed to cm.GetWareki. Spaces are stripped and
        ' the text is embedded as a quoted literal, so every row carries the same four values. For
        ' a fiscal-year date in year y, the dates used fall in y-2, y-1, y and y+1, keeping the
        ' same month and day.
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sSql &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sSql &= ", hm1.TNM as hm1_TNM"
        sSql &= ", hm1.HNM as hm1_HNM"
        sSql &= ", tm1.TNM as tm1_TNM"
        ' The code shown is oldhcd when oldhcd is positive, otherwise hcd. 'FM000' zero-pads to
        ' three digits with no leading blank: hcd 305 with oldhcd 0 gives "305", and oldhcd 12
        ' gives "012". A null oldhcd makes the test unknown, so it also falls back to hcd.
        sSql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sSql &= ", jm1.印刷F as jm1_印刷F"
        sSql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time comes back as 24-hour text such as 14:05:09, not as a time value.
        sSql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' Three era rows are read: gm1 for the fiscal-year date, gm2 for the month date gﾈﾝｹﾞﾂ and
        ' gm3 for the derived date gstuki. Each is matched by the GENGO joins further down.
        sSql &= ", gm1.GENGO as gm1_GENGO"
        sSql &= ", gm1.SDATE as gm1_SDATE"
        sSql &= ", gm2.GENGO as gm2_GENGO"
        sSql &= ", gm2.SDATE as gm2_SDATE"
        sSql &= ", gm3.GENGO as gm3_GENGO"
        sSql &= ", gm3.SDATE as gm3_SDATE"

        ' And binds tighter than Or, so the test reads (1 to 299) or 0 or 999. Those insurer
        ' numbers step back three months from gﾈﾝｹﾞﾂ, and all others step back two. With a June
        ' month date, insurer 0 gives March and insurer 350 gives April. The choice follows the
        ' selected insurer number, not each row's HCD, so in the gikbn1 = 1 mode every row gets
        ' the same date.
        Dim gstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The Date is concatenated through VB's default Date-to-String conversion. The stuki text
        ' therefore follows the current culture's date format, unlike the yyyyMMdd form used in
        ' the GENGO joins.
        sSql &= ",'" & gstuki & "' as stuki"

        ' The left joins keep every HENY08011A row even when its insurer, prefecture or status row
        ' is missing; those joined columns then come back null.
        sSql &= " from HENY08011A as tb1"
        sSql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' match. More than one such row for a NENDO/TCD/HCD would
        ' repeat the data row.
        sSql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' With Option Strict Off, the string literal is converted to a Date for this comparison,
        ' so the branch runs only for that exact fiscal-year date. In that case gm1 is looked up
        ' five months later instead of at the fiscal-year date itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '新元号対応
            sSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' A GENGO row matches when its SDATE..EDATE range contains the date, which is passed
            ' as a yyyyMMdd literal. If no row covers the date, the gm1 columns are null. If
            ' several rows cover it, the data row repeats.
            sSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 uses the month date unshifted. The era of the month can therefore differ from the
        ' era of the fiscal year.
        sSql &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 uses gstuki from above, so its era follows the three- or two-month shift.
        sSql &= " left join GENGO as gm3 on gm3.SDATE <= '" & gstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & gstuki.ToString("yyyyMMdd") & "'"
        ' gikbn1 chooses between two selection modes. With 0, only the insurer whose HCD equals
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is printed. With 1, every insurer in the prefecture whose master row has
        ' SEL = 1 is printed. Any other value matches neither branch and yields no rows. In both
        ' modes HCD must also lie between 300 and 887 inclusive, so gikbn1 = 0 with insurer 150
        ' returns nothing. The SEL subquery must return at most one row; if none exists, the
        ' comparison is null and that insurer is left out.
        sSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & _
                " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & _
                " and   " & gikbn1.ToString() & " = 0) " & _
                "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & _
                " and   " & gikbn1.ToString() & "= 1))  and  tb1.HCD between 300 and 887"

        ' Rows are ordered by the raw tb1.hcd, not by the displayed hm1_hcd. An insurer shown
        ' under its old code therefore keeps its position by current code.
        sSql &= " ORDER BY tb1.hcd "

        sSql &= ";"

        Try
            ' The report ID and the finished query go to PrintExec together. A False return leaves
            ' bRtn False without raising.
            If Me.PrintExec("H0701Z印", sSql) = True Then
                bRtn = True
            End If
        Catch ex As Exception
            ' The ID is joined to the message with no separator. The original exception is kept as
            ' InnerException, so its details and stack trace survive.
            Throw New Exception("H0701Z印" & ex.Message, ex)
        End Try

        Return bRtn

    End Function

    ''' <summary>H204 新後期高齢者負担額内訳集計表（広域）</summary>
    Public Function H0701印_Print() As Boolean
        ' Same flow as the function above, but the query draws on two source tables and selects
        ' their combined columns.
        Dim bRtn As Boolean = False

        '帳票出力用SQL
        Dim sSql As String = ""

        '帳票出力用SQL
        sSql = ""
        sSql &= "select "
        ' These tb1 columns come from HENY08011 and include the H104xxx groups next to the H204xxx
        ' ones. The tb1_ and tb2_ prefixes keep names from the two tables apart in the result.
        sSql &= " tb1.H1021 as tb1_H1021"
        sSql &= ",tb1.H1023 as tb1_H1023"
        sSql &= ",tb1.H1031 as tb1_H1031"
        sSql &= ",tb1.H1033 as tb1_H1033"
        sSql &= ",tb1.NENDO as tb1_NENDO"
        sSql &= ",tb1.TCD as tb1_TCD"
        sSql &= ",tb1.HCD as tb1_HCD"
        sSql &= ",tb1.H1171 as tb1_H1171"
        sSql &= ",tb1.H1173 as tb1_H1173"
        sSql &= ",tb1.H1177 as tb1_H1177"
        sSql &= ",tb1.H1181 as tb1_H1181"
        sSql &= ",tb1.H1183 as tb1_H1183"
        sSql &= ",tb1.H1187 as tb1_H1187"
        sSql &= ",tb1.H2021 as tb1_H2021"
        sSql &= ",tb1.H2023 as tb1_H2023"
        sSql &= ",tb1.H2031 as tb1_H2031"
        sSql &= ",tb1.H2033 as tb1_H2033"
        sSql &= ",tb1.H2171 as tb1_H2171"
        sSql &= ",tb1.H2173 as tb1_H2173"
        sSql &= ",tb1.H2177 as tb1_H2177"
        sSql &= ",tb1.H2181 as tb1_H2181"
        sSql &= ",tb1.H2183 as tb1_H2183"
        sSql &= ",tb1.H2187 as tb1_H2187"
        sSql &= ",tb1.H1022 as tb1_H1022"
        sSql &= ",tb1.H1032 as tb1_H1032"
        sSql &= ",tb1.H2022 as tb1_H2022"
        sSql &= ",tb1.H2032 as tb1_H2032"
        sSql &= ",tb1.H104001 as tb1_H104001"
        sSql &= ",tb1.H104002 as tb1_H104002"
        sSql &= ",tb1.H104003 as tb1_H104003"
        sSql &= ",tb1.H104004 as tb1_H104004"
        sSql &= ",tb1.H104005 as tb1_H104005"
        sSql &= ",tb1.H104006 as tb1_H104006"
        sSql &= ",tb1.H104007 as tb1_H104007"
        sSql &= ",tb1.H104008 as tb1_H104008"
        sSql &= ",tb1.H104009 as tb1_H104009"
        sSql &= ",tb1.H104101 as tb1_H104101"
        sSql &= ",tb1.H104102 as tb1_H104102"
        sSql &= ",tb1.H104103 as tb1_H104103"
        sSql &= ",tb1.H104104 as tb1_H104104"
        sSql &= ",tb1.H104105 as tb1_H104105"
        sSql &= ",tb1.H104106 as tb1_H104106"
        sSql &= ",tb1.H104107 as tb1_H104107"
        sSql &= ",tb1.H104108 as tb1_H104108"
        sSql &= ",tb1.H104109 as tb1_H104109"
        sSql &= ",tb1.H104601 as tb1_H104601"
        sSql &= ",tb1.H104602 as tb1_H104602"
        sSql &= ",tb1.H104603 as tb1_H104603"
        sSql &= ",tb1.H104604 as tb1_H104604"
        sSql &= ",tb1.H104605 as tb1_H104605"
        sSql &= ",tb1.H104606 as tb1_H104606"
        sSql &= ",tb1.H104607 as tb1_H104607"
        sSql &= ",tb1.H104608 as tb1_H104608"
        sSql &= ",tb1.H104609 as tb1_H104609"
        sSql &= ",tb1.H104701 as tb1_H104701"
        sSql &= ",tb1.H104702 as tb1_H104702"
        sSql &= ",tb1.H104703 as tb1_H104703"
        sSql &= ",tb1.H104704 as tb1_H104704"
        sSql &= ",tb1.H104705 as tb1_H104705"
        sSql &= ",tb1.H104706 as tb1_H104706"
        sSql &= ",tb1.H104707 as tb1_H104707"
        sSql &= ",tb1.H104708 as tb1_H104708"
        sSql &= ",tb1.H104709 as tb1_H104709"
        sSql &= ",tb1.H104301 as tb1_H104301"
        sSql &= ",tb1.H104302 as tb1_H104302"
        sSql &= ",tb1.H104303 as tb1_H104303"
        sSql &= ",tb1.H104304 as tb1_H104304"
        sSql &= ",tb1.H104305 as tb1_H104305"
        sSql &= ",tb1.H104306 as tb1_H104306"
        sSql &= ",tb1.H104307 as tb1_H104307"
        sSql &= ",tb1.H104308 as tb1_H104308"
        sSql &= ",tb1.H104309 as tb1_H104309"
        sSql &= ",tb1.H204001 as tb1_H204001"
        sSql &= ",tb1.H204002 as tb1_H204002"
        sSql &= ",tb1.H204003 as tb1_H204003"
        sSql &= ",tb1.H204004 as tb1_H204004"
        sSql &= ",tb1.H204005 as tb1_H204005"
        sSql &= ",tb1.H204006 as tb1_H204006"
        sSql &= ",tb1.H204007 as tb1_H204007"
        sSql &= ",tb1.H204008 as tb1_H204008"
        sSql &= ",tb1.H204009 as tb1_H204009"
        sSql &= ",tb1.H204101 as tb1_H204101"
        sSql &= ",tb1.H204102 as tb1_H204102"
        sSql &= ",tb1.H204103 as tb1_H204103"
        sSql &= ",tb1.H204104 as tb1_H204104"
        sSql &= ",tb1.H204105 as tb1_H204105"
        sSql &= ",tb1.H204106 as tb1_H204106"
        sSql &= ",tb1.H204107 as tb1_H204107"
        sSql &= ",tb1.H204108 as tb1_H204108"
        sSql &= ",tb1.H204109 as tb1_H204109"
        sSql &= ",tb1.H204301 as tb1_H204301"
        sSql &= ",tb1.H204302 as tb1_H204302"
        sSql &= ",tb1.H204303 as tb1_H204303"
        sSql &= ",tb1.H204304 as tb1_H204304"
        sSql &= ",tb1.H204305 as tb1_H204305"
        sSql &= ",tb1.H204306 as tb1_H204306"
        sSql &= ",tb1.H204307 as tb1_H204307"
        sSql &= ",tb1.H204308 as tb1_H204308"
        sSql &= ",tb1.H204309 as tb1_H204309"
        sSql &= ",tb1.H204601 as tb1_H204601"
        sSql &= ",tb1.H204602 as tb1_H204602"
        sSql &= ",tb1.H204603 as tb1_H204603"
        sSql &= ",tb1.H204604 as tb1_H204604"
        sSql &= ",tb1.H204605 as tb1_H204605"
        sSql &= ",tb1.H204606 as tb1_H204606"
        sSql &= ",tb1.H204607 as tb1_H204607"
        sSql &= ",tb1.H204608 as tb1_H204608"
        sSql &= ",tb1.H204609 as tb1_H204609"
        sSql &= ",tb1.H204701 as tb1_H204701"
        sSql &= ",tb1.H204702 as tb1_H204702"
        sSql &= ",tb1.H204703 as tb1_H204703"
        sSql &= ",tb1.H204704 as tb1_H204704"
        sSql &= ",tb1.H204705 as tb1_H204705"
        sSql &= ",tb1.H204706 as tb1_H204706"
        sSql &= ",tb1.H204707 as tb1_H204707"
        sSql &= ",tb1.H204708 as tb1_H204708"
        sSql &= ",tb1.H204709 as tb1_H204709"
        sSql &= ",tb1.H104201 as tb1_H104201"
        sSql &= ",tb1.H104202 as tb1_H104202"
        sSql &= ",tb1.H104203 as tb1_H104203"
        sSql &= ",tb1.H104204 as tb1_H104204"
        sSql &= ",tb1.H104205 as tb1_H104205"
        sSql &= ",tb1.H104206 as tb1_H104206"
        sSql &= ",tb1.H104207 as tb1_H104207"
        sSql &= ",tb1.H104208 as tb1_H104208"
        sSql &= ",tb1.H104209 as tb1_H104209"
        sSql &= ",tb1.H204201 as tb1_H204201"
        sSql &= ",tb1.H204202 as tb1_H204202"
        sSql &= ",tb1.H204203 as tb1_H204203"
        sSql &= ",tb1.H204204 as tb1_H204204"
        sSql &= ",tb1.H204205 as tb1_H204205"
        sSql &= ",tb1.H204206 as tb1_H204206"
        sSql &= ",tb1.H204207 as tb1_H204207"
        sSql &= ",tb1.H204208 as tb1_H204208"
        sSql &= ",tb1.H204209 as tb1_H204209"

        ' The tb2 columns come from HENY08012 and can only be read because of the inner join
        ' below.
        sSql &= ",tb2.H3021 as tb2_H3021"
        sSql &= ",tb2.H3023 as tb2_H3023"
        sSql &= ",tb2.H3031 as tb2_H3031"
        sSql &= ",tb2.H3033 as tb2_H3033"
        sSql &= ",tb2.H3171 as tb2_H3171"
        sSql &= ",tb2.H3173 as tb2_H3173"
        sSql &= ",tb2.H3177 as tb2_H3177"
        sSql &= ",tb2.H3181 as tb2_H3181"
        sSql &= ",tb2.H3183 as tb2_H3183"
        sSql &= ",tb2.H3187 as tb2_H3187"
        sSql &= ",tb2.H4021 as tb2_H4021"
        sSql &= ",tb2.H4023 as tb2_H4023"
        sSql &= ",tb2.H4031 as tb2_H4031"
        sSql &= ",tb2.H4033 as tb2_H4033"
        sSql &= ",tb2.H4171 as tb2_H4171"
        sSql &= ",tb2.H4173 as tb2_H4173"
        sSql &= ",tb2.H4177 as tb2_H4177"
        sSql &= ",tb2.H4181 as tb2_H4181"
        sSql &= ",tb2.H4183 as tb2_H4183"
        sSql &= ",tb2.H4187 as tb2_H4187"
        sSql &= ",tb2.H4201 as tb2_H4201"
        sSql &= ",tb2.H4203 as tb2_H4203"
        sSql &= ",tb2.H4207 as tb2_H4207"
        sSql &= ",tb2.H1191 as tb2_H1191"
        sSql &= ",tb2.H2191 as tb2_H2191"
        sSql &= ",tb2.H3191 as tb2_H3191"
        sSql &= ",tb2.H4191 as tb2_H4191"
        sSql &= ",tb2.H5191 as tb2_H5191"
        sSql &= ",tb2.H3022 as tb2_H3022"
        sSql &= ",tb2.H3032 as tb2_H3032"
        sSql &= ",tb2.H4022 as tb2_H4022"
        sSql &= ",tb2.H4032 as tb2_H4032"
        sSql &= ",tb2.H304001 as tb2_H304001"
        sSql &= ",tb2.H304002 as tb2_H304002"
        sSql &= ",tb2.H304003 as tb2_H304003"
        sSql &= ",tb2.H304004 as tb2_H304004"
        sSql &= ",tb2.H304005 as tb2_H304005"
        sSql &= ",tb2.H304006 as tb2_H304006"
        sSql &= ",tb2.H304007 as tb2_H304007"
        sSql &= ",tb2.H304101 as tb2_H304101"
        sSql &= ",tb2.H304102 as tb2_H304102"
        sSql &= ",tb2.H304103 as tb2_H304103"
        sSql &= ",tb2.H304104 as tb2_H304104"
        sSql &= ",tb2.H304105 as tb2_H304105"
        sSql &= ",tb2.H304106 as tb2_H304106"
        sSql &= ",tb2.H304107 as tb2_H304107"
        sSql &= ",tb2.H304301 as tb2_H304301"
        sSql &= ",tb2.H304302 as tb2_H304302"
        sSql &= ",tb2.H304303 as tb2_H304303"
        sSql &= ",tb2.H304304 as tb2_H304304"
        sSql &= ",tb2.H304305 as tb2_H304305"
        sSql &= ",tb2.H304306 as tb2_H304306"
        sSql &= ",tb2.H304307 as tb2_H304307"
        sSql &= ",tb2.H304601 as tb2_H304601"
        sSql &= ",tb2.H304602 as tb2_H304602"
        sSql &= ",tb2.H304603 as tb2_H304603"
        sSql &= ",tb2.H304604 as tb2_H304604"
        sSql &= ",tb2.H304605 as tb2_H304605"
        sSql &= ",tb2.H304606 as tb2_H304606"
        sSql &= ",tb2.H304607 as tb2_H304607"
        sSql &= ",tb2.H304701 as tb2_H304701"
        sSql &= ",tb2.H304702 as tb2_H304702"
        sSql &= ",tb2.H304703 as tb2_H304703"
        sSql &= ",tb2.H304704 as tb2_H304704"
        sSql &= ",tb2.H304705 as tb2_H304705"
        sSql &= ",tb2.H304706 as tb2_H304706"
        sSql &= ",tb2.H304707 as tb2_H304707"
        sSql &= ",tb2.H404001 as tb2_H404001"
        sSql &= ",tb2.H404002 as tb2_H404002"
        sSql &= ",tb2.H404003 as tb2_H404003"
        sSql &= ",tb2.H404004 as tb2_H404004"
        sSql &= ",tb2.H404005 as tb2_H404005"
        sSql &= ",tb2.H404006 as tb2_H404006"
        sSql &= ",tb2.H404007 as tb2_H404007"
        sSql &= ",tb2.H404101 as tb2_H404101"
        sSql &= ",tb2.H404102 as tb2_H404102"
        sSql &= ",tb2.H404103 as tb2_H404103"
        sSql &= ",tb2.H404104 as tb2_H404104"
        sSql &= ",tb2.H404105 as tb2_H404105"
        sSql &= ",tb2.H404106 as tb2_H404106"
        sSql &= ",tb2.H404107 as tb2_H404107"
        sSql &= ",tb2.H404301 as tb2_H404301"
        sSql &= ",tb2.H404302 as tb2_H404302"
        sSql &= ",tb2.H404303 as tb2_H404303"
        sSql &= ",tb2.H404304 as tb2_H404304"
        sSql &= ",tb2.H404305 as tb2_H404305"
        sSql &= ",tb2.H404306 as tb2_H404306"
        sSql &= ",tb2.H404307 as tb2_H404307"
        sSql &= ",tb2.H404601 as tb2_H404601"
        sSql &= ",tb2.H404602 as tb2_H404602"
        sSql &= ",tb2.H404603 as tb2_H404603"
        sSql &= ",tb2.H404604 as tb2_H404604"
        sSql &= ",tb2.H404605 as tb2_H404605"
        sSql &= ",tb2.H404606 as tb2_H404606"
        sSql &= ",tb2.H404607 as tb2_H404607"
        sSql &= ",tb2.H404701 as tb2_H404701"
        sSql &= ",tb2.H404702 as tb2_H404702"
        sSql &= ",tb2.H404703 as tb2_H404703"
        sSql &= ",tb2.H404704 as tb2_H404704"
        sSql &= ",tb2.H404705 as tb2_H404705"
        sSql &= ",tb2.H404706 as tb2_H404706"
        sSql &= ",tb2.H404707 as tb2_H404707"

        sSql &= ",tb2.H304201 as tb2_H304201"
        sSql &= ",tb2.H304202 as tb2_H304202"
        sSql &= ",tb2.H304203 as tb2_H304203"
        sSql &= ",tb2.H304204 as tb2_H304204"
        sSql &= ",tb2.H304205 as tb2_H304205"
        sSql &= ",tb2.H304206 as tb2_H304206"
        sSql &= ",tb2.H304207 as tb2_H304207"
        sSql &= ",tb2.H404201 as tb2_H404201"
        sSql &= ",tb2.H404202 as tb2_H404202"
        sSql &= ",tb2.H404203 as tb2_H404203"
        sSql &= ",tb2.H404204 as tb2_H404204"
        sSql &= ",tb2.H404205 as tb2_H404205"
        sSql &= ",tb2.H404206 as tb2_H404206"
        sSql &= ",tb2.H404207 as tb2_H404207"

        ' These are the same four literal era columns as in the other query, built from the same
        ' year offsets of gﾈﾝﾄﾞ.
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sSql &= ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sSql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sSql &= ", hm1.TNM as hm1_TNM"
        sSql &= ", hm1.HNM as hm1_HNM"
        sSql &= ", tm1.TNM as tm1_TNM"
        sSql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sSql &= ", jm1.印刷F as jm1_印刷F"
        sSql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sSql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sSql &= ", gm1.GENGO as gm1_GENGO"
        sSql &= ", gm1.SDATE as gm1_SDATE"
        sSql &= ", gm2.GENGO as gm2_GENGO"
        sSql &= ", gm2.SDATE as gm2_SDATE"
        sSql &= ", gm3.GENGO as gm3_GENGO"
        sSql &= ", gm3.SDATE as gm3_SDATE"

        ' Same three-or-two-month rule as before. For example, insurer 999 with a January month
        ' date gives October of the previous year.
        Dim gstuki As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        sSql &= ",'" & gstuki & "' as stuki"

        sSql &= " from HENY08011 as tb1"
        ' The inner join on NENDO, TCD and HCD drops any insurer that has a HENY08011 row but no
        ' matching HENY08012 row. This differs from the left-joined masters, which never remove
        ' rows.
        sSql &= " inner join HENY08012 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The master and status joins are keyed on tb1, so they behave exactly as in the query
        ' above.
        sSql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sSql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sSql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Same single-date exception as before: only that exact fiscal-year date moves the gm1
        ' lookup five months later.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '新元号対応
            sSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sSql &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        sSql &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sSql &= " left join GENGO as gm3 on gm3.SDATE <= '" & gstuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & gstuki.ToString("yyyyMMdd") & "'"
        ' The filters are identical to those of the other query and apply to tb1. tb2 is narrowed
        ' only through the join keys.
        sSql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & _
                " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " & _
                " and   " & gikbn1.ToString() & " = 0) " & _
                "or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & _
                " and   " & gikbn1.ToString() & "= 1))  and  tb1.HCD between 300 and 887"

        ' Rows are sorted by tb1.hcd, and the statement terminator is appended next, as in the
        ' other query.
        sSql &= " ORDER BY tb1.hcd "

        sSql &= ";"

        Try
            ' A False return from PrintExec leaves bRtn False. Only a thrown exception takes the
            ' Catch path.
            If Me.PrintExec("H0701印", sSql) = True Then
                bRtn = True
            End If
        Catch ex As Exception
            ' The ID prefix tells which variant failed when both are run in sequence.
            Throw New Exception("H0701印" & ex.Message, ex)
        End Try

        Return bRtn

    End Function
#End Region

End Class
