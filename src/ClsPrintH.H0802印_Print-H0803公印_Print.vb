' Builds two print queries, each a single SELECT statement assembled as text, and passes it with a
' report key to PrintExec. Each function returns True only when PrintExec does. H0802印_Print reads
' HENY0912 rows for insurer codes 1 to 887, either for one code or for every code flagged in
' 保険者マスタ. H0803公印_Print reads the HCD 999 row of HENY0913公. Both queries share the same tb1
' columns, four era text constants, master-name lookups and three GENGO joins. They depend on
' gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (and gikbn1 for H0802印_Print), so these must hold
' the intended selection before either function is called.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports KLCS

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '-----------------------------------------------------------------------------------
    '       精密チェック用印刷（H用）
    '-----------------------------------------------------------------------------------
    Public Function H0802印_Print() As Boolean

        ' Stays False unless PrintExec reports success for the HENY0912 query built below.
        Dim ret As Boolean = False

        Dim strSQL As String = ""

        '--------------'
        ' SELECT句設定 '
        '--------------'
        strSQL = "select "
        ' Every column is aliased with its source alias as a prefix (tb1_, hm1_, tm1_, jm1_, gm1_
        ' and so on), so these aliases are the names the result set exposes to PrintExec; renaming
        ' one changes the column name it receives.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0063 as tb1_H0063"
        strSQL += ",tb1.H0123 as tb1_H0123"

        ' The four era strings are computed in VB, not in SQL, for gﾈﾝﾄﾞ minus two years, minus
        ' one year, the year itself and plus one year, with spaces stripped; for gﾈﾝﾄﾞ 2020/04/01
        ' the inputs are 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01. They are embedded as
        ' quoted literals, so every row carries the same four values.
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL += ", hm1.TNM as hm1_TNM"
        strSQL += ", hm1.HNM as hm1_HNM"
        strSQL += ", tm1.TNM as tm1_TNM"
        ' Prints the older insurer code when one is set, zero-padded to three digits with no
        ' leading blank (oldhcd 7 gives "007"); when oldhcd is 0 or null the comparison fails and
        ' hcd is formatted instead.
        strSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL += ", jm1.印刷F as jm1_印刷F"
        strSQL += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' Check time is rendered as 24-hour text, so 14:05:09 comes out as "14:05:09" rather than
        ' a date-time value.
        strSQL += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' gm1, gm2 and gm3 supply the era name and start date for three different reference dates,
        ' matched by the GENGO joins further down.
        strSQL += ", gm1.GENGO as gm1_GENGO"
        strSQL += ", gm1.SDATE as gm1_SDATE"
        strSQL += ", gm2.GENGO as gm2_GENGO"
        strSQL += ", gm2.SDATE as gm2_SDATE"
        strSQL += ", gm3.GENGO as gm3_GENGO"
        strSQL += ", gm3.SDATE as gm3_SDATE"

        ' VB And binds tighter than Or, so the test reads (1 to 299) or 0 or 999; those codes step
        ' gﾈﾝｹﾞﾂ back three months, all others two. With gﾈﾝｹﾞﾂ 2020/06/01, code 150 gives
        ' 2020/03/01 and code 500 gives 2020/04/01.
        Dim stuki As DateTime = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki is inserted through its default string conversion, so the text of this column
        ' follows the current culture's date format, unlike the yyyyMMdd form used in the joins.
        strSQL += ",'" & stuki & "' as stuki"


        '--------------'
        ' FROM句設定   '
        '--------------'
        strSQL += " from HENY0912 as tb1"
        ' Left joins keep every tb1 row even when no master or status row matches; the joined
        ' columns then come back as null.
        strSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Status comes only from 状況F rows of DIV 'H' matching the same year, prefecture and
        ' insurer; with no match, the jm1_ columns are null.
        strSQL += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Only when gﾈﾝﾄﾞ is exactly 2019/01/01 is the era lookup date moved five months later, to
        ' 20190601. Every other year matches gm1 on gﾈﾝﾄﾞ itself. The GENGO match compares
        ' yyyyMMdd strings, which order the same way as the dates.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '３月だけ４月で元号が変わる為
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' gm2 resolves the era in force on gﾈﾝｹﾞﾂ.
        strSQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' gm3 resolves the era in force on stuki, so it shifts with the three- or two-month rule
        ' above.
        strSQL += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        '--------------'
        ' WHERE句設定  '
        '--------------'
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
                & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " _
                & " and   " & gikbn1.ToString & " = 0)" _
                & " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD " _
                & " and  HCD = tb1.HCD)  = 1" _
                & " and   " & gikbn1.ToString & "= 1))" _
                & " and  tb1.HCD between 001 and 887"
        '--------------'
        ' ORDER句設定 '
        '--------------'
        strSQL += " ORDER BY tb1.hcd "

        ' The WHERE above keeps year gﾈﾝﾄﾞ and prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It then takes either the
        ' single code gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ when gikbn1 is 0, or every code whose 保険者マスタ SEL is 1 when
        ' gikbn1 is 1. Any other gikbn1 value yields no rows. HCD is bounded to 1 to 887, so a
        ' single selection of 0 or 999 also yields nothing here; 999 is printed by H0803公印_Print.
        strSQL += ";"
        ' The statement and the report key H0802印 go to PrintExec; ret becomes True only on a True
        ' result.
        Try
            '印刷実行
            If PrintExec("H0802印", strSQL) Then ret = True

        Catch ex As Exception
            ' Any failure is rethrown with the report key prefixed directly to the original
            ' message, with no separator, and the original kept as the inner exception.
            Throw New Exception("H0802印" + ex.Message, ex)
        End Try

        ' False means PrintExec returned False; errors never reach this line because they are
        ' rethrown.
        Return ret
    End Function

    '-----------------------------------------------------------------------------------
    '       精密チェック用印刷（H用）
    '-----------------------------------------------------------------------------------
    Public Function H0803公印_Print() As Boolean

        ' Stays False unless PrintExec reports success for the HENY0913公 query, which has the same
        ' shape as H0802印_Print's but fewer columns and a fixed insurer code.
        Dim ret As Boolean = False

        Dim strSQL As String = ""

        '--------------'
        ' SELECT句設定 '
        '--------------'
        strSQL = "select "
        ' Unlike H0802印_Print, no tb1_HCD column and no 状況F columns are selected.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0013 as tb1_H0013"
        strSQL += ",tb1.H0014 as tb1_H0014"
        strSQL += ",tb1.H0015 as tb1_H0015"
        strSQL += ",tb1.H0016 as tb1_H0016"
        strSQL += ",tb1.H0017 as tb1_H0017"
        strSQL += ",tb1.H0018 as tb1_H0018"
        strSQL += ",tb1.H0021 as tb1_H0021"
        strSQL += ",tb1.H0022 as tb1_H0022"
        strSQL += ",tb1.H0023 as tb1_H0023"
        strSQL += ",tb1.H0024 as tb1_H0024"
        strSQL += ",tb1.H0025 as tb1_H0025"
        strSQL += ",tb1.H0026 as tb1_H0026"
        strSQL += ",tb1.H0027 as tb1_H0027"
        strSQL += ",tb1.H0028 as tb1_H0028"
        strSQL += ",tb1.H0031 as tb1_H0031"
        strSQL += ",tb1.H0032 as tb1_H0032"
        strSQL += ",tb1.H0033 as tb1_H0033"
        strSQL += ",tb1.H0034 as tb1_H0034"
        strSQL += ",tb1.H0035 as tb1_H0035"
        strSQL += ",tb1.H0036 as tb1_H0036"
        strSQL += ",tb1.H0037 as tb1_H0037"
        strSQL += ",tb1.H0038 as tb1_H0038"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"
        strSQL += ",tb1.H0043 as tb1_H0043"
        strSQL += ",tb1.H0044 as tb1_H0044"
        strSQL += ",tb1.H0045 as tb1_H0045"
        strSQL += ",tb1.H0046 as tb1_H0046"
        strSQL += ",tb1.H0047 as tb1_H0047"
        strSQL += ",tb1.H0048 as tb1_H0048"
        strSQL += ",tb1.H0051 as tb1_H0051"
        strSQL += ",tb1.H0052 as tb1_H0052"
        strSQL += ",tb1.H0053 as tb1_H0053"
        strSQL += ",tb1.H0054 as tb1_H0054"
        strSQL += ",tb1.H0055 as tb1_H0055"
        strSQL += ",tb1.H0056 as tb1_H0056"
        strSQL += ",tb1.H0057 as tb1_H0057"
        strSQL += ",tb1.H0058 as tb1_H0058"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0073 as tb1_H0073"
        strSQL += ",tb1.H0074 as tb1_H0074"
        strSQL += ",tb1.H0075 as tb1_H0075"
        strSQL += ",tb1.H0077 as tb1_H0077"
        strSQL += ",tb1.H0078 as tb1_H0078"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0083 as tb1_H0083"
        strSQL += ",tb1.H0084 as tb1_H0084"
        strSQL += ",tb1.H0085 as tb1_H0085"
        strSQL += ",tb1.H0087 as tb1_H0087"
        strSQL += ",tb1.H0088 as tb1_H0088"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0093 as tb1_H0093"
        strSQL += ",tb1.H0094 as tb1_H0094"
        strSQL += ",tb1.H0095 as tb1_H0095"
        strSQL += ",tb1.H0097 as tb1_H0097"
        strSQL += ",tb1.H0098 as tb1_H0098"
        strSQL += ",tb1.H0101 as tb1_H0101"
        strSQL += ",tb1.H0102 as tb1_H0102"
        strSQL += ",tb1.H0103 as tb1_H0103"
        strSQL += ",tb1.H0104 as tb1_H0104"
        strSQL += ",tb1.H0105 as tb1_H0105"
        strSQL += ",tb1.H0107 as tb1_H0107"
        strSQL += ",tb1.H0108 as tb1_H0108"
        strSQL += ",tb1.H0111 as tb1_H0111"
        strSQL += ",tb1.H0112 as tb1_H0112"
        strSQL += ",tb1.H0113 as tb1_H0113"
        strSQL += ",tb1.H0114 as tb1_H0114"
        strSQL += ",tb1.H0115 as tb1_H0115"
        strSQL += ",tb1.H0117 as tb1_H0117"
        strSQL += ",tb1.H0118 as tb1_H0118"
        strSQL += ",tb1.H0121 as tb1_H0121"
        strSQL += ",tb1.H0122 as tb1_H0122"
        strSQL += ",tb1.H0131 as tb1_H0131"
        strSQL += ",tb1.H0132 as tb1_H0132"
        strSQL += ",tb1.H0133 as tb1_H0133"
        strSQL += ",tb1.H0134 as tb1_H0134"
        strSQL += ",tb1.H0135 as tb1_H0135"
        strSQL += ",tb1.H0136 as tb1_H0136"
        strSQL += ",tb1.H0137 as tb1_H0137"
        strSQL += ",tb1.H0138 as tb1_H0138"
        strSQL += ",tb1.H0141 as tb1_H0141"
        strSQL += ",tb1.H0142 as tb1_H0142"
        strSQL += ",tb1.H0143 as tb1_H0143"
        strSQL += ",tb1.H0144 as tb1_H0144"
        strSQL += ",tb1.H0145 as tb1_H0145"
        strSQL += ",tb1.H0146 as tb1_H0146"
        strSQL += ",tb1.H0147 as tb1_H0147"
        strSQL += ",tb1.H0148 as tb1_H0148"
        strSQL += ",tb1.H0151 as tb1_H0151"
        strSQL += ",tb1.H0152 as tb1_H0152"
        strSQL += ",tb1.H0161 as tb1_H0161"
        strSQL += ",tb1.H0162 as tb1_H0162"
        strSQL += ",tb1.H0163 as tb1_H0163"
        strSQL += ",tb1.H0164 as tb1_H0164"
        strSQL += ",tb1.H0165 as tb1_H0165"
        strSQL += ",tb1.H0166 as tb1_H0166"
        strSQL += ",tb1.H0167 as tb1_H0167"
        strSQL += ",tb1.H0168 as tb1_H0168"
        strSQL += ",tb1.H0171 as tb1_H0171"
        strSQL += ",tb1.H0172 as tb1_H0172"
        strSQL += ",tb1.H0173 as tb1_H0173"
        strSQL += ",tb1.H0174 as tb1_H0174"
        strSQL += ",tb1.H0175 as tb1_H0175"
        strSQL += ",tb1.H0176 as tb1_H0176"
        strSQL += ",tb1.H0177 as tb1_H0177"
        strSQL += ",tb1.H0178 as tb1_H0178"
        strSQL += ",tb1.H0181 as tb1_H0181"
        strSQL += ",tb1.H0182 as tb1_H0182"
        strSQL += ",tb1.H0191 as tb1_H0191"
        strSQL += ",tb1.H0192 as tb1_H0192"
        strSQL += ",tb1.H0193 as tb1_H0193"
        strSQL += ",tb1.H0001 as tb1_H0001"
        strSQL += ",tb1.H0063 as tb1_H0063"
        strSQL += ",tb1.H0123 as tb1_H0123"

        ' Same four era literals as H0802印_Print, computed from gﾈﾝﾄﾞ in VB.
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL += ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL += ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        strSQL += ", hm1.TNM as hm1_TNM"
        strSQL += ", hm1.HNM as hm1_HNM"
        strSQL += ", tm1.TNM as tm1_TNM"
        ' Same three-digit code rule: oldhcd when it is above 0, otherwise hcd.
        strSQL += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL += ", gm1.GENGO as gm1_GENGO"
        strSQL += ", gm1.SDATE as gm1_SDATE"
        strSQL += ", gm2.GENGO as gm2_GENGO"
        strSQL += ", gm2.SDATE as gm2_SDATE"
        strSQL += ", gm3.GENGO as gm3_GENGO"
        strSQL += ", gm3.SDATE as gm3_SDATE"

        ' stuki still follows gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ rather than the fixed 999 in the filter. A selection of
        ' 999 or 1 to 299 steps back three months; 500 steps back two.
        Dim stuki As DateTime = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        strSQL += ",'" & stuki & "' as stuki"


        '--------------'
        ' FROM句設定   '
        '--------------'
        strSQL += " from HENY0913公 as tb1"
        ' Only insurer and prefecture names are joined here; there is no status join.
        strSQL += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Same single-year exception as H0802印_Print: gﾈﾝﾄﾞ 2019/01/01 looks up the era on
        ' 20190601.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            '３月だけ４月で元号が変わる為
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL += " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' gm2 and gm3 match eras on gﾈﾝｹﾞﾂ and stuki exactly as in H0802印_Print.
        strSQL += " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL += " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        '--------------'
        ' WHERE句設定  '
        '--------------'
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & " and  tb1.HCD = 999"
        '--------------'
        ' ORDER句設定 '
        '--------------'
        strSQL += " ORDER BY tb1.hcd "

        ' The WHERE above fixes HCD to 999 and ignores gikbn1, so at most the 999 rows for year
        ' gﾈﾝﾄﾞ and prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ are returned, and the ORDER BY works on a single
        ' code.
        strSQL += ";"
        ' The statement goes to PrintExec under the key H0803公印; ret turns True only on a True
        ' result.
        Try
            '印刷実行
            If PrintExec("H0803公印", strSQL) Then ret = True

        Catch ex As Exception
            ' Rethrows with H0803公印 prefixed to the message and the original as inner exception.
            Throw New Exception("H0803公印" + ex.Message, ex)
        End Try

        ' Returns False when PrintExec returned False; exceptions never reach here.
        Return ret
    End Function
End Class
