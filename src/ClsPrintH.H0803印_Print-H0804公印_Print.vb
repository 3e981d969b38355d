' Builds and runs two report queries that share the values gﾈﾝﾄﾞ (year), gﾈﾝｹﾞﾂ (month),
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, plus the helper cm. H0803印_Print reads HENY0913 for
' insurer codes 1 to 887, picking either one insurer or every insurer flagged SEL = 1, and also
' pulls print and check status from 状況F. H0804公印_Print reads HENY0914公 for the fixed code 999
' only. Each method builds its SQL by string concatenation, inlining era labels and dates as
' literals, then passes it to PrintExec under a report name and returns PrintExec's result. These
' values must be set before either method runs, because every filter, era join and date comes from
' them.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec reports success for the H0803印 report; which rows are read
    ''' depends on the year, the prefecture and the gikbn1 mode handled in the WHERE clause.
    ''' </summary>
    Function H0803印_Print() As Boolean

        ' Defaults the result to False, so a PrintExec call that returns False leaves the function
        ' reporting failure without throwing.
        H0803印_Print = False

        Dim msq As String = ""
        ' Every column is aliased with its table prefix and an underscore, so same-named columns
        ' such as TNM from hm1 and tm1 come back under distinct names.
        msq = "select "
        msq = msq & " tb1.NENDO as tb1_NENDO"
        msq = msq & ",tb1.TCD as tb1_TCD"
        msq = msq & ",tb1.HCD as tb1_HCD"
        msq = msq & ",tb1.H0011 as tb1_H0011"
        msq = msq & ",tb1.H0012 as tb1_H0012"
        msq = msq & ",tb1.H0013 as tb1_H0013"
        msq = msq & ",tb1.H0014 as tb1_H0014"
        msq = msq & ",tb1.H0015 as tb1_H0015"
        msq = msq & ",tb1.H0016 as tb1_H0016"
        msq = msq & ",tb1.H0017 as tb1_H0017"
        msq = msq & ",tb1.H0018 as tb1_H0018"
        msq = msq & ",tb1.H0021 as tb1_H0021"
        msq = msq & ",tb1.H0022 as tb1_H0022"
        msq = msq & ",tb1.H0023 as tb1_H0023"
        msq = msq & ",tb1.H0024 as tb1_H0024"
        msq = msq & ",tb1.H0025 as tb1_H0025"
        msq = msq & ",tb1.H0026 as tb1_H0026"
        msq = msq & ",tb1.H0027 as tb1_H0027"
        msq = msq & ",tb1.H0028 as tb1_H0028"
        msq = msq & ",tb1.H0031 as tb1_H0031"
        msq = msq & ",tb1.H0032 as tb1_H0032"
        msq = msq & ",tb1.H0033 as tb1_H0033"
        msq = msq & ",tb1.H0034 as tb1_H0034"
        msq = msq & ",tb1.H0035 as tb1_H0035"
        msq = msq & ",tb1.H0036 as tb1_H0036"
        msq = msq & ",tb1.H0037 as tb1_H0037"
        msq = msq & ",tb1.H0038 as tb1_H0038"
        msq = msq & ",tb1.H0041 as tb1_H0041"
        msq = msq & ",tb1.H0042 as tb1_H0042"
        msq = msq & ",tb1.H0043 as tb1_H0043"
        msq = msq & ",tb1.H0044 as tb1_H0044"
        msq = msq & ",tb1.H0045 as tb1_H0045"
        msq = msq & ",tb1.H0046 as tb1_H0046"
        msq = msq & ",tb1.H0047 as tb1_H0047"
        msq = msq & ",tb1.H0048 as tb1_H0048"
        msq = msq & ",tb1.H0051 as tb1_H0051"
        msq = msq & ",tb1.H0052 as tb1_H0052"
        msq = msq & ",tb1.H0053 as tb1_H0053"
        msq = msq & ",tb1.H0054 as tb1_H0054"
        msq = msq & ",tb1.H0055 as tb1_H0055"
        msq = msq & ",tb1.H0056 as tb1_H0056"
        msq = msq & ",tb1.H0057 as tb1_H0057"
        msq = msq & ",tb1.H0058 as tb1_H0058"
        msq = msq & ",tb1.H0061 as tb1_H0061"
        msq = msq & ",tb1.H0062 as tb1_H0062"
        msq = msq & ",tb1.H0071 as tb1_H0071"
        msq = msq & ",tb1.H0072 as tb1_H0072"
        msq = msq & ",tb1.H0073 as tb1_H0073"
        msq = msq & ",tb1.H0074 as tb1_H0074"
        msq = msq & ",tb1.H0075 as tb1_H0075"
        msq = msq & ",tb1.H0077 as tb1_H0077"
        msq = msq & ",tb1.H0078 as tb1_H0078"
        msq = msq & ",tb1.H0081 as tb1_H0081"
        msq = msq & ",tb1.H0082 as tb1_H0082"
        msq = msq & ",tb1.H0083 as tb1_H0083"
        msq = msq & ",tb1.H0084 as tb1_H0084"
        msq = msq & ",tb1.H0085 as tb1_H0085"
        msq = msq & ",tb1.H0087 as tb1_H0087"
        msq = msq & ",tb1.H0088 as tb1_H0088"
        msq = msq & ",tb1.H0091 as tb1_H0091"
        msq = msq & ",tb1.H0092 as tb1_H0092"
        msq = msq & ",tb1.H0093 as tb1_H0093"
        msq = msq & ",tb1.H0094 as tb1_H0094"
        msq = msq & ",tb1.H0095 as tb1_H0095"
        msq = msq & ",tb1.H0097 as tb1_H0097"
        msq = msq & ",tb1.H0098 as tb1_H0098"
        msq = msq & ",tb1.H0101 as tb1_H0101"
        msq = msq & ",tb1.H0102 as tb1_H0102"
        msq = msq & ",tb1.H0103 as tb1_H0103"
        msq = msq & ",tb1.H0104 as tb1_H0104"
        msq = msq & ",tb1.H0105 as tb1_H0105"
        msq = msq & ",tb1.H0107 as tb1_H0107"
        msq = msq & ",tb1.H0108 as tb1_H0108"
        msq = msq & ",tb1.H0111 as tb1_H0111"
        msq = msq & ",tb1.H0112 as tb1_H0112"
        msq = msq & ",tb1.H0113 as tb1_H0113"
        msq = msq & ",tb1.H0114 as tb1_H0114"
        msq = msq & ",tb1.H0115 as tb1_H0115"
        msq = msq & ",tb1.H0117 as tb1_H0117"
        msq = msq & ",tb1.H0118 as tb1_H0118"
        msq = msq & ",tb1.H0121 as tb1_H0121"
        msq = msq & ",tb1.H0122 as tb1_H0122"
        msq = msq & ",tb1.H0131 as tb1_H0131"
        msq = msq & ",tb1.H0132 as tb1_H0132"
        msq = msq & ",tb1.H0133 as tb1_H0133"
        msq = msq & ",tb1.H0134 as tb1_H0134"
        msq = msq & ",tb1.H0135 as tb1_H0135"
        msq = msq & ",tb1.H0136 as tb1_H0136"
        msq = msq & ",tb1.H0137 as tb1_H0137"
        msq = msq & ",tb1.H0138 as tb1_H0138"
        msq = msq & ",tb1.H0141 as tb1_H0141"
        msq = msq & ",tb1.H0142 as tb1_H0142"
        msq = msq & ",tb1.H0143 as tb1_H0143"
        msq = msq & ",tb1.H0144 as tb1_H0144"
        msq = msq & ",tb1.H0145 as tb1_H0145"
        msq = msq & ",tb1.H0146 as tb1_H0146"
        msq = msq & ",tb1.H0147 as tb1_H0147"
        msq = msq & ",tb1.H0148 as tb1_H0148"
        msq = msq & ",tb1.H0151 as tb1_H0151"
        msq = msq & ",tb1.H0152 as tb1_H0152"
        msq = msq & ",tb1.H0161 as tb1_H0161"
        msq = msq & ",tb1.H0162 as tb1_H0162"
        msq = msq & ",tb1.H0163 as tb1_H0163"
        msq = msq & ",tb1.H0164 as tb1_H0164"
        msq = msq & ",tb1.H0165 as tb1_H0165"
        msq = msq & ",tb1.H0166 as tb1_H0166"
        msq = msq & ",tb1.H0167 as tb1_H0167"
        msq = msq & ",tb1.H0168 as tb1_H0168"
        msq = msq & ",tb1.H0171 as tb1_H0171"
        msq = msq & ",tb1.H0172 as tb1_H0172"
        msq = msq & ",tb1.H0173 as tb1_H0173"
        msq = msq & ",tb1.H0174 as tb1_H0174"
        msq = msq & ",tb1.H0175 as tb1_H0175"
        msq = msq & ",tb1.H0176 as tb1_H0176"
        msq = msq & ",tb1.H0177 as tb1_H0177"
        msq = msq & ",tb1.H0178 as tb1_H0178"
        msq = msq & ",tb1.H0181 as tb1_H0181"
        msq = msq & ",tb1.H0182 as tb1_H0182"
        msq = msq & ",tb1.H0191 as tb1_H0191"
        msq = msq & ",tb1.H0192 as tb1_H0192"
        msq = msq & ",tb1.H0193 as tb1_H0193"
        ' H0001, H0063 and H0123 come after the H0193 run, so the result's column order differs
        ' from the numeric order of the codes.
        msq = msq & ",tb1.H0001 as tb1_H0001"
        msq = msq & ",tb1.H0063 as tb1_H0063"
        msq = msq & ",tb1.H0123 as tb1_H0123"
        ' The four Wareki columns are era-formatted labels for two years before, one year before,
        ' the year itself and the year after gﾈﾝﾄﾞ. They are computed in VB by cm.GetWareki with
        ' every space stripped and inlined as quoted literals, so every row of the result carries
        ' the same four strings.
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        msq = msq & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        msq = msq & ", hm1.TNM as hm1_TNM"
        msq = msq & ", hm1.HNM as hm1_HNM"
        msq = msq & ", tm1.TNM as tm1_TNM"
        ' Prefers the insurer's old code when oldhcd is positive and formats it to three digits
        ' with FM000. For example, oldhcd 7 yields '007'. When oldhcd is 0 or NULL it fails the >
        ' 0 test and falls back to hcd, so hcd 45 yields '045'.
        msq = msq & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        msq = msq & ", jm1.印刷F as jm1_印刷F"
        msq = msq & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Only the time of ﾁｪｯｸ時間 is returned, as 24-hour text such as '14:05:09'.
        msq = msq & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        msq = msq & ", gm1.GENGO as gm1_GENGO"
        msq = msq & ", gm1.SDATE as gm1_SDATE"
        msq = msq & ", gm2.GENGO as gm2_GENGO"
        msq = msq & ", gm2.SDATE as gm2_SDATE"
        msq = msq & ", gm3.GENGO as gm3_GENGO"
        msq = msq & ", gm3.SDATE as gm3_SDATE"
        ' stuki is a month derived from gﾈﾝｹﾞﾂ. For insurer number 0, 1 to 299, or 999 it goes
        ' back three months, and for any other number it goes back two. With gﾈﾝｹﾞﾂ 2020/06/01,
        ' insurer 150 gives 2020/03/01 and insurer 500 gives 2020/04/01.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Inlined using the default Date-to-String conversion, so the text of the stuki column
        ' follows the current culture, unlike the yyyyMMdd form used for the gm3 join below.
        msq = msq & ",'" & stuki & "' as stuki"

        msq = msq & " from HENY0913 as tb1"
        ' Every join is a LEFT JOIN, so each HENY0913 row that passes the WHERE clause is returned
        ' even when its master, status or era rows are missing; those columns come back NULL.
        msq = msq & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        msq = msq & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Status rows match on year, prefecture and insurer, with DIV fixed to 'H'; more than one
        ' matching 状況F row would repeat the HENY0913 row in the result.
        msq = msq & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' Each GENGO join picks the row whose SDATE to EDATE range contains a given date, compared
        ' as yyyyMMdd text. For the year 2019/01/01 only, gm1 is looked up five months later, at
        ' 20190601, so that year resolves to the GENGO row covering June rather than January.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            '参照4 元号テーブル
            msq = msq & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            '参照4 元号テーブル
            msq = msq & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 resolves the era for the month gﾈﾝｹﾞﾂ and gm3 for the derived month stuki, each
        ' independently of gm1.
        msq = msq & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        msq = msq & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' NENDO is matched against gﾈﾝﾄﾞ, inlined as a quoted literal in its default string form.
        msq = msq & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        msq = msq & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 selects the mode. With 0, only the row for the chosen insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is
        ' kept. With 1, every insurer of the prefecture whose 保険者マスタ row has SEL = 1 is kept. Any
        ' other value matches neither branch, so no rows are returned. The scalar subquery must
        ' find at most one master row per TCD and HCD.
        msq = msq & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " "
        msq = msq & " and   " & gikbn1.ToString & " = 0) or"
        msq = msq & " ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & gikbn1.ToString & "= 1))"
        ' Applies on top of either mode and limits codes to 1 through 887, so code 999 never
        ' appears here, even when chosen with gikbn1 = 0; H0804公印_Print reads code 999 from
        ' HENY0914公.
        msq = msq & "  and  tb1.HCD between 001 and 887"
        msq = msq & " ORDER BY tb1.hcd "
        msq = msq & ";"

        ' The SQL is built before the Try, so a failure in cm.GetWareki or a date conversion
        ' propagates without the report-name prefix; only errors raised from PrintExec are
        ' wrapped.
        Try
            If PrintExec("H0803印", msq) Then
                H0803印_Print = True
            End If


        Catch ex As Exception
            ' Rethrows with the report name placed directly in front of the message, with no
            ' separator, and keeps the original exception as InnerException.
            Throw New Exception("H0803印" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Uses the same query shape as H0803印_Print but reads HENY0914公. It has no 状況F join, no HCD
    ''' column in the select list and a filter fixed to code 999; gikbn1 plays no part.
    ''' </summary>
    Function H0804公印_Print() As Boolean

        H0804公印_Print = False

        Dim msq As String = ""
        msq = "select "
        msq = msq & " tb1.NENDO as tb1_NENDO"
        msq = msq & ",tb1.TCD as tb1_TCD"
        msq = msq & ",tb1.H0011 as tb1_H0011"
        msq = msq & ",tb1.H0012 as tb1_H0012"
        msq = msq & ",tb1.H0013 as tb1_H0013"
        msq = msq & ",tb1.H0014 as tb1_H0014"
        msq = msq & ",tb1.H0015 as tb1_H0015"
        msq = msq & ",tb1.H0016 as tb1_H0016"
        msq = msq & ",tb1.H0017 as tb1_H0017"
        msq = msq & ",tb1.H0018 as tb1_H0018"
        msq = msq & ",tb1.H0021 as tb1_H0021"
        msq = msq & ",tb1.H0022 as tb1_H0022"
        msq = msq & ",tb1.H0023 as tb1_H0023"
        msq = msq & ",tb1.H0024 as tb1_H0024"
        msq = msq & ",tb1.H0025 as tb1_H0025"
        msq = msq & ",tb1.H0026 as tb1_H0026"
        msq = msq & ",tb1.H0027 as tb1_H0027"
        msq = msq & ",tb1.H0028 as tb1_H0028"
        msq = msq & ",tb1.H0031 as tb1_H0031"
        msq = msq & ",tb1.H0032 as tb1_H0032"
        msq = msq & ",tb1.H0033 as tb1_H0033"
        msq = msq & ",tb1.H0034 as tb1_H0034"
        msq = msq & ",tb1.H0035 as tb1_H0035"
        msq = msq & ",tb1.H0036 as tb1_H0036"
        msq = msq & ",tb1.H0037 as tb1_H0037"
        msq = msq & ",tb1.H0038 as tb1_H0038"
        msq = msq & ",tb1.H0041 as tb1_H0041"
        msq = msq & ",tb1.H0042 as tb1_H0042"
        msq = msq & ",tb1.H0043 as tb1_H0043"
        msq = msq & ",tb1.H0044 as tb1_H0044"
        msq = msq & ",tb1.H0045 as tb1_H0045"
        msq = msq & ",tb1.H0046 as tb1_H0046"
        msq = msq & ",tb1.H0047 as tb1_H0047"
        msq = msq & ",tb1.H0048 as tb1_H0048"
        msq = msq & ",tb1.H0051 as tb1_H0051"
        msq = msq & ",tb1.H0052 as tb1_H0052"
        msq = msq & ",tb1.H0053 as tb1_H0053"
        msq = msq & ",tb1.H0054 as tb1_H0054"
        msq = msq & ",tb1.H0055 as tb1_H0055"
        msq = msq & ",tb1.H0056 as tb1_H0056"
        msq = msq & ",tb1.H0057 as tb1_H0057"
        msq = msq & ",tb1.H0058 as tb1_H0058"
        msq = msq & ",tb1.H0061 as tb1_H0061"
        msq = msq & ",tb1.H0062 as tb1_H0062"
        msq = msq & ",tb1.H0071 as tb1_H0071"
        msq = msq & ",tb1.H0072 as tb1_H0072"
        msq = msq & ",tb1.H0073 as tb1_H0073"
        msq = msq & ",tb1.H0074 as tb1_H0074"
        msq = msq & ",tb1.H0075 as tb1_H0075"
        msq = msq & ",tb1.H0077 as tb1_H0077"
        msq = msq & ",tb1.H0078 as tb1_H0078"
        msq = msq & ",tb1.H0081 as tb1_H0081"
        msq = msq & ",tb1.H0082 as tb1_H0082"
        msq = msq & ",tb1.H0083 as tb1_H0083"
        msq = msq & ",tb1.H0084 as tb1_H0084"
        msq = msq & ",tb1.H0085 as tb1_H0085"
        msq = msq & ",tb1.H0087 as tb1_H0087"
        msq = msq & ",tb1.H0088 as tb1_H0088"
        msq = msq & ",tb1.H0091 as tb1_H0091"
        msq = msq & ",tb1.H0092 as tb1_H0092"
        msq = msq & ",tb1.H0093 as tb1_H0093"
        msq = msq & ",tb1.H0094 as tb1_H0094"
        msq = msq & ",tb1.H0095 as tb1_H0095"
        msq = msq & ",tb1.H0097 as tb1_H0097"
        msq = msq & ",tb1.H0098 as tb1_H0098"
        msq = msq & ",tb1.H0101 as tb1_H0101"
        msq = msq & ",tb1.H0102 as tb1_H0102"
        msq = msq & ",tb1.H0103 as tb1_H0103"
        msq = msq & ",tb1.H0104 as tb1_H0104"
        msq = msq & ",tb1.H0105 as tb1_H0105"
        msq = msq & ",tb1.H0107 as tb1_H0107"
        msq = msq & ",tb1.H0108 as tb1_H0108"
        msq = msq & ",tb1.H0111 as tb1_H0111"
        msq = msq & ",tb1.H0112 as tb1_H0112"
        msq = msq & ",tb1.H0113 as tb1_H0113"
        msq = msq & ",tb1.H0114 as tb1_H0114"
        msq = msq & ",tb1.H0115 as tb1_H0115"
        msq = msq & ",tb1.H0117 as tb1_H0117"
        msq = msq & ",tb1.H0118 as tb1_H0118"
        msq = msq & ",tb1.H0121 as tb1_H0121"
        msq = msq & ",tb1.H0122 as tb1_H0122"
        msq = msq & ",tb1.H0131 as tb1_H0131"
        msq = msq & ",tb1.H0132 as tb1_H0132"
        msq = msq & ",tb1.H0133 as tb1_H0133"
        msq = msq & ",tb1.H0134 as tb1_H0134"
        msq = msq & ",tb1.H0135 as tb1_H0135"
        msq = msq & ",tb1.H0136 as tb1_H0136"
        msq = msq & ",tb1.H0137 as tb1_H0137"
        msq = msq & ",tb1.H0138 as tb1_H0138"
        msq = msq & ",tb1.H0141 as tb1_H0141"
        msq = msq & ",tb1.H0142 as tb1_H0142"
        msq = msq & ",tb1.H0143 as tb1_H0143"
        msq = msq & ",tb1.H0144 as tb1_H0144"
        msq = msq & ",tb1.H0145 as tb1_H0145"
        msq = msq & ",tb1.H0146 as tb1_H0146"
        msq = msq & ",tb1.H0147 as tb1_H0147"
        msq = msq & ",tb1.H0148 as tb1_H0148"
        msq = msq & ",tb1.H0151 as tb1_H0151"
        msq = msq & ",tb1.H0152 as tb1_H0152"
        msq = msq & ",tb1.H0161 as tb1_H0161"
        msq = msq & ",tb1.H0162 as tb1_H0162"
        msq = msq & ",tb1.H0163 as tb1_H0163"
        msq = msq & ",tb1.H0164 as tb1_H0164"
        msq = msq & ",tb1.H0165 as tb1_H0165"
        msq = msq & ",tb1.H0166 as tb1_H0166"
        msq = msq & ",tb1.H0167 as tb1_H0167"
        msq = msq & ",tb1.H0168 as tb1_H0168"
        msq = msq & ",tb1.H0171 as tb1_H0171"
        msq = msq & ",tb1.H0172 as tb1_H0172"
        msq = msq & ",tb1.H0173 as tb1_H0173"
        msq = msq & ",tb1.H0174 as tb1_H0174"
        msq = msq & ",tb1.H0175 as tb1_H0175"
        msq = msq & ",tb1.H0176 as tb1_H0176"
        msq = msq & ",tb1.H0177 as tb1_H0177"
        msq = msq & ",tb1.H0178 as tb1_H0178"
        msq = msq & ",tb1.H0181 as tb1_H0181"
        msq = msq & ",tb1.H0182 as tb1_H0182"
        msq = msq & ",tb1.H0191 as tb1_H0191"
        msq = msq & ",tb1.H0192 as tb1_H0192"
        msq = msq & ",tb1.H0193 as tb1_H0193"
        msq = msq & ",tb1.H0001 as tb1_H0001"
        msq = msq & ",tb1.H0063 as tb1_H0063"
        msq = msq & ",tb1.H0123 as tb1_H0123"
        ' The same four era labels as in H0803印_Print, relative to gﾈﾝﾄﾞ and identical on every
        ' row.
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        msq = msq & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        msq = msq & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        msq = msq & ", hm1.TNM as hm1_TNM"
        msq = msq & ", hm1.HNM as hm1_HNM"
        msq = msq & ", tm1.TNM as tm1_TNM"
        ' The same code choice as in H0803印_Print. Because rows are fixed to HCD 999, this yields
        ' hm1's positive oldhcd or else '999', and NULL when no master row matches.
        msq = msq & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        msq = msq & ", gm1.GENGO as gm1_GENGO"
        msq = msq & ", gm1.SDATE as gm1_SDATE"
        msq = msq & ", gm2.GENGO as gm2_GENGO"
        msq = msq & ", gm2.SDATE as gm2_SDATE"
        msq = msq & ", gm3.GENGO as gm3_GENGO"
        msq = msq & ", gm3.SDATE as gm3_SDATE"
        ' stuki still depends on gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ rather than on the fixed code 999 being read. The
        ' stuki and gm3 values therefore change with whichever insurer number is currently set: 0,
        ' 1 to 299, or 999 go back three months, and others go back two.
        Dim stuki As Date = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        msq = msq & ",'" & stuki & "' as stuki"

        msq = msq & " from HENY0914公 as tb1"
        msq = msq & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        msq = msq & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The same 2019/01/01 rule as in H0803印_Print: for that year only, gm1 looks up the era at
        ' 20190601.
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            '参照4 元号テーブル
            msq = msq & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            '参照4 元号テーブル
            msq = msq & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        msq = msq & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        msq = msq & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Only the year, the prefecture and the fixed code 999 narrow the rows, so neither the
        ' selected insurer nor gikbn1 changes which rows are read.
        msq = msq & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        msq = msq & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & ""
        msq = msq & " and  tb1.HCD = 999"

        msq = msq & " ORDER BY tb1.hcd "

        msq = msq & ";"

        Try
            ' Success is reported only through PrintExec's Boolean result, under the report name
            ' H0804公印.
            If PrintExec("H0804公印", msq) Then
                H0804公印_Print = True
            End If


        Catch ex As Exception
            ' As in H0803印_Print, the report name is prefixed directly to the message and the
            ' original exception is kept as InnerException.
            Throw New Exception("H0804公印" & ex.Message, ex)
        End Try

    End Function

End Class
