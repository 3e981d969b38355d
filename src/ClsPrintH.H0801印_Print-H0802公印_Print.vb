' Builds and runs two report queries, each handed to PrintExec as one SQL string under a report
' key. Both read the shared values gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which must be set before
' either call. Both join the same prefecture, insurer and GENGO lookups, and both add era labels
' from cm.GetWareki as literal columns. H0801印_Print reads HENY091 rows for one code or for every
' code flagged SEL = 1, depending on gikbn1, and also joins 状況F. H0802公印_Print reads only the HCD
' 999 rows of HENY0912公. Each returns True only when PrintExec does, and each rethrows failures
' with its report key prefixed.
Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page
#Region "H08集計表印刷"
    ''' <summary>
    ''' Returns True when PrintExec reports success for report key H0801印, after querying one result
    ''' row per matching HENY091 row, ordered by HCD.
    ''' </summary>
    Public Function H0801印_Print() As Boolean

        Dim flag As Boolean = False
        Dim sql As String = ""

        ' The query is built as one string. Each tb1 column gets a tb1_ prefix and each joined
        ' column gets its table alias as a prefix; these aliases are the column names the result
        ' set exposes to PrintExec.
        sql = "select "
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.HCD as tb1_HCD"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0013 as tb1_H0013"
        sql = sql & ",tb1.H0019 as tb1_H0019"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0015 as tb1_H0015"
        sql = sql & ",tb1.H0016 as tb1_H0016"
        sql = sql & ",tb1.H0017 as tb1_H0017"
        sql = sql & ",tb1.H0018 as tb1_H0018"
        sql = sql & ",tb1.H0021 as tb1_H0021"
        sql = sql & ",tb1.H0022 as tb1_H0022"
        sql = sql & ",tb1.H0023 as tb1_H0023"
        sql = sql & ",tb1.H0029 as tb1_H0029"
        sql = sql & ",tb1.H0024 as tb1_H0024"
        sql = sql & ",tb1.H0025 as tb1_H0025"
        sql = sql & ",tb1.H0026 as tb1_H0026"
        sql = sql & ",tb1.H0027 as tb1_H0027"
        sql = sql & ",tb1.H0028 as tb1_H0028"
        sql = sql & ",tb1.H0031 as tb1_H0031"
        sql = sql & ",tb1.H0032 as tb1_H0032"
        sql = sql & ",tb1.H0033 as tb1_H0033"
        sql = sql & ",tb1.H0039 as tb1_H0039"
        sql = sql & ",tb1.H0034 as tb1_H0034"
        sql = sql & ",tb1.H0035 as tb1_H0035"
        sql = sql & ",tb1.H0036 as tb1_H0036"
        sql = sql & ",tb1.H0037 as tb1_H0037"
        sql = sql & ",tb1.H0038 as tb1_H0038"
        sql = sql & ",tb1.H0041 as tb1_H0041"
        sql = sql & ",tb1.H0042 as tb1_H0042"
        sql = sql & ",tb1.H0043 as tb1_H0043"
        sql = sql & ",tb1.H0049 as tb1_H0049"
        sql = sql & ",tb1.H0044 as tb1_H0044"
        sql = sql & ",tb1.H0045 as tb1_H0045"
        sql = sql & ",tb1.H0046 as tb1_H0046"
        sql = sql & ",tb1.H0047 as tb1_H0047"
        sql = sql & ",tb1.H0048 as tb1_H0048"
        sql = sql & ",tb1.H0051 as tb1_H0051"
        sql = sql & ",tb1.H0052 as tb1_H0052"
        sql = sql & ",tb1.H0053 as tb1_H0053"
        sql = sql & ",tb1.H0059 as tb1_H0059"
        sql = sql & ",tb1.H0054 as tb1_H0054"
        sql = sql & ",tb1.H0055 as tb1_H0055"
        sql = sql & ",tb1.H0056 as tb1_H0056"
        sql = sql & ",tb1.H0057 as tb1_H0057"
        sql = sql & ",tb1.H0058 as tb1_H0058"
        sql = sql & ",tb1.H0061 as tb1_H0061"
        sql = sql & ",tb1.H0062 as tb1_H0062"
        sql = sql & ",tb1.H0071 as tb1_H0071"
        sql = sql & ",tb1.H0072 as tb1_H0072"
        sql = sql & ",tb1.H0073 as tb1_H0073"
        sql = sql & ",tb1.H0074 as tb1_H0074"
        sql = sql & ",tb1.H0075 as tb1_H0075"
        sql = sql & ",tb1.H0077 as tb1_H0077"
        sql = sql & ",tb1.H0078 as tb1_H0078"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0083 as tb1_H0083"
        sql = sql & ",tb1.H0084 as tb1_H0084"
        sql = sql & ",tb1.H0085 as tb1_H0085"
        sql = sql & ",tb1.H0087 as tb1_H0087"
        sql = sql & ",tb1.H0088 as tb1_H0088"
        sql = sql & ",tb1.H0091 as tb1_H0091"
        sql = sql & ",tb1.H0092 as tb1_H0092"
        sql = sql & ",tb1.H0093 as tb1_H0093"
        sql = sql & ",tb1.H0094 as tb1_H0094"
        sql = sql & ",tb1.H0095 as tb1_H0095"
        sql = sql & ",tb1.H0097 as tb1_H0097"
        sql = sql & ",tb1.H0098 as tb1_H0098"
        sql = sql & ",tb1.H0101 as tb1_H0101"
        sql = sql & ",tb1.H0102 as tb1_H0102"
        sql = sql & ",tb1.H0103 as tb1_H0103"
        sql = sql & ",tb1.H0104 as tb1_H0104"
        sql = sql & ",tb1.H0105 as tb1_H0105"
        sql = sql & ",tb1.H0107 as tb1_H0107"
        sql = sql & ",tb1.H0108 as tb1_H0108"
        sql = sql & ",tb1.H0111 as tb1_H0111"
        sql = sql & ",tb1.H0112 as tb1_H0112"
        sql = sql & ",tb1.H0113 as tb1_H0113"
        sql = sql & ",tb1.H0114 as tb1_H0114"
        sql = sql & ",tb1.H0115 as tb1_H0115"
        sql = sql & ",tb1.H0117 as tb1_H0117"
        sql = sql & ",tb1.H0118 as tb1_H0118"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0131 as tb1_H0131"
        sql = sql & ",tb1.H0132 as tb1_H0132"
        sql = sql & ",tb1.H0133 as tb1_H0133"
        sql = sql & ",tb1.H0139 as tb1_H0139"
        sql = sql & ",tb1.H0134 as tb1_H0134"
        sql = sql & ",tb1.H0135 as tb1_H0135"
        sql = sql & ",tb1.H0136 as tb1_H0136"
        sql = sql & ",tb1.H0137 as tb1_H0137"
        sql = sql & ",tb1.H0138 as tb1_H0138"
        sql = sql & ",tb1.H0141 as tb1_H0141"
        sql = sql & ",tb1.H0142 as tb1_H0142"
        sql = sql & ",tb1.H0143 as tb1_H0143"
        sql = sql & ",tb1.H0149 as tb1_H0149"
        sql = sql & ",tb1.H0144 as tb1_H0144"
        sql = sql & ",tb1.H0145 as tb1_H0145"
        sql = sql & ",tb1.H0146 as tb1_H0146"
        sql = sql & ",tb1.H0147 as tb1_H0147"
        sql = sql & ",tb1.H0148 as tb1_H0148"
        sql = sql & ",tb1.H0151 as tb1_H0151"
        sql = sql & ",tb1.H0152 as tb1_H0152"
        sql = sql & ",tb1.H0161 as tb1_H0161"
        sql = sql & ",tb1.H0162 as tb1_H0162"
        sql = sql & ",tb1.H0163 as tb1_H0163"
        sql = sql & ",tb1.H0164 as tb1_H0164"
        sql = sql & ",tb1.H0165 as tb1_H0165"
        sql = sql & ",tb1.H0166 as tb1_H0166"
        sql = sql & ",tb1.H0167 as tb1_H0167"
        sql = sql & ",tb1.H0168 as tb1_H0168"
        sql = sql & ",tb1.H0171 as tb1_H0171"
        sql = sql & ",tb1.H0172 as tb1_H0172"
        sql = sql & ",tb1.H0173 as tb1_H0173"
        sql = sql & ",tb1.H0174 as tb1_H0174"
        sql = sql & ",tb1.H0175 as tb1_H0175"
        sql = sql & ",tb1.H0176 as tb1_H0176"
        sql = sql & ",tb1.H0177 as tb1_H0177"
        sql = sql & ",tb1.H0178 as tb1_H0178"
        sql = sql & ",tb1.H0181 as tb1_H0181"
        sql = sql & ",tb1.H0182 as tb1_H0182"
        sql = sql & ",tb1.H0191 as tb1_H0191"
        sql = sql & ",tb1.H0192 as tb1_H0192"
        sql = sql & ",tb1.H0193 as tb1_H0193"
        sql = sql & ",tb1.H0001 as tb1_H0001"
        sql = sql & ",tb1.H0063 as tb1_H0063"
        sql = sql & ",tb1.H0123 as tb1_H0123"
        ' Four era labels are computed once in VB for gﾈﾝﾄﾞ two years back, one year back, gﾈﾝﾄﾞ
        ' itself and one year ahead. Spaces are stripped from each, and each is embedded as a
        ' quoted literal, so every result row carries the same four values. For example, gﾈﾝﾄﾞ
        ' 2020/04/01 yields labels for 2018/04/01, 2019/04/01, 2020/04/01 and 2021/04/01.
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql = sql & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        ' These names come from the insurer and prefecture masters and are null when the left join
        ' finds no matching row.
        sql = sql & ", hm1.TNM as hm1_TNM"
        sql = sql & ", hm1.HNM as hm1_HNM"
        sql = sql & ", tm1.TNM as tm1_TNM"
        ' Uses oldhcd when it is positive, otherwise hcd, formatted as three digits; FM drops the
        ' sign padding. For example, hcd 7 with oldhcd 0 gives '007', and oldhcd 12 gives '012'.
        ' The result is null when no master row joins.
        sql = sql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql = sql & ", jm1.印刷F as jm1_印刷F"
        sql = sql & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The check time is turned into HH24:MI:SS text here, so the report receives a formatted
        ' string rather than a time value.
        sql = sql & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sql = sql & ", gm1.GENGO as gm1_GENGO"
        sql = sql & ", gm1.SDATE as gm1_SDATE"
        sql = sql & ", gm2.GENGO as gm2_GENGO"
        sql = sql & ", gm2.SDATE as gm2_SDATE"
        sql = sql & ", gm3.GENGO as gm3_GENGO"
        sql = sql & ", gm3.SDATE as gm3_SDATE"
        Dim dp As Date
        ' Picks the reference month for stuki and gm3: three months before gﾈﾝｹﾞﾂ when
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is 0, 999 or in 1–299, otherwise two months before. For example, gﾈﾝｹﾞﾂ
        ' 2020/05/01 with code 150 gives 2020/02/01, and with code 450 gives 2020/03/01. IIf
        ' evaluates both DateAdd calls and returns Object, which is converted back to Date. dp
        ' depends only on the selected code, so with gikbn1 = 1 every returned row shares this
        ' month.
        dp = IIf((gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299) Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' Unlike the GENGO joins, dp is concatenated using VB's default Date-to-string conversion,
        ' so the stuki text follows the current culture's date format.
        sql = sql & ",'" & dp & "' as stuki"
        sql = sql & " from HENY091 as tb1"
        ' Left joins keep each HENY091 row even when a master or status row is missing; the joined
        ' columns are then null.
        sql = sql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql = sql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Only status rows with DIV 'H' are joined, matched on year, prefecture and code.
        sql = sql & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        ' When gﾈﾝﾄﾞ equals 2019/01/01, gm1 is matched against the date five months later
        ' (20190601); otherwise it is matched against gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        ' Each GENGO join picks the row whose SDATE–EDATE range contains the given date, compared
        ' as yyyyMMdd text, which sorts the same way as the dates because the width is fixed. gm2
        ' uses gﾈﾝｹﾞﾂ and gm3 uses dp. If no range covers the date, that join's columns are null;
        ' if several ranges do, the tb1 row is repeated once per match.
        sql = sql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql = sql & " left join GENGO as gm3 on gm3.SDATE <= '" & dp.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & dp.ToString("yyyyMMdd") & "'"

        ' NENDO is compared against gﾈﾝﾄﾞ in its default string form inside quotes, while TCD and
        ' HCD are inserted as bare numbers.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        ' gikbn1 selects the mode. A value of 0 keeps only the row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every
        ' code whose 保険者マスタ row has SEL = 1, and any other value matches nothing. The scalar
        ' subquery expects at most one master row per TCD and HCD.
        sql = sql & " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and   " & gikbn1.ToString & " = 0) or "
        ' Both modes are also limited to HCD 1–887, since 001 is read as the number 1. With gikbn1
        ' = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 0 or 999, no rows come back; HCD 999 is read from HENY0912公 by
        ' H0802公印_Print instead.
        sql = sql & "( (select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD)  = 1 " & " and   " & gikbn1.ToString & "= 1))" & " and  tb1.HCD between 001 and 887"
        ' Rows come back in ascending code order.
        sql = sql & " ORDER BY tb1.hcd "

        sql = sql + ";"
        '// SQL文実行によるデータ取得 -->
        Try
            ' PrintExec receives the report key and the full SQL. Only a True return sets flag, so
            ' a False return without an exception makes the method return False.
            If PrintExec("H0801印", sql) = True Then
                flag = True
            End If
        Catch ex As Exception
            ' Failures are rethrown with the key prefixed directly to the message, with no
            ' separator, and the original exception is kept as InnerException so callers can see
            ' which report failed.
            Throw New Exception("H0801印" & ex.Message, ex)
        End Try
        H0801印_Print = flag

    End Function
#End Region
#Region "H0802公集計表印刷"
    ''' <summary>
    ''' Follows the same flow as H0801印_Print, but reads the HCD 999 rows of HENY0912公 under key
    ''' H0802公印, with no gikbn1 selection and no status join.
    ''' </summary>
    Public Function H0802公印_Print() As Boolean


        Dim flag As Boolean = False
        Dim sql As String = ""


        sql = "select "
        ' The column list matches H0801印_Print minus HCD, minus H0019, H0029, H0039, H0049, H0059,
        ' H0139 and H0149, and minus the jm1 status columns.
        sql = sql & " tb1.NENDO as tb1_NENDO"
        sql = sql & ",tb1.TCD as tb1_TCD"
        sql = sql & ",tb1.H0011 as tb1_H0011"
        sql = sql & ",tb1.H0012 as tb1_H0012"
        sql = sql & ",tb1.H0013 as tb1_H0013"
        sql = sql & ",tb1.H0014 as tb1_H0014"
        sql = sql & ",tb1.H0015 as tb1_H0015"
        sql = sql & ",tb1.H0016 as tb1_H0016"
        sql = sql & ",tb1.H0017 as tb1_H0017"
        sql = sql & ",tb1.H0018 as tb1_H0018"
        sql = sql & ",tb1.H0021 as tb1_H0021"
        sql = sql & ",tb1.H0022 as tb1_H0022"
        sql = sql & ",tb1.H0023 as tb1_H0023"
        sql = sql & ",tb1.H0024 as tb1_H0024"
        sql = sql & ",tb1.H0025 as tb1_H0025"
        sql = sql & ",tb1.H0026 as tb1_H0026"
        sql = sql & ",tb1.H0027 as tb1_H0027"
        sql = sql & ",tb1.H0028 as tb1_H0028"
        sql = sql & ",tb1.H0031 as tb1_H0031"
        sql = sql & ",tb1.H0032 as tb1_H0032"
        sql = sql & ",tb1.H0033 as tb1_H0033"
        sql = sql & ",tb1.H0034 as tb1_H0034"
        sql = sql & ",tb1.H0035 as tb1_H0035"
        sql = sql & ",tb1.H0036 as tb1_H0036"
        sql = sql & ",tb1.H0037 as tb1_H0037"
        sql = sql & ",tb1.H0038 as tb1_H0038"
        sql = sql & ",tb1.H0041 as tb1_H0041"
        sql = sql & ",tb1.H0042 as tb1_H0042"
        sql = sql & ",tb1.H0043 as tb1_H0043"
        sql = sql & ",tb1.H0044 as tb1_H0044"
        sql = sql & ",tb1.H0045 as tb1_H0045"
        sql = sql & ",tb1.H0046 as tb1_H0046"
        sql = sql & ",tb1.H0047 as tb1_H0047"
        sql = sql & ",tb1.H0048 as tb1_H0048"
        sql = sql & ",tb1.H0051 as tb1_H0051"
        sql = sql & ",tb1.H0052 as tb1_H0052"
        sql = sql & ",tb1.H0053 as tb1_H0053"
        sql = sql & ",tb1.H0054 as tb1_H0054"
        sql = sql & ",tb1.H0055 as tb1_H0055"
        sql = sql & ",tb1.H0056 as tb1_H0056"
        sql = sql & ",tb1.H0057 as tb1_H0057"
        sql = sql & ",tb1.H0058 as tb1_H0058"
        sql = sql & ",tb1.H0061 as tb1_H0061"
        sql = sql & ",tb1.H0062 as tb1_H0062"
        sql = sql & ",tb1.H0071 as tb1_H0071"
        sql = sql & ",tb1.H0072 as tb1_H0072"
        sql = sql & ",tb1.H0073 as tb1_H0073"
        sql = sql & ",tb1.H0074 as tb1_H0074"
        sql = sql & ",tb1.H0075 as tb1_H0075"
        sql = sql & ",tb1.H0077 as tb1_H0077"
        sql = sql & ",tb1.H0078 as tb1_H0078"
        sql = sql & ",tb1.H0081 as tb1_H0081"
        sql = sql & ",tb1.H0082 as tb1_H0082"
        sql = sql & ",tb1.H0083 as tb1_H0083"
        sql = sql & ",tb1.H0084 as tb1_H0084"
        sql = sql & ",tb1.H0085 as tb1_H0085"
        sql = sql & ",tb1.H0087 as tb1_H0087"
        sql = sql & ",tb1.H0088 as tb1_H0088"
        sql = sql & ",tb1.H0091 as tb1_H0091"
        sql = sql & ",tb1.H0092 as tb1_H0092"
        sql = sql & ",tb1.H0093 as tb1_H0093"
        sql = sql & ",tb1.H0094 as tb1_H0094"
        sql = sql & ",tb1.H0095 as tb1_H0095"
        sql = sql & ",tb1.H0097 as tb1_H0097"
        sql = sql & ",tb1.H0098 as tb1_H0098"
        sql = sql & ",tb1.H0101 as tb1_H0101"
        sql = sql & ",tb1.H0102 as tb1_H0102"
        sql = sql & ",tb1.H0103 as tb1_H0103"
        sql = sql & ",tb1.H0104 as tb1_H0104"
        sql = sql & ",tb1.H0105 as tb1_H0105"
        sql = sql & ",tb1.H0107 as tb1_H0107"
        sql = sql & ",tb1.H0108 as tb1_H0108"
        sql = sql & ",tb1.H0111 as tb1_H0111"
        sql = sql & ",tb1.H0112 as tb1_H0112"
        sql = sql & ",tb1.H0113 as tb1_H0113"
        sql = sql & ",tb1.H0114 as tb1_H0114"
        sql = sql & ",tb1.H0115 as tb1_H0115"
        sql = sql & ",tb1.H0117 as tb1_H0117"
        sql = sql & ",tb1.H0118 as tb1_H0118"
        sql = sql & ",tb1.H0121 as tb1_H0121"
        sql = sql & ",tb1.H0122 as tb1_H0122"
        sql = sql & ",tb1.H0131 as tb1_H0131"
        sql = sql & ",tb1.H0132 as tb1_H0132"
        sql = sql & ",tb1.H0133 as tb1_H0133"
        sql = sql & ",tb1.H0134 as tb1_H0134"
        sql = sql & ",tb1.H0135 as tb1_H0135"
        sql = sql & ",tb1.H0136 as tb1_H0136"
        sql = sql & ",tb1.H0137 as tb1_H0137"
        sql = sql & ",tb1.H0138 as tb1_H0138"
        sql = sql & ",tb1.H0141 as tb1_H0141"
        sql = sql & ",tb1.H0142 as tb1_H0142"
        sql = sql & ",tb1.H0143 as tb1_H0143"
        sql = sql & ",tb1.H0144 as tb1_H0144"
        sql = sql & ",tb1.H0145 as tb1_H0145"
        sql = sql & ",tb1.H0146 as tb1_H0146"
        sql = sql & ",tb1.H0147 as tb1_H0147"
        sql = sql & ",tb1.H0148 as tb1_H0148"
        sql = sql & ",tb1.H0151 as tb1_H0151"
        sql = sql & ",tb1.H0152 as tb1_H0152"
        sql = sql & ",tb1.H0161 as tb1_H0161"
        sql = sql & ",tb1.H0162 as tb1_H0162"
        sql = sql & ",tb1.H0163 as tb1_H0163"
        sql = sql & ",tb1.H0164 as tb1_H0164"
        sql = sql & ",tb1.H0165 as tb1_H0165"
        sql = sql & ",tb1.H0166 as tb1_H0166"
        sql = sql & ",tb1.H0167 as tb1_H0167"
        sql = sql & ",tb1.H0168 as tb1_H0168"
        sql = sql & ",tb1.H0171 as tb1_H0171"
        sql = sql & ",tb1.H0172 as tb1_H0172"
        sql = sql & ",tb1.H0173 as tb1_H0173"
        sql = sql & ",tb1.H0174 as tb1_H0174"
        sql = sql & ",tb1.H0175 as tb1_H0175"
        sql = sql & ",tb1.H0176 as tb1_H0176"
        sql = sql & ",tb1.H0177 as tb1_H0177"
        sql = sql & ",tb1.H0178 as tb1_H0178"
        sql = sql & ",tb1.H0181 as tb1_H0181"
        sql = sql & ",tb1.H0182 as tb1_H0182"
        sql = sql & ",tb1.H0191 as tb1_H0191"
        sql = sql & ",tb1.H0192 as tb1_H0192"
        sql = sql & ",tb1.H0193 as tb1_H0193"
        sql = sql & ",tb1.H0001 as tb1_H0001"
        sql = sql & ",tb1.H0063 as tb1_H0063"
        sql = sql & ",tb1.H0123 as tb1_H0123"
        ' The era labels are built exactly as in H0801印_Print, relative to gﾈﾝﾄﾞ.
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql = sql & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql = sql & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        sql = sql & ", hm1.TNM as hm1_TNM"
        sql = sql & ", hm1.HNM as hm1_HNM"
        sql = sql & ", tm1.TNM as tm1_TNM"
        sql = sql & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        sql = sql & ", gm1.GENGO as gm1_GENGO"
        sql = sql & ", gm1.SDATE as gm1_SDATE"
        sql = sql & ", gm2.GENGO as gm2_GENGO"
        sql = sql & ", gm2.SDATE as gm2_SDATE"
        sql = sql & ", gm3.GENGO as gm3_GENGO"
        sql = sql & ", gm3.SDATE as gm3_SDATE"
        Dim dp As Date
        ' dp follows the 999 row read here, not the selected gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so stuki and gm3 are
        ' always three months before gﾈﾝｹﾞﾂ.
        dp = DateAdd("m", -3, gﾈﾝｹﾞﾂ)
        ' As in H0801印_Print, stuki takes the culture-dependent default date text of dp, while the
        ' gm3 join uses the yyyyMMdd form of the same date.
        sql = sql & ",'" & dp & "' as stuki"
        sql = sql & " from HENY0912公 as tb1"
        sql = sql & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql = sql & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' Applies the same 2019/01/01 special case for gm1 as H0801印_Print, shifting the lookup
        ' date to 20190601.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            sql = sql & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If
        sql = sql & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        sql = sql & " left join GENGO as gm3 on gm3.SDATE <= '" & dp.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & dp.ToString("yyyyMMdd") & "'"
        ' No code selection applies here: every HENY0912公 row with HCD 999 for the year and
        ' prefecture is returned, regardless of gikbn1, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ or SEL.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql = sql & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        sql = sql & " and  tb1.HCD = 999"
        sql = sql & " ORDER BY tb1.hcd "

        sql = sql + ";"
        '// SQL文実行によるデータ取得 -->
        Try
            ' Success handling and error wrapping mirror H0801印_Print, using the key H0802公印 for
            ' both the PrintExec call and the rethrown message.
            If PrintExec("H0802公印", sql) = True Then
                flag = True
            End If
        Catch ex As Exception
            Throw New Exception("H0802公印" & ex.Message, ex)
        End Try
        H0802公印_Print = flag

    End Function
#End Region
End Class
