' Builds one SQL query over HENY08031A, passes it with the report key "H0703Z印" to PrintExec, and
' returns whether that call reported success. The insurer, prefecture, status (DIV 'H') and era
' tables are left-joined to each row. Rows are filtered by the shared globals gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, so these must be set before the call. Era-style dates
' for the row columns are formatted inside SQL through the GENGO joins, while the year labels and
' the stuki month are computed in VB and placed in the query as literals.
Imports System.Data.SqlClient


Imports System.Web.UI
Imports Microsoft.Reporting.WebForms


Partial Public Class ClsPrintH
    Inherits Page

    Public Function H0703Z印_Print() As Boolean

        ' The result only becomes True when PrintExec returns True, so a False result with no
        ' exception means PrintExec reported failure.
        H0703Z印_Print = False

        Dim MySql As String = ""
        MySql = "select "
        MySql &= " tb1.NENDO as tb1_NENDO"
        MySql &= ",tb1.TCD as tb1_TCD"
        MySql &= ",tb1.HCD as tb1_HCD"

        MySql &= ",tb1.H2171 as tb1_H2171"
        MySql &= ",tb1.H2173 as tb1_H2173"
        MySql &= ",tb1.H2174 as tb1_H2174"
        MySql &= ",tb1.H2178 as tb1_H2178"

        MySql &= ",tb1.H2177 as tb1_H2177"
        MySql &= ",tb1.H2179 as tb1_H2179"

        MySql &= ",tb1.H204001 as tb1_H204001"
        MySql &= ",tb1.H204002 as tb1_H204002"
        MySql &= ",tb1.H204003 as tb1_H204003"
        MySql &= ",tb1.H204004 as tb1_H204004"
        MySql &= ",tb1.H204005 as tb1_H204005"
        MySql &= ",tb1.H204006 as tb1_H204006"
        MySql &= ",tb1.H204007 as tb1_H204007"
        MySql &= ",tb1.H204008 as tb1_H204008"
        MySql &= ",tb1.H204009 as tb1_H204009"

        MySql &= ",tb1.H204101 as tb1_H204101"
        MySql &= ",tb1.H204102 as tb1_H204102"
        MySql &= ",tb1.H204103 as tb1_H204103"
        MySql &= ",tb1.H204104 as tb1_H204104"
        MySql &= ",tb1.H204105 as tb1_H204105"
        MySql &= ",tb1.H204106 as tb1_H204106"
        MySql &= ",tb1.H204107 as tb1_H204107"
        MySql &= ",tb1.H204108 as tb1_H204108"
        MySql &= ",tb1.H204109 as tb1_H204109"

        MySql &= ",tb1.H204301 as tb1_H204301"
        MySql &= ",tb1.H204302 as tb1_H204302"
        MySql &= ",tb1.H204303 as tb1_H204303"
        MySql &= ",tb1.H204304 as tb1_H204304"
        MySql &= ",tb1.H204305 as tb1_H204305"
        MySql &= ",tb1.H204306 as tb1_H204306"
        MySql &= ",tb1.H204307 as tb1_H204307"
        MySql &= ",tb1.H204308 as tb1_H204308"
        MySql &= ",tb1.H204309 as tb1_H204309"

        MySql &= ",tb1.H204401 as tb1_H204401"
        MySql &= ",tb1.H204402 as tb1_H204402"
        MySql &= ",tb1.H204403 as tb1_H204403"
        MySql &= ",tb1.H204404 as tb1_H204404"
        MySql &= ",tb1.H204405 as tb1_H204405"
        MySql &= ",tb1.H204406 as tb1_H204406"
        MySql &= ",tb1.H204407 as tb1_H204407"
        MySql &= ",tb1.H204408 as tb1_H204408"
        MySql &= ",tb1.H204409 as tb1_H204409"

        MySql &= ",tb1.H204801 as tb1_H204801"
        MySql &= ",tb1.H204802 as tb1_H204802"
        MySql &= ",tb1.H204803 as tb1_H204803"
        MySql &= ",tb1.H204804 as tb1_H204804"
        MySql &= ",tb1.H204805 as tb1_H204805"
        MySql &= ",tb1.H204806 as tb1_H204806"
        MySql &= ",tb1.H204807 as tb1_H204807"
        MySql &= ",tb1.H204808 as tb1_H204808"
        MySql &= ",tb1.H204809 as tb1_H204809"

        MySql &= ",tb1.H204601 as tb1_H204601"
        MySql &= ",tb1.H204602 as tb1_H204602"
        MySql &= ",tb1.H204603 as tb1_H204603"
        MySql &= ",tb1.H204604 as tb1_H204604"
        MySql &= ",tb1.H204605 as tb1_H204605"
        MySql &= ",tb1.H204606 as tb1_H204606"
        MySql &= ",tb1.H204607 as tb1_H204607"
        MySql &= ",tb1.H204608 as tb1_H204608"
        MySql &= ",tb1.H204609 as tb1_H204609"

        MySql &= ",tb1.H204701 as tb1_H204701"
        MySql &= ",tb1.H204702 as tb1_H204702"
        MySql &= ",tb1.H204703 as tb1_H204703"
        MySql &= ",tb1.H204704 as tb1_H204704"
        MySql &= ",tb1.H204705 as tb1_H204705"
        MySql &= ",tb1.H204706 as tb1_H204706"
        MySql &= ",tb1.H204707 as tb1_H204707"
        MySql &= ",tb1.H204708 as tb1_H204708"
        MySql &= ",tb1.H204709 as tb1_H204709"

        MySql &= ",tb1.H204901 as tb1_H204901"
        MySql &= ",tb1.H204902 as tb1_H204902"
        MySql &= ",tb1.H204903 as tb1_H204903"
        MySql &= ",tb1.H204904 as tb1_H204904"
        MySql &= ",tb1.H204905 as tb1_H204905"
        MySql &= ",tb1.H204906 as tb1_H204906"
        MySql &= ",tb1.H204907 as tb1_H204907"
        MySql &= ",tb1.H204908 as tb1_H204908"
        MySql &= ",tb1.H204909 as tb1_H204909"

        ' The era year is the calendar year minus the era's start year, read from SDATE, plus one:
        ' a date in 2020 in an era whose SDATE begins with 2019 gives 2, followed by month and day
        ' without leading zeros.
        MySql &= ", (gg1.GENGO || to_number(to_char(tb1.H0013,'YYYY'),'9999') - to_number(gg1.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0013,'MM'),'99') || '月' || to_number(to_char(tb1.H0013,'DD'),'99') || '日') AS tb1_H0013"
        MySql &= ", (gg2.GENGO || to_number(to_char(tb1.H0020,'YYYY'),'9999') - to_number(gg2.SDATE,'9999') + 1 || '年' || to_number(to_char(tb1.H0020,'MM'),'99') || '月' || to_number(to_char(tb1.H0020,'DD'),'99') || '日') AS tb1_H0020"

        ' Four labels cover the years gﾈﾝﾄﾞ-2, -1, +0 and +1, each with all spaces removed, and
        ' they are sent as constant columns on every row.
        MySql &= ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        MySql &= ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        MySql &= ",'" & cm.GetWareki(CStr(gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki"
        MySql &= ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        MySql &= ", hm1.TNM as hm1_TNM"
        MySql &= ", hm1.HNM as hm1_HNM"
        MySql &= ", tm1.TNM as tm1_TNM"
        ' The old code is shown when it is positive, otherwise the current code, padded to three
        ' digits, so 5 becomes "005".
        MySql &= ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        MySql &= ", jm1.印刷F as jm1_印刷F"
        MySql &= ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        MySql &= ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        MySql &= ", gm1.GENGO as gm1_GENGO"
        MySql &= ", gm1.SDATE as gm1_SDATE"

        MySql &= ", gm2.GENGO as gm2_GENGO"
        MySql &= ", gm2.SDATE as gm2_SDATE"

        MySql &= ", gm3.GENGO as gm3_GENGO"
        MySql &= ", gm3.SDATE as gm3_SDATE"

        ' VB's And binds tighter than Or, so the first branch applies to insurer numbers 1–299, 0
        ' or 999 and goes three months before gﾈﾝｹﾞﾂ, for example June to March. Every other
        ' number goes back two months, for example June to April.
        Dim MySt As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The date is embedded using VB's default Date-to-String conversion, so its text form
        ' depends on the current culture.
        MySql &= ",'" & MySt & "' as stuki"

        MySql &= " from HENY08031A as tb1"
        MySql &= " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        MySql &= " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        MySql &= " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '年度末時点の元号
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' For this one value of gﾈﾝﾄﾞ, the era is matched five months after gﾈﾝﾄﾞ instead of
            ' at gﾈﾝﾄﾞ itself.
            MySql &= " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            MySql &= " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        '対象年月
        MySql &= " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"

        '対象月期末
        MySql &= " left join GENGO as gm3 on gm3.SDATE <= '" & MySt.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & MySt.ToString("yyyyMMdd") & "'"

        ' These joins supply the era rows that the expressions for tb1_H0013 and tb1_H0020 above
        ' read. A date that no era range covers leaves gg1 or gg2 without a match.
        MySql &= " Left Join GENGO As gg1 On gg1.SDATE <= to_char(tb1.H0013,'YYYYMMDD') AND gg1.EDATE >= to_char(tb1.H0013,'YYYYMMDD')"
        MySql &= " Left Join GENGO As gg2 On gg2.SDATE <= to_char(tb1.H0020,'YYYYMMDD') AND gg2.EDATE >= to_char(tb1.H0020,'YYYYMMDD')"

        ' When gikbn1 is 0, only the insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is selected. When it is 1, every
        ' insurer whose master SEL is 1 is selected. Any other value matches nothing. In all cases
        ' HCD must also lie between 300 and 887, so a chosen insurer outside that range yields no
        ' rows.
        MySql &= "  where" & " tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " _
            & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
            & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " _
            & " " & gikbn1.ToString & " = 0) " _
            & "or (" & " (select SEL from 保険者マスタ where " _
            & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)" _
            & " = 1" & " and  " & " " & gikbn1.ToString & "= 1))" _
            & "  and  tb1.HCD between 300 and 887"

        ' Rows reach PrintExec in insurer-code order.
        MySql &= " ORDER BY tb1.hcd "

        MySql &= ";"

        Try
            ' PrintExec receives the report key and the complete query text.
            If PrintExec("H0703Z印", MySql) = True Then
                H0703Z印_Print = True
            End If

        Catch ex As Exception
            ' The report key is prefixed to the message, and the original exception is kept as the
            ' inner exception.
            Throw New Exception("H0703Z印" & ex.Message, ex)
        End Try

    End Function

End Class
