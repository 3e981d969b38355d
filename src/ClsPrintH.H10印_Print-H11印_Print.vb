' Builds one SQL query per print form and hands it to PrintExec, which returns a success flag.
' H10印_Print and H11印_Print read HENY11 and HENY12. For the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, they
' select either the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ or every insurer flagged SEL = 1, as gikbn1
' chooses. H11公印_Print reads HENY12公 for the fixed insurer code 999. All three functions depend on
' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the cm helper being set before they are called.
' They also add era labels and GENGO rows for three reference dates.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports SELNETIX.ClsComFunc
Imports SELNETIX.ClsPrint
Imports System.Web
Imports System.Web.UI

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '----変数定義----

    ''' <summary>
    ''' H10様式（第２表）
    ''' </summary>
    Public Function H10印_Print() As Boolean

        ' The result stays False unless PrintExec reports success. A failure inside PrintExec
        ' surfaces as an exception, not as a False return.
        H10印_Print = False
        Dim StrSQL As String

        StrSQL = ""

        ' Each selected column gets an alias prefixed with its table alias, so names from HENY11
        ' and the joined masters stay distinct in the result set.
        StrSQL = "select "
        StrSQL = StrSQL & " tb1.H0111 as tb1_H0111"
        StrSQL = StrSQL & ",tb1.H0134 as tb1_H0134"
        StrSQL = StrSQL & ",tb1.NENDO as tb1_NENDO"
        StrSQL = StrSQL & ",tb1.TCD as tb1_TCD"
        StrSQL = StrSQL & ",tb1.HCD as tb1_HCD"
        StrSQL = StrSQL & ",tb1.H0112 as tb1_H0112"
        StrSQL = StrSQL & ",tb1.H0113 as tb1_H0113"
        StrSQL = StrSQL & ",tb1.H0121 as tb1_H0121"
        StrSQL = StrSQL & ",tb1.H0122 as tb1_H0122"
        StrSQL = StrSQL & ",tb1.H0123 as tb1_H0123"
        StrSQL = StrSQL & ",tb1.H0131 as tb1_H0131"
        StrSQL = StrSQL & ",tb1.H0132 as tb1_H0132"
        StrSQL = StrSQL & ",tb1.H0133 as tb1_H0133"
        StrSQL = StrSQL & ",tb1.H0135 as tb1_H0135"
        StrSQL = StrSQL & ",tb1.H0211 as tb1_H0211"
        StrSQL = StrSQL & ",tb1.H0212 as tb1_H0212"
        StrSQL = StrSQL & ",tb1.H0213 as tb1_H0213"
        StrSQL = StrSQL & ",tb1.H0221 as tb1_H0221"
        StrSQL = StrSQL & ",tb1.H0222 as tb1_H0222"
        StrSQL = StrSQL & ",tb1.H0223 as tb1_H0223"
        StrSQL = StrSQL & ",tb1.H0231 as tb1_H0231"
        StrSQL = StrSQL & ",tb1.H0232 as tb1_H0232"
        StrSQL = StrSQL & ",tb1.H0233 as tb1_H0233"
        StrSQL = StrSQL & ",tb1.H0235 as tb1_H0235"
        StrSQL = StrSQL & ",tb1.H0311 as tb1_H0311"
        StrSQL = StrSQL & ",tb1.H0312 as tb1_H0312"
        StrSQL = StrSQL & ",tb1.H0313 as tb1_H0313"
        StrSQL = StrSQL & ",tb1.H0321 as tb1_H0321"
        StrSQL = StrSQL & ",tb1.H0322 as tb1_H0322"
        StrSQL = StrSQL & ",tb1.H0323 as tb1_H0323"
        StrSQL = StrSQL & ",tb1.H0331 as tb1_H0331"
        StrSQL = StrSQL & ",tb1.H0332 as tb1_H0332"
        StrSQL = StrSQL & ",tb1.H0333 as tb1_H0333"
        StrSQL = StrSQL & ",tb1.H0335 as tb1_H0335"
        StrSQL = StrSQL & ",tb1.H0411 as tb1_H0411"
        StrSQL = StrSQL & ",tb1.H0412 as tb1_H0412"
        StrSQL = StrSQL & ",tb1.H0413 as tb1_H0413"
        StrSQL = StrSQL & ",tb1.H0421 as tb1_H0421"
        StrSQL = StrSQL & ",tb1.H0422 as tb1_H0422"
        StrSQL = StrSQL & ",tb1.H0423 as tb1_H0423"
        StrSQL = StrSQL & ",tb1.H0431 as tb1_H0431"
        StrSQL = StrSQL & ",tb1.H0432 as tb1_H0432"
        StrSQL = StrSQL & ",tb1.H0433 as tb1_H0433"
        StrSQL = StrSQL & ",tb1.H0435 as tb1_H0435"
        StrSQL = StrSQL & ",tb1.H0511 as tb1_H0511"
        StrSQL = StrSQL & ",tb1.H0512 as tb1_H0512"
        StrSQL = StrSQL & ",tb1.H0513 as tb1_H0513"
        StrSQL = StrSQL & ",tb1.H0521 as tb1_H0521"
        StrSQL = StrSQL & ",tb1.H0522 as tb1_H0522"
        StrSQL = StrSQL & ",tb1.H0523 as tb1_H0523"
        StrSQL = StrSQL & ",tb1.H0531 as tb1_H0531"
        StrSQL = StrSQL & ",tb1.H0532 as tb1_H0532"
        StrSQL = StrSQL & ",tb1.H0533 as tb1_H0533"
        StrSQL = StrSQL & ",tb1.H0535 as tb1_H0535"
        StrSQL = StrSQL & ",tb1.H0051 as tb1_H0051"
        StrSQL = StrSQL & ",tb1.H0052 as tb1_H0052"
        StrSQL = StrSQL & ",tb1.H0053 as tb1_H0053"
        StrSQL = StrSQL & ",tb1.H0061 as tb1_H0061"
        StrSQL = StrSQL & ",tb1.H0062 as tb1_H0062"
        StrSQL = StrSQL & ",tb1.H0063 as tb1_H0063"
        StrSQL = StrSQL & ",tb1.H0071 as tb1_H0071"
        StrSQL = StrSQL & ",tb1.H0072 as tb1_H0072"
        StrSQL = StrSQL & ",tb1.H0073 as tb1_H0073"
        StrSQL = StrSQL & ",tb1.H0081 as tb1_H0081"
        StrSQL = StrSQL & ",tb1.H0082 as tb1_H0082"
        StrSQL = StrSQL & ",tb1.H0234 as tb1_H0234"
        StrSQL = StrSQL & ",tb1.H0334 as tb1_H0334"
        StrSQL = StrSQL & ",tb1.H0434 as tb1_H0434"
        StrSQL = StrSQL & ",tb1.H0534 as tb1_H0534"
        StrSQL = StrSQL & ",tb1.H0161 as tb1_H0161"
        StrSQL = StrSQL & ",tb1.H0162 as tb1_H0162"
        StrSQL = StrSQL & ",tb1.H0261 as tb1_H0261"
        StrSQL = StrSQL & ",tb1.H0262 as tb1_H0262"
        StrSQL = StrSQL & ",tb1.H0361 as tb1_H0361"
        StrSQL = StrSQL & ",tb1.H0362 as tb1_H0362"
        StrSQL = StrSQL & ",tb1.H0461 as tb1_H0461"
        StrSQL = StrSQL & ",tb1.H0462 as tb1_H0462"
        StrSQL = StrSQL & ",tb1.H0561 as tb1_H0561"
        StrSQL = StrSQL & ",tb1.H0562 as tb1_H0562"

        '和暦西暦変換用★令和対応220218
        StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' With the line above and the two below, these are four era labels for gﾈﾝﾄﾞ shifted by
        ' −2, −1, 0 and +1 years. Each is computed in VB by cm.GetWareki, has its spaces removed
        ' and is embedded as a quoted literal, so every returned row carries the same four values.
        StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        StrSQL = StrSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        '★ここまで

        StrSQL = StrSQL & ", hm1.TNM as hm1_TNM"
        StrSQL = StrSQL & ", hm1.HNM as hm1_HNM"
        StrSQL = StrSQL & ", tm1.TNM as tm1_TNM"
        ' Prefers the insurer's old code when it is positive and otherwise uses the current code.
        ' Both are zero-padded to three digits, for example 7 becomes "007". FM stops to_char from
        ' adding a leading blank.
        StrSQL = StrSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' These come from a left join on 状況F, so they are null for any HENY11 row without a
        ' matching status row.
        StrSQL = StrSQL & ", jm1.印刷F as jm1_印刷F"
        StrSQL = StrSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        StrSQL = StrSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        '元号取得用　ADD START 2019/04/18
        StrSQL = StrSQL & ", gm1.GENGO as gm1_GENGO"
        ' Each of gm1, gm2 and gm3 gives the era name and era start date for one reference date:
        ' the fiscal year, gﾈﾝｹﾞﾂ, and stuki respectively.
        StrSQL = StrSQL & ", gm1.SDATE as gm1_SDATE"
        StrSQL = StrSQL & ", gm2.GENGO as gm2_GENGO"
        StrSQL = StrSQL & ", gm2.SDATE as gm2_SDATE"
        StrSQL = StrSQL & ", gm3.GENGO as gm3_GENGO"
        StrSQL = StrSQL & ", gm3.SDATE as gm3_SDATE"
        '元号取得用　ADD END   2019/04/18

        '2か月前　ADD START 
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) _
                                Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki goes back 3 months from gﾈﾝｹﾞﾂ when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or in 1–299, and 2
        ' months otherwise. For example, with gﾈﾝｹﾞﾂ 2020/06/01, insurer 5 gives 2020/03/01 and
        ' insurer 500 gives 2020/04/01. IIf evaluates both DateAdd calls before choosing one. The
        ' literal uses the default Date-to-String conversion, unlike the yyyyMMdd strings used in
        ' the joins below.
        StrSQL = StrSQL & ",'" & stuki & "' as stuki"

        '2か月前　ADD END 

        StrSQL = StrSQL & " from HENY11 as tb1"
        ' Left joins keep every HENY11 row even when its insurer or prefecture master row is
        ' missing. Those columns then come back null.
        StrSQL = StrSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        StrSQL = StrSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are joined, matched on the full year, prefecture and
        ' insurer key.
        StrSQL = StrSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '元号取得用　ADD START 2019/04/18
        '元号もらう日付 MOD START 2019/07/05
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' For fiscal year 2019/01/01 the era is looked up at 20190601, five months later,
            ' instead of at the year's first day.
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' The era row is the one whose SDATE–EDATE range contains the date formatted as
            ' yyyyMMdd. If no range matches, the gm1 columns are null. If several ranges match,
            ' the base row repeats once per match.
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        '元号もらう日付 MOD END 2019/07/05
        StrSQL = StrSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' stuki is formatted as yyyyMMdd here so that it compares against SDATE and EDATE in the
        ' same form as gm1 and gm2.
        StrSQL = StrSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        '元号取得用　ADD END   2019/04/18

        StrSQL = StrSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                        & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)" _
                        & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
                        & " and   " & gikbn1.ToString() & "= 1))" _
                        & "  and  tb1.HCD between 001 and 299"

        ' In the where clause above, gikbn1 is inlined as a number, so only one branch can hold.
        ' With 0, just the row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is chosen. With 1, every insurer whose master SEL
        ' is 1 is chosen. Any other value selects nothing. The subquery must return at most one
        ' row per TCD and HCD. Rows outside HCD 1–299 are always dropped, so gikbn1 0 with insurer
        ' 999 prints nothing. Rows are returned in ascending insurer code.
        StrSQL = StrSQL & " ORDER BY tb1.hcd "
        StrSQL = StrSQL & ";"

        Try
            ' "H10印" tells PrintExec which form to render from the rows this query returns.
            If PrintExec("H10印", StrSQL) Then
                H10印_Print = True
            End If
        Catch ex As Exception
            ' The form name is prepended to the message and the original exception is kept as the
            ' inner exception, so callers can tell which form failed.
            Throw New Exception("H10印" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' H11様式（公費第２表）の印刷処理
    ''' </summary>
    Public Function H11公印_Print() As Boolean

        ' The result is False unless PrintExec succeeds, as in H10印_Print.
        H11公印_Print = False
        Dim StrSQL As String

        StrSQL = ""

        StrSQL = "select "

        ' HENY12公 supplies a shorter column set than HENY11. H11印_Print selects the same columns
        ' from HENY12.
        StrSQL = StrSQL & " tb1.H0011 as tb1_H0011"
        StrSQL = StrSQL & ",tb1.H0021 as tb1_H0021"
        StrSQL = StrSQL & ",tb1.H0031 as tb1_H0031"
        StrSQL = StrSQL & ",tb1.H0041 as tb1_H0041"
        StrSQL = StrSQL & ",tb1.H0042 as tb1_H0042"
        StrSQL = StrSQL & ",tb1.H0051 as tb1_H0051"
        StrSQL = StrSQL & ",tb1.H0052 as tb1_H0052"
        StrSQL = StrSQL & ",tb1.H0061 as tb1_H0061"
        StrSQL = StrSQL & ",tb1.H0062 as tb1_H0062"
        StrSQL = StrSQL & ",tb1.H0171 as tb1_H0171"
        StrSQL = StrSQL & ",tb1.H0172 as tb1_H0172"
        StrSQL = StrSQL & ",tb1.NENDO as tb1_NENDO"
        StrSQL = StrSQL & ",tb1.TCD as tb1_TCD"
        StrSQL = StrSQL & ",tb1.HCD as tb1_HCD"
        StrSQL = StrSQL & ",tb1.H0091 as tb1_H0091"
        StrSQL = StrSQL & ",tb1.H0092 as tb1_H0092"
        StrSQL = StrSQL & ",tb1.H0121 as tb1_H0121"
        StrSQL = StrSQL & ",tb1.H0122 as tb1_H0122"
        StrSQL = StrSQL & ",tb1.H0131 as tb1_H0131"
        StrSQL = StrSQL & ",tb1.H0132 as tb1_H0132"
        StrSQL = StrSQL & ",tb1.H0141 as tb1_H0141"
        StrSQL = StrSQL & ",tb1.H0142 as tb1_H0142"
        StrSQL = StrSQL & ",tb1.H0151 as tb1_H0151"
        StrSQL = StrSQL & ",tb1.H0152 as tb1_H0152"
        StrSQL = StrSQL & ",tb1.H0301 as tb1_H0301"
        StrSQL = StrSQL & ",tb1.H0302 as tb1_H0302"

        '2019/10/16　MOD START 
        If gﾈﾝﾄﾞ = "2021/01/01" Then
            ' When the year two before gﾈﾝﾄﾞ is 2019, its label is fixed to 令和1. Each override
            ' here tests gﾈﾝﾄﾞ for exactly 1 January, so any other day in the year falls through
            ' to GetWareki.
            StrSQL = StrSQL & ",'令和1' as Wareki02"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        End If

        ' The shifted year is gﾈﾝﾄﾞ − 1, so this override applies when gﾈﾝﾄﾞ is 2020/01/01.
        If gﾈﾝﾄﾞ = "2020/01/01" Then
            StrSQL = StrSQL & ",'令和1' as Wareki01"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        End If

        '2019/05/31　MOD Start 
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' The unshifted label is fixed to 令和1 only when gﾈﾝﾄﾞ is 2019/01/01.
            StrSQL = StrSQL & ",'令和1' as Wareki"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        End If
        '2019/05/31　MOD END 

        If gﾈﾝﾄﾞ = "2018/01/01" Then
            ' The shifted year is gﾈﾝﾄﾞ + 1, so 2018/01/01 maps to the 2019 label. In each of the
            ' four cases the override targets the column whose year is 2019.
            StrSQL = StrSQL & ",'令和1' as Wareki1"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        End If
        '★ここまで

        StrSQL = StrSQL & ", hm1.TNM as hm1_TNM"
        StrSQL = StrSQL & ", hm1.HNM as hm1_HNM"
        StrSQL = StrSQL & ", tm1.TNM as tm1_TNM"
        StrSQL = StrSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        '元号取得用　ADD START 2019/04/18
        StrSQL = StrSQL & ", gm1.GENGO as gm1_GENGO"
        StrSQL = StrSQL & ", gm1.SDATE as gm1_SDATE"
        StrSQL = StrSQL & ", gm2.GENGO as gm2_GENGO"
        StrSQL = StrSQL & ", gm2.SDATE as gm2_SDATE"
        StrSQL = StrSQL & ", gm3.GENGO as gm3_GENGO"
        StrSQL = StrSQL & ", gm3.SDATE as gm3_SDATE"
        '元号取得用　ADD END   2019/04/18

        '2か月前　ADD START 
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) _
                                Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' The rows here are filtered on HCD 999, but stuki still depends on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. It
        ' therefore follows the insurer chosen by the caller, not the HCD of the printed rows.
        StrSQL = StrSQL & ",'" & stuki & "' as stuki"
        '2か月前　ADD END 

        StrSQL = StrSQL & " from HENY12公 as tb1"
        ' No 状況F join is made here, so this query has no jm1 columns, unlike the other two.
        StrSQL = StrSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        StrSQL = StrSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '元号取得用　ADD START 2019/04/18
        '元号もらう日付 MOD START 2019/07/05
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        '元号もらう日付 MOD END 2019/07/05
        StrSQL = StrSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        StrSQL = StrSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        '元号取得用　ADD END   2019/04/18

        StrSQL = StrSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD = 999"
        ' In the where clause above, the insurer is fixed at 999, and gikbn1 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are
        ' not consulted. At most the year's rows for the one prefecture are returned.
        StrSQL = StrSQL & " ORDER BY tb1.hcd "
        StrSQL = StrSQL & ";"

        Try
            ' A False from PrintExec leaves the result False without raising an exception.
            If PrintExec("H11公印", StrSQL) Then
                H11公印_Print = True
            End If
        Catch ex As Exception
            ' The original exception is wrapped with the form name in front of its message.
            Throw New Exception("H11公印" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' H11様式（第１表）の印刷処理
    ''' </summary>
    Public Function H11印_Print() As Boolean

        ' This follows H10印_Print in joins and filter, but reads HENY12 and selects the column set
        ' used by H11公印_Print.
        H11印_Print = False
        Dim StrSQL As String

        StrSQL = ""
        StrSQL = "select "

        StrSQL = StrSQL & " tb1.H0011 as tb1_H0011"
        StrSQL = StrSQL & ",tb1.H0021 as tb1_H0021"
        StrSQL = StrSQL & ",tb1.H0031 as tb1_H0031"
        StrSQL = StrSQL & ",tb1.H0041 as tb1_H0041"
        StrSQL = StrSQL & ",tb1.H0042 as tb1_H0042"
        StrSQL = StrSQL & ",tb1.H0051 as tb1_H0051"
        StrSQL = StrSQL & ",tb1.H0052 as tb1_H0052"
        StrSQL = StrSQL & ",tb1.H0061 as tb1_H0061"
        StrSQL = StrSQL & ",tb1.H0062 as tb1_H0062"
        StrSQL = StrSQL & ",tb1.H0171 as tb1_H0171"
        StrSQL = StrSQL & ",tb1.H0172 as tb1_H0172"
        StrSQL = StrSQL & ",tb1.NENDO as tb1_NENDO"
        StrSQL = StrSQL & ",tb1.TCD as tb1_TCD"
        StrSQL = StrSQL & ",tb1.HCD as tb1_HCD"
        StrSQL = StrSQL & ",tb1.H0091 as tb1_H0091"
        StrSQL = StrSQL & ",tb1.H0092 as tb1_H0092"
        StrSQL = StrSQL & ",tb1.H0121 as tb1_H0121"
        StrSQL = StrSQL & ",tb1.H0122 as tb1_H0122"
        StrSQL = StrSQL & ",tb1.H0131 as tb1_H0131"
        StrSQL = StrSQL & ",tb1.H0132 as tb1_H0132"
        StrSQL = StrSQL & ",tb1.H0141 as tb1_H0141"
        StrSQL = StrSQL & ",tb1.H0142 as tb1_H0142"
        StrSQL = StrSQL & ",tb1.H0151 as tb1_H0151"
        StrSQL = StrSQL & ",tb1.H0152 as tb1_H0152"
        StrSQL = StrSQL & ",tb1.H0301 as tb1_H0301"
        StrSQL = StrSQL & ",tb1.H0302 as tb1_H0302"


        '2019/10/16　MOD START 
        If gﾈﾝﾄﾞ = "2021/01/01" Then
            ' The four era-label overrides match those in H11公印_Print. Each forces 令和1 for the
            ' column whose shifted year is 2019.
            StrSQL = StrSQL & ",'令和1' as Wareki02"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        End If

        If gﾈﾝﾄﾞ = "2020/01/01" Then
            StrSQL = StrSQL & ",'令和1' as Wareki01"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        End If

        '2019/05/31　MOD Start 
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            StrSQL = StrSQL & ",'令和1' as Wareki"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        End If
        '2019/05/31　MOD END 

        If gﾈﾝﾄﾞ = "2018/01/01" Then
            StrSQL = StrSQL & ",'令和1' as Wareki1"
        Else
            StrSQL = StrSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        End If
        '★ここまで


        StrSQL = StrSQL & ", hm1.TNM as hm1_TNM"
        StrSQL = StrSQL & ", hm1.HNM as hm1_HNM"
        StrSQL = StrSQL & ", tm1.TNM as tm1_TNM"
        StrSQL = StrSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        StrSQL = StrSQL & ", jm1.印刷F as jm1_印刷F"
        StrSQL = StrSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        StrSQL = StrSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"

        '元号取得用　ADD START 2019/04/18
        StrSQL = StrSQL & ", gm1.GENGO as gm1_GENGO"
        StrSQL = StrSQL & ", gm1.SDATE as gm1_SDATE"
        StrSQL = StrSQL & ", gm2.GENGO as gm2_GENGO"
        StrSQL = StrSQL & ", gm2.SDATE as gm2_SDATE"
        StrSQL = StrSQL & ", gm3.GENGO as gm3_GENGO"
        StrSQL = StrSQL & ", gm3.SDATE as gm3_SDATE"
        '元号取得用　ADD END   2019/04/18

        '2か月前　ADD START 
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) _
                                Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0) Or (gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999), DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        StrSQL = StrSQL & ",'" & stuki & "' as stuki"
        '2か月前　ADD END 


        StrSQL = StrSQL & " from HENY12 as tb1"
        ' The master and prefecture joins are identical to H10印_Print, so hm1_hcd and the names
        ' resolve the same way.
        StrSQL = StrSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        StrSQL = StrSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Status columns come from 状況F rows with DIV 'H'. A missing row leaves them null without
        ' dropping the HENY12 row.
        StrSQL = StrSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        '元号取得用　ADD START 2019/04/18
        '元号もらう日付 MOD START 2019/07/05
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            ' The special-case 2019 era lookup uses 20190601, matching the other two functions.
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            StrSQL = StrSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        '元号もらう日付 MOD END 2019/07/05
        StrSQL = StrSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        StrSQL = StrSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"
        '元号取得用　ADD END   2019/04/18

        StrSQL = StrSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                        & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                        & "  and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & gikbn1.ToString() & " = 0)" _
                        & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " _
                        & " and   " & gikbn1.ToString() & "= 1))" _
                        & "  and  tb1.HCD between 001 and 299"

        ' The where clause above repeats H10印_Print's selection: the gikbn1 branch, the SEL = 1
        ' insurer list and the HCD 1–299 range. The output is ordered by insurer code.
        StrSQL = StrSQL & " ORDER BY tb1.hcd "
        StrSQL = StrSQL & ";"

        Try
            ' "H11印" selects the form layout that PrintExec renders.
            If PrintExec("H11印", StrSQL) Then
                H11印_Print = True
            End If
        Catch ex As Exception
            ' The form name is prefixed to the error message and the cause is kept as the inner
            ' exception.
            Throw New Exception("H11印" & ex.Message, ex)
        End Try
    End Function


End Class
