' Builds and runs two print jobs that differ only in their source table and report name:
' H0903印_Print reads HENY10113 and H0904印_Print reads HENY10114. Each method assembles one SELECT
' as a string, joins its table to 保険者マスタ, 都道府県ﾏｽﾀ, 状況F and three GENGO lookups, and filters by
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, so these values must be set before either method
' is called. The finished SQL goes with a report name to PrintExec, and its Boolean result becomes
' the method's result.
Imports System.Data.OleDb
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.Reporting.WebForms
Imports Microsoft.VisualBasic.FileIO

Partial Public Class ClsPrintH
	Inherits System.Web.UI.Page

    ''' <summary>
    ''' Returns True only when PrintExec reports success for report "H0903印" fed by the query built
    ''' here; errors from PrintExec come back as a wrapped exception rather than as False.
    ''' </summary>
    Public Function H0903印_Print() As Boolean
        ' Default result, kept whenever PrintExec returns anything other than True.
        H0903印_Print = False

        Dim strSQL As String = ""
        ' The whole statement is one concatenated string, and every filter value is spliced in as
        ' a literal, so the text is rebuilt from the current values on each call.
        strSQL = "select "
        ' Key columns of the row; each alias carries its source prefix (tb1_, hm1_, tm1_, jm1_,
        ' gm1_ to gm3_) so that same-named columns such as hm1.TNM and tm1.TNM stay distinct in
        ' the result.
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"

        ' The H columns follow in a fixed ascending order with gaps in the numbering (for example
        ' H0061, H0062, then H0071); adding or removing one changes the result's column set.
        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL & ",tb1.H0015 as tb1_H0015"
        strSQL = strSQL & ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL & ",tb1.H0017 as tb1_H0017"
        strSQL = strSQL & ",tb1.H0018 as tb1_H0018"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H0024 as tb1_H0024"
        strSQL = strSQL & ",tb1.H0025 as tb1_H0025"
        strSQL = strSQL & ",tb1.H0026 as tb1_H0026"
        strSQL = strSQL & ",tb1.H0027 as tb1_H0027"
        strSQL = strSQL & ",tb1.H0028 as tb1_H0028"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL & ",tb1.H0033 as tb1_H0033"
        strSQL = strSQL & ",tb1.H0034 as tb1_H0034"
        strSQL = strSQL & ",tb1.H0035 as tb1_H0035"
        strSQL = strSQL & ",tb1.H0036 as tb1_H0036"
        strSQL = strSQL & ",tb1.H0037 as tb1_H0037"
        strSQL = strSQL & ",tb1.H0038 as tb1_H0038"
        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL & ",tb1.H0044 as tb1_H0044"
        strSQL = strSQL & ",tb1.H0045 as tb1_H0045"
        strSQL = strSQL & ",tb1.H0046 as tb1_H0046"
        strSQL = strSQL & ",tb1.H0047 as tb1_H0047"
        strSQL = strSQL & ",tb1.H0048 as tb1_H0048"
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0054 as tb1_H0054"
        strSQL = strSQL & ",tb1.H0055 as tb1_H0055"
        strSQL = strSQL & ",tb1.H0056 as tb1_H0056"
        strSQL = strSQL & ",tb1.H0057 as tb1_H0057"
        strSQL = strSQL & ",tb1.H0058 as tb1_H0058"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0077 as tb1_H0077"
        strSQL = strSQL & ",tb1.H0078 as tb1_H0078"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0087 as tb1_H0087"
        strSQL = strSQL & ",tb1.H0088 as tb1_H0088"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL & ",tb1.H0097 as tb1_H0097"
        strSQL = strSQL & ",tb1.H0098 as tb1_H0098"
        strSQL = strSQL & ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL & ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL & ",tb1.H0103 as tb1_H0103"
        strSQL = strSQL & ",tb1.H0104 as tb1_H0104"
        strSQL = strSQL & ",tb1.H0105 as tb1_H0105"
        strSQL = strSQL & ",tb1.H0107 as tb1_H0107"
        strSQL = strSQL & ",tb1.H0108 as tb1_H0108"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL & ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL & ",tb1.H0114 as tb1_H0114"
        strSQL = strSQL & ",tb1.H0115 as tb1_H0115"
        strSQL = strSQL & ",tb1.H0117 as tb1_H0117"
        strSQL = strSQL & ",tb1.H0118 as tb1_H0118"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL & ",tb1.H0135 as tb1_H0135"
        strSQL = strSQL & ",tb1.H0136 as tb1_H0136"
        strSQL = strSQL & ",tb1.H0137 as tb1_H0137"
        strSQL = strSQL & ",tb1.H0138 as tb1_H0138"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0146 as tb1_H0146"
        strSQL = strSQL & ",tb1.H0147 as tb1_H0147"
        strSQL = strSQL & ",tb1.H0148 as tb1_H0148"
        strSQL = strSQL & ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL & ",tb1.H0161 as tb1_H0161"
        strSQL = strSQL & ",tb1.H0162 as tb1_H0162"
        strSQL = strSQL & ",tb1.H0163 as tb1_H0163"
        strSQL = strSQL & ",tb1.H0164 as tb1_H0164"
        strSQL = strSQL & ",tb1.H0165 as tb1_H0165"
        strSQL = strSQL & ",tb1.H0166 as tb1_H0166"
        strSQL = strSQL & ",tb1.H0167 as tb1_H0167"
        strSQL = strSQL & ",tb1.H0168 as tb1_H0168"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0176 as tb1_H0176"
        strSQL = strSQL & ",tb1.H0177 as tb1_H0177"
        strSQL = strSQL & ",tb1.H0178 as tb1_H0178"
        strSQL = strSQL & ",tb1.H0181 as tb1_H0181"
        strSQL = strSQL & ",tb1.H0182 as tb1_H0182"
        strSQL = strSQL & ",tb1.H0191 as tb1_H0191"
        strSQL = strSQL & ",tb1.H0192 as tb1_H0192"
        strSQL = strSQL & ",tb1.H0193 as tb1_H0193"
        ' H0001 is selected after the numbered groups, not in numeric order.
        strSQL = strSQL & ",tb1.H0001 as tb1_H0001"
        ' The four Wareki columns are computed in VB, not in the database: the cm.GetWareki text
        ' for gﾈﾝﾄﾞ shifted by -2, -1, 0 and +1 years, with spaces removed and quoted as
        ' constants. With gﾈﾝﾄﾞ = 2020/04/01 the inputs are 2018/04/01, 2019/04/01, 2020/04/01 and
        ' 2021/04/01, and each value repeats on every row.
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        ' These come through left joins, so they are NULL when 保険者マスタ or 都道府県ﾏｽﾀ has no matching
        ' row; the tb1 row is still returned.
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        ' Shows oldhcd when it is above zero, otherwise hcd, as a zero-padded three-digit string
        ' without a sign space: oldhcd 45 gives "045"; oldhcd 0 or NULL falls to hcd, so hcd 312
        ' gives "312".
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        ' NULL when 状況F has no row for the same NENDO, TCD and HCD with DIV 'H'.
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        ' The time is rendered on the 24-hour clock, so 2:05:09 PM becomes "14:05:09".
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        ' Era name and start date for three dates: gm1 for the year (see the special case below),
        ' gm2 for gﾈﾝｹﾞﾂ and gm3 for stuki.
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' VB's And binds tighter than Or, so the test reads (1 to 299) or 0 or 999. For those
        ' values stuki is gﾈﾝｹﾞﾂ minus three months, otherwise minus two. With gﾈﾝｹﾞﾂ =
        ' 2020/06/01, 150 gives 2020/03/01 and 450 gives 2020/04/01. IIf computes both dates
        ' before it chooses one.
        Dim stuki As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        ' Written with the default Date-to-string conversion of the current culture, unlike the
        ' gm3 join below, which uses yyyyMMdd.
        strSQL = strSQL & ",'" & stuki & "' as stuki"

        ' tb1 is the only table that decides which rows appear; every other table is left-joined
        ' onto it.
        strSQL = strSQL & " from HENY10113 as tb1"
        ' Matched on both TCD and HCD, so an HCD is resolved within its TCD.
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        ' DIV = 'H' keeps 状況F rows of other kinds out of the join; without it a tb1 row could
        ' repeat once per matching DIV.
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Only when gﾈﾝﾄﾞ equals 2019/01/01 is the era looked up five months later: 2019/01/01
        ' plus five months is 2019/06/01, matched as "20190601" instead of "20190101".
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            ' For every other year the era is the one whose SDATE..EDATE range contains gﾈﾝﾄﾞ
            ' itself.
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        ' Dates are compared as eight-digit text, which orders the same way as the dates only if
        ' SDATE and EDATE are stored in that same yyyyMMdd form. If more than one GENGO range
        ' covers the date, each tb1 row repeats once per match.
        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        ' Uses the same stuki as the stuki column, so that column and gm3 always describe the same
        ' date.
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' gikbn1 is written in as a literal, which makes one branch constant: with gikbn1 = 0 and
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 450 only HCD 450 is read; with gikbn1 = 1 every HCD whose 保険者マスタ.SEL is 1
        ' is read; any other value matches no row. Either way HCD must lie in 300..887, so with
        ' gikbn1 = 0 a number outside that range returns nothing.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " &
                      " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and " &
                      " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or " &
                      "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) " & " and " &
                      " tb1.HCD between 300 and 887"
        ' Rows reach PrintExec ordered by HCD, which gives the order of the printed pages when
        ' several HCDs match under gikbn1 = 1.
        strSQL = strSQL & " ORDER BY tb1.hcd "

        ' The statement ends with a semicolon before it is handed to PrintExec unchanged.
        strSQL = strSQL & ";"

        ' Only the PrintExec call is guarded; an exception raised while the SQL is built, for
        ' example in cm.GetWareki, propagates unwrapped.
        Try
            ' "H0903印" names the report for PrintExec and also serves as the prefix of the error
            ' message below.
            If PrintExec("H0903印", strSQL) = True Then
                H0903印_Print = True
            End If

        Catch ex As Exception
            ' Prefixes the report name directly to the original message with no separator, and
            ' keeps the original exception as the inner exception for its stack trace.
            Throw New Exception("H0903印" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Same query, joins, filters and error handling as H0903印_Print; only the source table
    ''' HENY10114 and the report name "H0904印" differ, so any change to one method usually has to be
    ''' made in both.
    ''' </summary>
    Public Function H0904印_Print() As Boolean
        ' Stays False unless PrintExec returns True.
        H0904印_Print = False

        Dim strSQL As String = ""
        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.H0011 as tb1_H0011"

        strSQL = strSQL & ",tb1.H0012 as tb1_H0012"
        strSQL = strSQL & ",tb1.H0013 as tb1_H0013"
        strSQL = strSQL & ",tb1.H0014 as tb1_H0014"
        strSQL = strSQL & ",tb1.H0015 as tb1_H0015"
        strSQL = strSQL & ",tb1.H0016 as tb1_H0016"
        strSQL = strSQL & ",tb1.H0017 as tb1_H0017"
        strSQL = strSQL & ",tb1.H0018 as tb1_H0018"
        strSQL = strSQL & ",tb1.H0021 as tb1_H0021"
        strSQL = strSQL & ",tb1.H0022 as tb1_H0022"
        strSQL = strSQL & ",tb1.H0023 as tb1_H0023"
        strSQL = strSQL & ",tb1.H0024 as tb1_H0024"
        strSQL = strSQL & ",tb1.H0025 as tb1_H0025"
        strSQL = strSQL & ",tb1.H0026 as tb1_H0026"
        strSQL = strSQL & ",tb1.H0027 as tb1_H0027"
        strSQL = strSQL & ",tb1.H0028 as tb1_H0028"
        strSQL = strSQL & ",tb1.H0031 as tb1_H0031"
        strSQL = strSQL & ",tb1.H0032 as tb1_H0032"
        strSQL = strSQL & ",tb1.H0033 as tb1_H0033"
        strSQL = strSQL & ",tb1.H0034 as tb1_H0034"
        strSQL = strSQL & ",tb1.H0035 as tb1_H0035"
        strSQL = strSQL & ",tb1.H0036 as tb1_H0036"
        strSQL = strSQL & ",tb1.H0037 as tb1_H0037"
        strSQL = strSQL & ",tb1.H0038 as tb1_H0038"
        strSQL = strSQL & ",tb1.H0041 as tb1_H0041"
        strSQL = strSQL & ",tb1.H0042 as tb1_H0042"
        strSQL = strSQL & ",tb1.H0043 as tb1_H0043"
        strSQL = strSQL & ",tb1.H0044 as tb1_H0044"
        strSQL = strSQL & ",tb1.H0045 as tb1_H0045"
        strSQL = strSQL & ",tb1.H0046 as tb1_H0046"
        strSQL = strSQL & ",tb1.H0047 as tb1_H0047"
        strSQL = strSQL & ",tb1.H0048 as tb1_H0048"
        strSQL = strSQL & ",tb1.H0051 as tb1_H0051"
        strSQL = strSQL & ",tb1.H0052 as tb1_H0052"
        strSQL = strSQL & ",tb1.H0053 as tb1_H0053"
        strSQL = strSQL & ",tb1.H0054 as tb1_H0054"
        strSQL = strSQL & ",tb1.H0055 as tb1_H0055"
        strSQL = strSQL & ",tb1.H0056 as tb1_H0056"
        strSQL = strSQL & ",tb1.H0057 as tb1_H0057"
        strSQL = strSQL & ",tb1.H0058 as tb1_H0058"
        strSQL = strSQL & ",tb1.H0061 as tb1_H0061"
        strSQL = strSQL & ",tb1.H0062 as tb1_H0062"
        strSQL = strSQL & ",tb1.H0071 as tb1_H0071"
        strSQL = strSQL & ",tb1.H0072 as tb1_H0072"
        strSQL = strSQL & ",tb1.H0073 as tb1_H0073"
        strSQL = strSQL & ",tb1.H0074 as tb1_H0074"
        strSQL = strSQL & ",tb1.H0075 as tb1_H0075"
        strSQL = strSQL & ",tb1.H0077 as tb1_H0077"
        strSQL = strSQL & ",tb1.H0078 as tb1_H0078"
        strSQL = strSQL & ",tb1.H0081 as tb1_H0081"
        strSQL = strSQL & ",tb1.H0082 as tb1_H0082"
        strSQL = strSQL & ",tb1.H0083 as tb1_H0083"
        strSQL = strSQL & ",tb1.H0084 as tb1_H0084"
        strSQL = strSQL & ",tb1.H0085 as tb1_H0085"
        strSQL = strSQL & ",tb1.H0087 as tb1_H0087"
        strSQL = strSQL & ",tb1.H0088 as tb1_H0088"
        strSQL = strSQL & ",tb1.H0091 as tb1_H0091"
        strSQL = strSQL & ",tb1.H0092 as tb1_H0092"
        strSQL = strSQL & ",tb1.H0093 as tb1_H0093"
        strSQL = strSQL & ",tb1.H0094 as tb1_H0094"
        strSQL = strSQL & ",tb1.H0095 as tb1_H0095"
        strSQL = strSQL & ",tb1.H0097 as tb1_H0097"
        strSQL = strSQL & ",tb1.H0098 as tb1_H0098"
        strSQL = strSQL & ",tb1.H0101 as tb1_H0101"
        strSQL = strSQL & ",tb1.H0102 as tb1_H0102"
        strSQL = strSQL & ",tb1.H0103 as tb1_H0103"
        strSQL = strSQL & ",tb1.H0104 as tb1_H0104"
        strSQL = strSQL & ",tb1.H0105 as tb1_H0105"
        strSQL = strSQL & ",tb1.H0107 as tb1_H0107"
        strSQL = strSQL & ",tb1.H0108 as tb1_H0108"
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111"
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112"
        strSQL = strSQL & ",tb1.H0113 as tb1_H0113"
        strSQL = strSQL & ",tb1.H0114 as tb1_H0114"
        strSQL = strSQL & ",tb1.H0115 as tb1_H0115"
        strSQL = strSQL & ",tb1.H0117 as tb1_H0117"
        strSQL = strSQL & ",tb1.H0118 as tb1_H0118"
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121"
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122"
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131"
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132"
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133"
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134"
        strSQL = strSQL & ",tb1.H0135 as tb1_H0135"
        strSQL = strSQL & ",tb1.H0136 as tb1_H0136"
        strSQL = strSQL & ",tb1.H0137 as tb1_H0137"
        strSQL = strSQL & ",tb1.H0138 as tb1_H0138"
        strSQL = strSQL & ",tb1.H0141 as tb1_H0141"
        strSQL = strSQL & ",tb1.H0142 as tb1_H0142"
        strSQL = strSQL & ",tb1.H0143 as tb1_H0143"
        strSQL = strSQL & ",tb1.H0144 as tb1_H0144"
        strSQL = strSQL & ",tb1.H0145 as tb1_H0145"
        strSQL = strSQL & ",tb1.H0146 as tb1_H0146"
        strSQL = strSQL & ",tb1.H0147 as tb1_H0147"
        strSQL = strSQL & ",tb1.H0148 as tb1_H0148"
        strSQL = strSQL & ",tb1.H0151 as tb1_H0151"
        strSQL = strSQL & ",tb1.H0152 as tb1_H0152"
        strSQL = strSQL & ",tb1.H0161 as tb1_H0161"
        strSQL = strSQL & ",tb1.H0162 as tb1_H0162"
        strSQL = strSQL & ",tb1.H0163 as tb1_H0163"
        strSQL = strSQL & ",tb1.H0164 as tb1_H0164"
        strSQL = strSQL & ",tb1.H0165 as tb1_H0165"
        strSQL = strSQL & ",tb1.H0166 as tb1_H0166"
        strSQL = strSQL & ",tb1.H0167 as tb1_H0167"
        strSQL = strSQL & ",tb1.H0168 as tb1_H0168"
        strSQL = strSQL & ",tb1.H0171 as tb1_H0171"
        strSQL = strSQL & ",tb1.H0172 as tb1_H0172"
        strSQL = strSQL & ",tb1.H0173 as tb1_H0173"
        strSQL = strSQL & ",tb1.H0174 as tb1_H0174"
        strSQL = strSQL & ",tb1.H0175 as tb1_H0175"
        strSQL = strSQL & ",tb1.H0176 as tb1_H0176"
        strSQL = strSQL & ",tb1.H0177 as tb1_H0177"
        strSQL = strSQL & ",tb1.H0178 as tb1_H0178"
        strSQL = strSQL & ",tb1.H0181 as tb1_H0181"
        strSQL = strSQL & ",tb1.H0182 as tb1_H0182"
        strSQL = strSQL & ",tb1.H0191 as tb1_H0191"
        strSQL = strSQL & ",tb1.H0192 as tb1_H0192"
        strSQL = strSQL & ",tb1.H0193 as tb1_H0193"
        strSQL = strSQL & ",tb1.H0001 as tb1_H0001"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki02"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", -1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki01"
        strSQL = strSQL & ",'" & cm.GetWareki(gﾈﾝﾄﾞ).Replace(" ", "") & "' as Wareki"
        strSQL = strSQL & ",'" & cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ)).Replace(" ", "") & "' as Wareki1"
        strSQL = strSQL & ", hm1.TNM as hm1_TNM"
        strSQL = strSQL & ", hm1.HNM as hm1_HNM"
        strSQL = strSQL & ", tm1.TNM as tm1_TNM"
        strSQL = strSQL & ", case when hm1.oldhcd > 0 then to_char(hm1.oldhcd,'FM000') else to_char(hm1.hcd,'FM000') end as hm1_hcd"
        strSQL = strSQL & ", jm1.印刷F as jm1_印刷F"
        strSQL = strSQL & ", jm1.ﾁｪｯｸ日付 as jm1_ﾁｪｯｸ日付"
        strSQL = strSQL & ", to_char(jm1.ﾁｪｯｸ時間,'HH24:MI:SS') as jm1_ﾁｪｯｸ時間"
        strSQL = strSQL & ", gm1.GENGO as gm1_GENGO"
        strSQL = strSQL & ", gm1.SDATE as gm1_SDATE"
        strSQL = strSQL & ", gm2.GENGO as gm2_GENGO"
        strSQL = strSQL & ", gm2.SDATE as gm2_SDATE"
        strSQL = strSQL & ", gm3.GENGO as gm3_GENGO"
        strSQL = strSQL & ", gm3.SDATE as gm3_SDATE"

        ' Same rule as in H0903印_Print: three months back for 0, 1 to 299 and 999, two months back
        ' otherwise.
        Dim stuki As Date = CDate(IIf(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0 Or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999, DateAdd("m", -3, gﾈﾝｹﾞﾂ), DateAdd("m", -2, gﾈﾝｹﾞﾂ)))
        strSQL = strSQL & ",'" & stuki & "' as stuki"

        ' The only data difference from H0903印_Print; HENY10114 must expose the same NENDO, TCD,
        ' HCD and H columns listed above.
        strSQL = strSQL & " from HENY10114 as tb1"
        strSQL = strSQL & " left join 保険者マスタ as hm1 on hm1.TCD = tb1.TCD and  hm1.HCD = tb1.HCD"
        strSQL = strSQL & " left join 都道府県ﾏｽﾀ as tm1 on tm1.TCD = tb1.TCD"
        strSQL = strSQL & " left join 状況F as jm1 on jm1.NENDO=tb1.NENDO and jm1.TCD=tb1.TCD and jm1.HCD=tb1.HCD and jm1.DIV='H'"

        ' Same 2019/01/01 special case: gm1 is matched at "20190601" in that year and at gﾈﾝﾄﾞ
        ' itself otherwise.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd") & "'"
        Else
            strSQL = strSQL & " left join GENGO as gm1 on gm1.SDATE <= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "' AND gm1.EDATE >= '" & gﾈﾝﾄﾞ.ToString("yyyyMMdd") & "'"
        End If

        strSQL = strSQL & " left join GENGO as gm2 on gm2.SDATE <= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "' AND gm2.EDATE >= '" & gﾈﾝｹﾞﾂ.ToString("yyyyMMdd") & "'"
        strSQL = strSQL & " left join GENGO as gm3 on gm3.SDATE <= '" & stuki.ToString("yyyyMMdd") & "' AND gm3.EDATE >= '" & stuki.ToString("yyyyMMdd") & "'"

        ' Same filter as in H0903印_Print: gikbn1 0 selects the single HCD gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 selects
        ' every HCD with SEL = 1, and HCD must lie in 300..887.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " &
                      " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " & " and " &
                      " ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) or " &
                      "( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1 " & " and " & "  " & gikbn1.ToString & "= 1)) " & " and " &
                      " tb1.HCD between 300 and 887"
        strSQL = strSQL & " ORDER BY tb1.hcd "

        strSQL = strSQL & ";"

        ' As in H0903印_Print, only PrintExec is guarded, and its success decides the result.
        Try
            If PrintExec("H0904印", strSQL) = True Then
                H0904印_Print = True
            End If

        Catch ex As Exception
            ' The "H0904印" prefix tells the caller which of the two jobs failed, since both raise
            ' otherwise identical wrapped exceptions.
            Throw New Exception("H0904印" & ex.Message, ex)
        End Try
    End Function


End Class
