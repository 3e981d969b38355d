' Builds the SELECT statements for the H07B公印, H07B印 and H0801公印 reports and passes each one, with
' its report name, to PrintExec. Each function reads the page fields gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and H07B印_Print also reads gikbn1, so these fields must be set before any of
' the functions is called. All three add the same derived columns: year labels from cm.GetWareki,
' a zero-padded insurer code, a shifted extraction month, and three era rows from GENGO matched by
' date range. They differ in their source table and in which HCD rows they select.
Option Strict Off
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports Microsoft.Reporting.WebForms

Partial Public Class ClsPrintH
    Inherits System.Web.UI.Page

    '2-8 如月(公印)
    Public Function H07B公印_Print() As Boolean

        ' The result starts as False and becomes True only when PrintExec returns True. Any
        ' exception is rethrown with "H07B公印" prefixed to its message and the original kept as
        ' InnerException. The query selects only the HENY08002公 row for the current year and
        ' prefecture with HCD 999.
        H07B公印_Print = False

        'SQL文作成
        Dim sql As String = ""

        ' Every value below is concatenated directly into the SQL text, so the statement is
        ' complete before PrintExec sees it. Aliases carry their table prefix (tb1_, hm1_, tm1_,
        ' gm1_ and so on), which keeps same-named columns such as TNM apart.
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H5211 as tb1_H5211"
        sql += ",tb1.H5214 as tb1_H5214"
        sql += ",tb1.H5241 as tb1_H5241"
        sql += ",tb1.H5244 as tb1_H5244"
        sql += ",tb1.H5272 as tb1_H5272"
        sql += ",tb1.H5301 as tb1_H5301"
        sql += ",tb1.H5302 as tb1_H5302"
        sql += ",tb1.H5303 as tb1_H5303"
        sql += ",tb1.H5311 as tb1_H5311"
        sql += ",tb1.H5312 as tb1_H5312"
        sql += ",tb1.H5313 as tb1_H5313"
        sql += ",tb1.H5252 as tb1_H5252"
        sql += ",tb1.H5331 as tb1_H5331"

        '和暦対応 2017/10/6 ①付のためマイナス１
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        ' Together with the line above, this adds four constant columns holding cm.GetWareki for
        ' gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with all spaces removed. The alias suffix 02,
        ' 01, none or 1 marks the offset. Each value is wrapped in single quotes, so it becomes a
        ' string literal repeated on every row.
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        ' hm1 and tm1 are left joins, so a missing master row gives null names instead of dropping
        ' the data row. The hm1_hcd column that follows uses oldhcd when it is positive and hcd
        ' otherwise, formatted with FM000 as three digits with leading zeros, so 7 becomes 007.
        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        '新旧対応 2017/10/17
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' gm1, gm2 and gm3 are the GENGO rows whose SDATE..EDATE range covers gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ and
        ' the shifted month dt respectively. Each row supplies the era name and that era's start
        ' date.
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        '抽出月(n-3、n-2)
        Dim dt As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' In the dt line above, And binds tighter than Or, so the test reads (1 to 299) Or 0 Or
        ' 999. Those codes go three months back from gﾈﾝｹﾞﾂ and any other code goes two months
        ' back. For example, if gﾈﾝｹﾞﾂ is in month 6, code 999 gives month 3 and code 300 gives
        ' month 4. stuki is built with &, so it uses the current culture's default Date string
        ' rather than the yyyyMMdd form used in the joins.
        sql += ",'" & dt & "' as stuki"

        sql += " from HENY08002公 as tb1"
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' The range test compares yyyyMMdd strings, which sort in the same order as the dates they
        ' encode. When no range matches, the left join leaves that era's columns null. When
        ' several ranges cover the date, each match adds a row.
        sql += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" + dt.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + dt.ToString("yyyyMMdd") + "'"

        ' NENDO is compared with gﾈﾝﾄﾞ converted by &, which gives the default culture string of
        ' the Date. TCD is compared with an unquoted number taken from gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        sql += " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql += " and  tb1.HCD = 999"
        sql += " ORDER BY tb1.hcd "
        sql += ";"

        Try
            If PrintExec("H07B公印", sql) = True Then
                H07B公印_Print = True
            End If
        Catch ex As Exception
            ' The report-name prefix shows the caller which print function failed.
            Throw New Exception("H07B公印" + ex.Message, ex)
        End Try

    End Function


    '2-8 如月(各県印)
    Public Function H07B印_Print() As Boolean

        ' This follows the same True/False and exception rules as H07B公印_Print, but it reads
        ' HENY08002 and can return several insurer rows. It also joins 状況F to get each row's print
        ' flag and check date and time.
        H07B印_Print = False

        'SQL文作成
        Dim sql As String = ""

        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H5211 as tb1_H5211"
        sql += ",tb1.H5214 as tb1_H5214"
        sql += ",tb1.H5241 as tb1_H5241"
        sql += ",tb1.H5244 as tb1_H5244"
        sql += ",tb1.H5272 as tb1_H5272"
        sql += ",tb1.H5301 as tb1_H5301"
        sql += ",tb1.H5303 as tb1_H5303"
        sql += ",tb1.H5311 as tb1_H5311"
        sql += ",tb1.H5313 as tb1_H5313"
        sql += ",tb1.H5252 as tb1_H5252"
        sql += ",tb1.H5302 as tb1_H5302"
        sql += ",tb1.H5312 as tb1_H5312"

        '和暦対応
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"

        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        '新旧対応 2017/10/17
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        ' jm1 matches 状況F on NENDO, TCD and HCD with DIV 'H'. ﾁｪｯｸ時間 is rendered as HH24:MI:SS
        ' text. When there is no 状況F row, these three columns are null.
        sql += ", jm1.印刷F as jm1_印刷F"
        sql += ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        sql += ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        '抽出月(2-3)の場合はn-3、それ以外の場合はn-2
        Dim dt As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        sql += ",'" & dt & "' as stuki"

        sql += " from HENY08002 as tb1"
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        sql += " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"
        sql += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" + dt.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + dt.ToString("yyyyMMdd") + "'"

        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        sql += " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' gikbn1 is inserted as a literal, so at most one branch can be true. When gikbn1 is 0,
        ' only the row for gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is picked. When gikbn1 is 1, every row whose 保険者マスタ SEL is
        ' 1 is picked. Any other gikbn1 value matches nothing.
        sql += "  and  ((tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   " + gikbn1.ToString() + " = 0)"
        sql += " or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " + gikbn1.ToString() + "= 1))"
        ' Both branches are also limited to HCD 1 through 299. So with gikbn1 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' set to 0 or 999, no row is returned, and the HCD 999 row read by the 公印 reports never
        ' appears here.
        sql += "  and  tb1.HCD between 001 and 299"
        ' Ordering by hcd lists the selected insurers in code order.
        sql += " ORDER BY tb1.hcd "
        sql += ";"

        Try
            If PrintExec("H07B印", sql) = True Then
                H07B印_Print = True
            End If
        Catch ex As Exception
            Throw New Exception("H07B印" + ex.Message, ex)
        End Try

    End Function

    '2-9 葉月(公印)
    Public Function H0801公印_Print() As Boolean

        ' This follows the same True/False and exception rules as the other two functions, for the
        ' H0801公印 report. It reads HENY091公 and again selects only the HCD 999 row for the current
        ' year and prefecture.
        H0801公印_Print = False
        'SQL文作成
        Dim sql As String = ""

        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"

        ' Each block lists one tens group of H00nn columns. The order inside a block is not
        ' strictly numeric (H0019 comes before H0014), and some groups skip digits, so a new
        ' column should be placed by group.
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0012 as tb1_H0012"
        sql += ",tb1.H0013 as tb1_H0013"
        sql += ",tb1.H0019 as tb1_H0019"
        sql += ",tb1.H0014 as tb1_H0014"
        sql += ",tb1.H0015 as tb1_H0015"
        sql += ",tb1.H0016 as tb1_H0016"
        sql += ",tb1.H0017 as tb1_H0017"
        sql += ",tb1.H0018 as tb1_H0018"

        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0022 as tb1_H0022"
        sql += ",tb1.H0023 as tb1_H0023"
        sql += ",tb1.H0029 as tb1_H0029"
        sql += ",tb1.H0024 as tb1_H0024"
        sql += ",tb1.H0025 as tb1_H0025"
        sql += ",tb1.H0026 as tb1_H0026"
        sql += ",tb1.H0027 as tb1_H0027"
        sql += ",tb1.H0028 as tb1_H0028"

        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0032 as tb1_H0032"
        sql += ",tb1.H0033 as tb1_H0033"
        sql += ",tb1.H0039 as tb1_H0039"
        sql += ",tb1.H0034 as tb1_H0034"
        sql += ",tb1.H0035 as tb1_H0035"
        sql += ",tb1.H0036 as tb1_H0036"
        sql += ",tb1.H0037 as tb1_H0037"
        sql += ",tb1.H0038 as tb1_H0038"

        sql += ",tb1.H0041 as tb1_H0041"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0043 as tb1_H0043"
        sql += ",tb1.H0049 as tb1_H0049"
        sql += ",tb1.H0044 as tb1_H0044"
        sql += ",tb1.H0045 as tb1_H0045"
        sql += ",tb1.H0046 as tb1_H0046"
        sql += ",tb1.H0047 as tb1_H0047"
        sql += ",tb1.H0048 as tb1_H0048"

        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0059 as tb1_H0059"

        sql += ",tb1.H0054 as tb1_H0054"
        sql += ",tb1.H0055 as tb1_H0055"
        sql += ",tb1.H0056 as tb1_H0056"
        sql += ",tb1.H0057 as tb1_H0057"
        sql += ",tb1.H0058 as tb1_H0058"

        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"

        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0074 as tb1_H0074"
        sql += ",tb1.H0075 as tb1_H0075"
        sql += ",tb1.H0077 as tb1_H0077"
        sql += ",tb1.H0078 as tb1_H0078"

        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0085 as tb1_H0085"
        sql += ",tb1.H0087 as tb1_H0087"
        sql += ",tb1.H0088 as tb1_H0088"

        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0095 as tb1_H0095"
        sql += ",tb1.H0097 as tb1_H0097"
        sql += ",tb1.H0098 as tb1_H0098"

        sql += ",tb1.H0101 as tb1_H0101"
        sql += ",tb1.H0102 as tb1_H0102"
        sql += ",tb1.H0103 as tb1_H0103"
        sql += ",tb1.H0104 as tb1_H0104"
        sql += ",tb1.H0105 as tb1_H0105"
        sql += ",tb1.H0107 as tb1_H0107"
        sql += ",tb1.H0108 as tb1_H0108"

        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0114 as tb1_H0114"
        sql += ",tb1.H0115 as tb1_H0115"
        sql += ",tb1.H0117 as tb1_H0117"
        sql += ",tb1.H0118 as tb1_H0118"

        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"

        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0139 as tb1_H0139"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0135 as tb1_H0135"
        sql += ",tb1.H0136 as tb1_H0136"
        sql += ",tb1.H0137 as tb1_H0137"
        sql += ",tb1.H0138 as tb1_H0138"

        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0149 as tb1_H0149"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0146 as tb1_H0146"
        sql += ",tb1.H0147 as tb1_H0147"
        sql += ",tb1.H0148 as tb1_H0148"

        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"

        sql += ",tb1.H0161 as tb1_H0161"
        sql += ",tb1.H0162 as tb1_H0162"
        sql += ",tb1.H0163 as tb1_H0163"
        sql += ",tb1.H0164 as tb1_H0164"
        sql += ",tb1.H0165 as tb1_H0165"
        sql += ",tb1.H0166 as tb1_H0166"
        sql += ",tb1.H0167 as tb1_H0167"
        sql += ",tb1.H0168 as tb1_H0168"

        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0176 as tb1_H0176"
        sql += ",tb1.H0177 as tb1_H0177"
        sql += ",tb1.H0178 as tb1_H0178"

        sql += ",tb1.H0181 as tb1_H0181"
        sql += ",tb1.H0182 as tb1_H0182"

        sql += ",tb1.H0191 as tb1_H0191"
        sql += ",tb1.H0192 as tb1_H0192"
        sql += ",tb1.H0193 as tb1_H0193"

        ' H0001, H0063 and H0123 sit outside their numeric groups and are appended at the end of
        ' the select list.
        sql += ",tb1.H0001 as tb1_H0001"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0123 as tb1_H0123"

        '和暦対応
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        sql += ",'" + cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        sql += ",'" + cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"


        sql += ", hm1.TNM as hm1_TNM"
        sql += ", hm1.HNM as hm1_HNM"
        sql += ", tm1.TNM as tm1_TNM"
        '新旧対応 2017/10/17
        sql += ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"

        sql += ", gm1.GENGO as gm1_GENGO"
        sql += ", gm1.SDATE as gm1_SDATE"
        sql += ", gm2.GENGO as gm2_GENGO"
        sql += ", gm2.SDATE as gm2_SDATE"
        sql += ", gm3.GENGO as gm3_GENGO"
        sql += ", gm3.SDATE as gm3_SDATE"

        '抽出月(2-3)の場合はn-3、それ以外の場合はn-2
        Dim dt As Date = IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ))
        ' stuki and gm3 use the same dt rule as the other two functions: three months back for
        ' codes 0, 999 and 1 through 299, and two months back otherwise.
        sql += ",'" & dt & "' as stuki"

        ' Only the source table differs from H07B公印_Print. The hm1 and tm1 joins and the HCD 999
        ' filter are the same.
        sql += " from HENY091公 as tb1"
        sql += " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        sql += " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"

        '平成31年1月1日ならn+5
        If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
            ' gm1 normally looks up the era covering gﾈﾝﾄﾞ. When gﾈﾝﾄﾞ equals the fixed date
            ' tested above, it looks up the date five months later instead ("M" adds months), so
            ' gm1_GENGO and gm1_SDATE come from the era in force at that later date.
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") + "'"
        Else
            sql += " left join GENGO as gm1 on gm1.SDATE <= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "' AND gm1.EDATE >= '" + gﾈﾝﾄﾞ.ToString("yyyyMMdd") + "'"
        End If
        ' gm2 and gm3 are not shifted, so only gm1 depends on the fixed-date test.
        sql += " left join GENGO as gm2 on gm2.SDATE <= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "' AND gm2.EDATE >= '" + gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") + "'"
        sql += " left join GENGO as gm3 on gm3.SDATE <= '" + dt.ToString("yyyyMMdd") + "' AND gm3.EDATE >= '" + dt.ToString("yyyyMMdd") + "'"

        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "

        sql += " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql += " and  tb1.HCD = 999"
        sql += " ORDER BY tb1.hcd "
        sql += ";"

        Try
            ' PrintExec receives the report name "H0801公印" together with the finished statement.
            If PrintExec("H0801公印", sql) = True Then
                H0801公印_Print = True
            End If
        Catch ex As Exception
            ' Wrapping keeps the original exception as InnerException while adding the report name
            ' to the message.
            Throw New Exception("H0801公印" + ex.Message, ex)
        End Try

    End Function


End Class
