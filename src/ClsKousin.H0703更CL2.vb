' Resets a fixed set of value columns in table HENY08032 for the rows of one year and one TCD,
' limited either to a single HCD or to every HCD flagged in 保険者マスタ. A SELECT reads the matching
' rows through db.ExecuteSql2; then, for each row, an UPDATE keyed on PKSEQ is built as text and
' run through db.ExecuteSql while the reader is still open. Some column groups are written as the
' empty-string literal and others as 0. The remaining groups are written back with the values just
' read for that row. The scope comes from the members gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ,
' which must hold the wanted values before the call.
Option Explicit On

Partial Public Class ClsKousin

    ''' <summary>
    ''' gikbn1 picks the filter mode. With 0, only rows whose HCD equals gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are touched.
    ''' With 1, the rows touched are those whose 保険者マスタ entry for the same TCD and HCD has SEL = 1.
    ''' Any other value, for example 2, makes both branches false, so no row matches, no UPDATE runs
    ''' and True is still returned. Callers get True when the pass completes, and any failure
    ''' arrives as an exception rather than as False.
    ''' </summary>
    Public Function H0703更CL2(ByVal gikbn1 As Integer) As Boolean
        ' The reader is declared outside the Try so that Finally can dispose it. It starts as
        ' Nothing so that Finally skips disposal when ExecuteSql2 throws before anything is
        ' assigned.
        Dim dr As Odbc.OdbcDataReader = Nothing

        ' This False is the default result, and only the line after the loop overwrites it.
        ' Because the Catch always rethrows, a caller never actually receives False from this
        ' method.
        H0703更CL2 = False

        ' Each selected column gets a tb1_ alias, and the loop below looks values up by those
        ' aliases. Renaming an alias here means changing the matching dr("tb1_...") lookup as
        ' well. TUKI and most value columns are read but are not used by the UPDATE.
        Dim strSQL As String = "select "
        strSQL = strSQL & " tb1.PKSEQ as tb1_PKSEQ"
        strSQL = strSQL & ",tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TUKI as tb1_TUKI"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        strSQL = strSQL & ",tb1.DIV as tb1_DIV"
        ' The value columns come in groups of seven, suffixes 01 to 07, under a five-character
        ' prefix. For example, prefix H3001 gives H300101 through H300107. The UPDATE handles each
        ' group as a unit, with all seven columns given the same kind of value.
        strSQL = strSQL & ",tb1.H300101 as tb1_H300101"
        strSQL = strSQL & ",tb1.H300102 as tb1_H300102"
        strSQL = strSQL & ",tb1.H300103 as tb1_H300103"
        strSQL = strSQL & ",tb1.H300104 as tb1_H300104"
        strSQL = strSQL & ",tb1.H300105 as tb1_H300105"
        strSQL = strSQL & ",tb1.H300106 as tb1_H300106"
        strSQL = strSQL & ",tb1.H300107 as tb1_H300107"
        strSQL = strSQL & ",tb1.H300201 as tb1_H300201"
        strSQL = strSQL & ",tb1.H300202 as tb1_H300202"
        strSQL = strSQL & ",tb1.H300203 as tb1_H300203"
        strSQL = strSQL & ",tb1.H300204 as tb1_H300204"
        strSQL = strSQL & ",tb1.H300205 as tb1_H300205"
        strSQL = strSQL & ",tb1.H300206 as tb1_H300206"
        strSQL = strSQL & ",tb1.H300207 as tb1_H300207"
        strSQL = strSQL & ",tb1.H300301 as tb1_H300301"
        strSQL = strSQL & ",tb1.H300302 as tb1_H300302"
        strSQL = strSQL & ",tb1.H300303 as tb1_H300303"
        strSQL = strSQL & ",tb1.H300304 as tb1_H300304"
        strSQL = strSQL & ",tb1.H300305 as tb1_H300305"
        strSQL = strSQL & ",tb1.H300306 as tb1_H300306"
        strSQL = strSQL & ",tb1.H300307 as tb1_H300307"
        strSQL = strSQL & ",tb1.H300401 as tb1_H300401"
        strSQL = strSQL & ",tb1.H300402 as tb1_H300402"
        strSQL = strSQL & ",tb1.H300403 as tb1_H300403"
        strSQL = strSQL & ",tb1.H300404 as tb1_H300404"
        strSQL = strSQL & ",tb1.H300405 as tb1_H300405"
        strSQL = strSQL & ",tb1.H300406 as tb1_H300406"
        strSQL = strSQL & ",tb1.H300407 as tb1_H300407"
        strSQL = strSQL & ",tb1.H304001 as tb1_H304001"
        strSQL = strSQL & ",tb1.H304002 as tb1_H304002"
        strSQL = strSQL & ",tb1.H304003 as tb1_H304003"
        strSQL = strSQL & ",tb1.H304004 as tb1_H304004"
        strSQL = strSQL & ",tb1.H304005 as tb1_H304005"
        strSQL = strSQL & ",tb1.H304006 as tb1_H304006"
        strSQL = strSQL & ",tb1.H304007 as tb1_H304007"
        strSQL = strSQL & ",tb1.H304101 as tb1_H304101"
        strSQL = strSQL & ",tb1.H304102 as tb1_H304102"
        strSQL = strSQL & ",tb1.H304103 as tb1_H304103"
        strSQL = strSQL & ",tb1.H304104 as tb1_H304104"
        strSQL = strSQL & ",tb1.H304105 as tb1_H304105"
        strSQL = strSQL & ",tb1.H304106 as tb1_H304106"
        strSQL = strSQL & ",tb1.H304107 as tb1_H304107"
        strSQL = strSQL & ",tb1.H304301 as tb1_H304301"
        strSQL = strSQL & ",tb1.H304302 as tb1_H304302"
        strSQL = strSQL & ",tb1.H304303 as tb1_H304303"
        strSQL = strSQL & ",tb1.H304304 as tb1_H304304"
        strSQL = strSQL & ",tb1.H304305 as tb1_H304305"
        strSQL = strSQL & ",tb1.H304306 as tb1_H304306"
        strSQL = strSQL & ",tb1.H304307 as tb1_H304307"
        strSQL = strSQL & ",tb1.H304401 as tb1_H304401"
        strSQL = strSQL & ",tb1.H304402 as tb1_H304402"
        strSQL = strSQL & ",tb1.H304403 as tb1_H304403"
        strSQL = strSQL & ",tb1.H304404 as tb1_H304404"
        strSQL = strSQL & ",tb1.H304405 as tb1_H304405"
        strSQL = strSQL & ",tb1.H304406 as tb1_H304406"
        strSQL = strSQL & ",tb1.H304407 as tb1_H304407"
        strSQL = strSQL & ",tb1.H304601 as tb1_H304601"
        strSQL = strSQL & ",tb1.H304602 as tb1_H304602"
        strSQL = strSQL & ",tb1.H304603 as tb1_H304603"
        strSQL = strSQL & ",tb1.H304604 as tb1_H304604"
        strSQL = strSQL & ",tb1.H304605 as tb1_H304605"
        strSQL = strSQL & ",tb1.H304606 as tb1_H304606"
        strSQL = strSQL & ",tb1.H304607 as tb1_H304607"
        strSQL = strSQL & ",tb1.H304701 as tb1_H304701"
        strSQL = strSQL & ",tb1.H304702 as tb1_H304702"
        strSQL = strSQL & ",tb1.H304703 as tb1_H304703"
        strSQL = strSQL & ",tb1.H304704 as tb1_H304704"
        strSQL = strSQL & ",tb1.H304705 as tb1_H304705"
        strSQL = strSQL & ",tb1.H304706 as tb1_H304706"
        strSQL = strSQL & ",tb1.H304707 as tb1_H304707"
        strSQL = strSQL & ",tb1.H304801 as tb1_H304801"
        strSQL = strSQL & ",tb1.H304802 as tb1_H304802"
        strSQL = strSQL & ",tb1.H304803 as tb1_H304803"
        strSQL = strSQL & ",tb1.H304804 as tb1_H304804"
        strSQL = strSQL & ",tb1.H304805 as tb1_H304805"
        strSQL = strSQL & ",tb1.H304806 as tb1_H304806"
        strSQL = strSQL & ",tb1.H304807 as tb1_H304807"
        strSQL = strSQL & ",tb1.H304901 as tb1_H304901"
        strSQL = strSQL & ",tb1.H304902 as tb1_H304902"
        strSQL = strSQL & ",tb1.H304903 as tb1_H304903"
        strSQL = strSQL & ",tb1.H304904 as tb1_H304904"
        strSQL = strSQL & ",tb1.H304905 as tb1_H304905"
        strSQL = strSQL & ",tb1.H304906 as tb1_H304906"
        strSQL = strSQL & ",tb1.H304907 as tb1_H304907"
        strSQL = strSQL & ",tb1.H400101 as tb1_H400101"
        strSQL = strSQL & ",tb1.H400102 as tb1_H400102"
        strSQL = strSQL & ",tb1.H400103 as tb1_H400103"
        strSQL = strSQL & ",tb1.H400104 as tb1_H400104"
        strSQL = strSQL & ",tb1.H400105 as tb1_H400105"
        strSQL = strSQL & ",tb1.H400106 as tb1_H400106"
        strSQL = strSQL & ",tb1.H400107 as tb1_H400107"
        strSQL = strSQL & ",tb1.H400201 as tb1_H400201"
        strSQL = strSQL & ",tb1.H400202 as tb1_H400202"
        strSQL = strSQL & ",tb1.H400203 as tb1_H400203"
        strSQL = strSQL & ",tb1.H400204 as tb1_H400204"
        strSQL = strSQL & ",tb1.H400205 as tb1_H400205"
        strSQL = strSQL & ",tb1.H400206 as tb1_H400206"
        strSQL = strSQL & ",tb1.H400207 as tb1_H400207"
        strSQL = strSQL & ",tb1.H400301 as tb1_H400301"
        strSQL = strSQL & ",tb1.H400302 as tb1_H400302"
        strSQL = strSQL & ",tb1.H400303 as tb1_H400303"
        strSQL = strSQL & ",tb1.H400304 as tb1_H400304"
        strSQL = strSQL & ",tb1.H400305 as tb1_H400305"
        strSQL = strSQL & ",tb1.H400306 as tb1_H400306"
        strSQL = strSQL & ",tb1.H400307 as tb1_H400307"
        strSQL = strSQL & ",tb1.H400401 as tb1_H400401"
        strSQL = strSQL & ",tb1.H400402 as tb1_H400402"
        strSQL = strSQL & ",tb1.H400403 as tb1_H400403"
        strSQL = strSQL & ",tb1.H400404 as tb1_H400404"
        strSQL = strSQL & ",tb1.H400405 as tb1_H400405"
        strSQL = strSQL & ",tb1.H400406 as tb1_H400406"
        strSQL = strSQL & ",tb1.H400407 as tb1_H400407"
        strSQL = strSQL & ",tb1.H404001 as tb1_H404001"
        strSQL = strSQL & ",tb1.H404002 as tb1_H404002"
        strSQL = strSQL & ",tb1.H404003 as tb1_H404003"
        strSQL = strSQL & ",tb1.H404004 as tb1_H404004"
        strSQL = strSQL & ",tb1.H404005 as tb1_H404005"
        strSQL = strSQL & ",tb1.H404006 as tb1_H404006"
        strSQL = strSQL & ",tb1.H404007 as tb1_H404007"
        strSQL = strSQL & ",tb1.H404101 as tb1_H404101"
        strSQL = strSQL & ",tb1.H404102 as tb1_H404102"
        strSQL = strSQL & ",tb1.H404103 as tb1_H404103"
        strSQL = strSQL & ",tb1.H404104 as tb1_H404104"
        strSQL = strSQL & ",tb1.H404105 as tb1_H404105"
        strSQL = strSQL & ",tb1.H404106 as tb1_H404106"
        strSQL = strSQL & ",tb1.H404107 as tb1_H404107"
        strSQL = strSQL & ",tb1.H404301 as tb1_H404301"
        strSQL = strSQL & ",tb1.H404302 as tb1_H404302"
        strSQL = strSQL & ",tb1.H404303 as tb1_H404303"
        strSQL = strSQL & ",tb1.H404304 as tb1_H404304"
        strSQL = strSQL & ",tb1.H404305 as tb1_H404305"
        strSQL = strSQL & ",tb1.H404306 as tb1_H404306"
        strSQL = strSQL & ",tb1.H404307 as tb1_H404307"
        strSQL = strSQL & ",tb1.H404401 as tb1_H404401"
        strSQL = strSQL & ",tb1.H404402 as tb1_H404402"
        strSQL = strSQL & ",tb1.H404403 as tb1_H404403"
        strSQL = strSQL & ",tb1.H404404 as tb1_H404404"
        strSQL = strSQL & ",tb1.H404405 as tb1_H404405"
        strSQL = strSQL & ",tb1.H404406 as tb1_H404406"
        strSQL = strSQL & ",tb1.H404407 as tb1_H404407"
        strSQL = strSQL & ",tb1.H404601 as tb1_H404601"
        strSQL = strSQL & ",tb1.H404602 as tb1_H404602"
        strSQL = strSQL & ",tb1.H404603 as tb1_H404603"
        strSQL = strSQL & ",tb1.H404604 as tb1_H404604"
        strSQL = strSQL & ",tb1.H404605 as tb1_H404605"
        strSQL = strSQL & ",tb1.H404606 as tb1_H404606"
        strSQL = strSQL & ",tb1.H404607 as tb1_H404607"
        strSQL = strSQL & ",tb1.H404701 as tb1_H404701"
        strSQL = strSQL & ",tb1.H404702 as tb1_H404702"
        strSQL = strSQL & ",tb1.H404703 as tb1_H404703"
        strSQL = strSQL & ",tb1.H404704 as tb1_H404704"
        strSQL = strSQL & ",tb1.H404705 as tb1_H404705"
        strSQL = strSQL & ",tb1.H404706 as tb1_H404706"
        strSQL = strSQL & ",tb1.H404707 as tb1_H404707"
        strSQL = strSQL & ",tb1.H404801 as tb1_H404801"
        strSQL = strSQL & ",tb1.H404802 as tb1_H404802"
        strSQL = strSQL & ",tb1.H404803 as tb1_H404803"
        strSQL = strSQL & ",tb1.H404804 as tb1_H404804"
        strSQL = strSQL & ",tb1.H404805 as tb1_H404805"
        strSQL = strSQL & ",tb1.H404806 as tb1_H404806"
        strSQL = strSQL & ",tb1.H404807 as tb1_H404807"
        strSQL = strSQL & ",tb1.H404901 as tb1_H404901"
        strSQL = strSQL & ",tb1.H404902 as tb1_H404902"
        strSQL = strSQL & ",tb1.H404903 as tb1_H404903"
        strSQL = strSQL & ",tb1.H404904 as tb1_H404904"
        strSQL = strSQL & ",tb1.H404905 as tb1_H404905"
        strSQL = strSQL & ",tb1.H404906 as tb1_H404906"
        strSQL = strSQL & ",tb1.H404907 as tb1_H404907"
        ' The same table is read here and updated in the loop. The tb1 alias is needed because the
        ' subquery in the WHERE clause refers to the outer row as tb1.TCD and tb1.HCD.
        strSQL = strSQL & " from HENY08032 as tb1"
        ' NENDO is compared as a quoted string, and single quotes in gﾈﾝﾄﾞ are doubled so the
        ' value stays inside the literal. TCD and HCD are inserted unquoted as their ToString
        ' text. gikbn1 is embedded as a literal, so the database sees constant tests such as "0 =
        ' 0" or "0= 1" that switch one branch on and the other off. Example: with gikbn1 = 1, a
        ' row with TCD 13 and HCD 7 qualifies only if the 保険者マスタ row for 13 and 7 has SEL 1. If
        ' there is no such master row, the subquery yields NULL, which is not equal to 1, so the
        ' row is excluded.
        strSQL = strSQL & "  where tb1.NENDO =  '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " (" & "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and " & "  " & gikbn1.ToString & " = 0) " & "or " & "( " & "(select SEL from 保険者マスタ where " & " TCD = tb1.TCD " & " and " & " HCD = tb1.HCD) " & " = 1 " & " and " & "  " & gikbn1.ToString & "= 1)" & ") "

        Try
            ' The reader returned here stays open for the whole loop. Each UPDATE goes through the
            ' separate db.ExecuteSql call.
            dr = db.ExecuteSql2(strSQL)

            ' When nothing matched, the loop is skipped entirely and the method still finishes
            ' with True.
            If dr.HasRows = True Then
                ' One UPDATE is issued per row read, in reader order. If a later statement fails,
                ' this method does not undo the updates already issued for earlier rows.
                While dr.Read = True
                    Dim strSQLUP As String

                    ' The statement is rebuilt from scratch for every row, so nothing carries over
                    ' from the previous iteration.
                    strSQLUP = "UPDATE HENY08032 SET "
                    ' NENDO is written back with the value read from the same row, so it does not
                    ' change. Single quotes are doubled here the same way as in the SELECT.
                    strSQLUP = strSQLUP & " NENDO =  '" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'"
                    ' TCD, HCD and DIV are also written back from the reader. Their text form goes
                    ' into the SQL unquoted, so the values keep whatever form the reader's
                    ' ToString gives them.
                    strSQLUP = strSQLUP & ",TCD =  " & dr("tb1_TCD")
                    strSQLUP = strSQLUP & ",HCD =  " & dr("tb1_HCD")
                    strSQLUP = strSQLUP & ",DIV =  " & dr("tb1_DIV")
                    ' On the H30 side, the groups H3001, H3002, H3003, H3004 and H3040 are all set
                    ' to the empty-string literal.
                    strSQLUP = strSQLUP & ",H300101 =  ''"
                    strSQLUP = strSQLUP & ",H300102 =  ''"
                    strSQLUP = strSQLUP & ",H300103 =  ''"
                    strSQLUP = strSQLUP & ",H300104 =  ''"
                    strSQLUP = strSQLUP & ",H300105 =  ''"
                    strSQLUP = strSQLUP & ",H300106 =  ''"
                    strSQLUP = strSQLUP & ",H300107 =  ''"
                    strSQLUP = strSQLUP & ",H300201 =  ''"
                    strSQLUP = strSQLUP & ",H300202 =  ''"
                    strSQLUP = strSQLUP & ",H300203 =  ''"
                    strSQLUP = strSQLUP & ",H300204 =  ''"
                    strSQLUP = strSQLUP & ",H300205 =  ''"
                    strSQLUP = strSQLUP & ",H300206 =  ''"
                    strSQLUP = strSQLUP & ",H300207 =  ''"
                    strSQLUP = strSQLUP & ",H300301 =  ''"
                    strSQLUP = strSQLUP & ",H300302 =  ''"
                    strSQLUP = strSQLUP & ",H300303 =  ''"
                    strSQLUP = strSQLUP & ",H300304 =  ''"
                    strSQLUP = strSQLUP & ",H300305 =  ''"
                    strSQLUP = strSQLUP & ",H300306 =  ''"
                    strSQLUP = strSQLUP & ",H300307 =  ''"
                    strSQLUP = strSQLUP & ",H300401 =  ''"
                    strSQLUP = strSQLUP & ",H300402 =  ''"
                    strSQLUP = strSQLUP & ",H300403 =  ''"
                    strSQLUP = strSQLUP & ",H300404 =  ''"
                    strSQLUP = strSQLUP & ",H300405 =  ''"
                    strSQLUP = strSQLUP & ",H300406 =  ''"
                    strSQLUP = strSQLUP & ",H300407 =  ''"
                    strSQLUP = strSQLUP & ",H304001 =  ''"
                    strSQLUP = strSQLUP & ",H304002 =  ''"
                    strSQLUP = strSQLUP & ",H304003 =  ''"
                    strSQLUP = strSQLUP & ",H304004 =  ''"
                    strSQLUP = strSQLUP & ",H304005 =  ''"
                    strSQLUP = strSQLUP & ",H304006 =  ''"
                    strSQLUP = strSQLUP & ",H304007 =  ''"
                    ' From here on, cleared groups are written as the number 0 instead of ''. On
                    ' the H30 side these are H3041 and H3043, with H3046 and H3047 further down.
                    strSQLUP = strSQLUP & ",H304101 =  " & 0
                    strSQLUP = strSQLUP & ",H304102 =  " & 0
                    strSQLUP = strSQLUP & ",H304103 =  " & 0
                    strSQLUP = strSQLUP & ",H304104 =  " & 0
                    strSQLUP = strSQLUP & ",H304105 =  " & 0
                    strSQLUP = strSQLUP & ",H304106 =  " & 0
                    strSQLUP = strSQLUP & ",H304107 =  " & 0
                    strSQLUP = strSQLUP & ",H304301 =  " & 0
                    strSQLUP = strSQLUP & ",H304302 =  " & 0
                    strSQLUP = strSQLUP & ",H304303 =  " & 0
                    strSQLUP = strSQLUP & ",H304304 =  " & 0
                    strSQLUP = strSQLUP & ",H304305 =  " & 0
                    strSQLUP = strSQLUP & ",H304306 =  " & 0
                    strSQLUP = strSQLUP & ",H304307 =  " & 0
                    ' The H3044 group is written back with the values read for this row under the
                    ' tb1_ aliases, so it is kept rather than cleared. The database receives the
                    ' text form of each value.
                    strSQLUP = strSQLUP & ",H304401 =  " & dr("tb1_H304401")
                    strSQLUP = strSQLUP & ",H304402 =  " & dr("tb1_H304402")
                    strSQLUP = strSQLUP & ",H304403 =  " & dr("tb1_H304403")
                    strSQLUP = strSQLUP & ",H304404 =  " & dr("tb1_H304404")
                    strSQLUP = strSQLUP & ",H304405 =  " & dr("tb1_H304405")
                    strSQLUP = strSQLUP & ",H304406 =  " & dr("tb1_H304406")
                    strSQLUP = strSQLUP & ",H304407 =  " & dr("tb1_H304407")
                    ' H3046 and H3047 are zeroed in the same way as H3041 and H3043.
                    strSQLUP = strSQLUP & ",H304601 =  " & 0
                    strSQLUP = strSQLUP & ",H304602 =  " & 0
                    strSQLUP = strSQLUP & ",H304603 =  " & 0
                    strSQLUP = strSQLUP & ",H304604 =  " & 0
                    strSQLUP = strSQLUP & ",H304605 =  " & 0
                    strSQLUP = strSQLUP & ",H304606 =  " & 0
                    strSQLUP = strSQLUP & ",H304607 =  " & 0
                    strSQLUP = strSQLUP & ",H304701 =  " & 0
                    strSQLUP = strSQLUP & ",H304702 =  " & 0
                    strSQLUP = strSQLUP & ",H304703 =  " & 0
                    strSQLUP = strSQLUP & ",H304704 =  " & 0
                    strSQLUP = strSQLUP & ",H304705 =  " & 0
                    strSQLUP = strSQLUP & ",H304706 =  " & 0
                    strSQLUP = strSQLUP & ",H304707 =  " & 0
                    ' H3048 and H3049 are also written back from the reader. The groups kept on
                    ' the H30 side are therefore H3044, H3048 and H3049.
                    strSQLUP = strSQLUP & ",H304801 =  " & dr("tb1_H304801")
                    strSQLUP = strSQLUP & ",H304802 =  " & dr("tb1_H304802")
                    strSQLUP = strSQLUP & ",H304803 =  " & dr("tb1_H304803")
                    strSQLUP = strSQLUP & ",H304804 =  " & dr("tb1_H304804")
                    strSQLUP = strSQLUP & ",H304805 =  " & dr("tb1_H304805")
                    strSQLUP = strSQLUP & ",H304806 =  " & dr("tb1_H304806")
                    strSQLUP = strSQLUP & ",H304807 =  " & dr("tb1_H304807")
                    strSQLUP = strSQLUP & ",H304901 =  " & dr("tb1_H304901")
                    strSQLUP = strSQLUP & ",H304902 =  " & dr("tb1_H304902")
                    strSQLUP = strSQLUP & ",H304903 =  " & dr("tb1_H304903")
                    strSQLUP = strSQLUP & ",H304904 =  " & dr("tb1_H304904")
                    strSQLUP = strSQLUP & ",H304905 =  " & dr("tb1_H304905")
                    strSQLUP = strSQLUP & ",H304906 =  " & dr("tb1_H304906")
                    strSQLUP = strSQLUP & ",H304907 =  " & dr("tb1_H304907")

                    ' The H40 side follows the H30 pattern group for group. H4001 to H4004 and
                    ' H4040 get '', H4041, H4043, H4046 and H4047 get 0, and H4044, H4048 and
                    ' H4049 are kept. When one side changes, check whether the matching group on
                    ' the other side needs the same change.
                    strSQLUP = strSQLUP & ",H400101 =  ''"
                    strSQLUP = strSQLUP & ",H400102 =  ''"
                    strSQLUP = strSQLUP & ",H400103 =  ''"
                    strSQLUP = strSQLUP & ",H400104 =  ''"
                    strSQLUP = strSQLUP & ",H400105 =  ''"
                    strSQLUP = strSQLUP & ",H400106 =  ''"
                    strSQLUP = strSQLUP & ",H400107 =  ''"
                    strSQLUP = strSQLUP & ",H400201 =  ''"
                    strSQLUP = strSQLUP & ",H400202 =  ''"
                    strSQLUP = strSQLUP & ",H400203 =  ''"
                    strSQLUP = strSQLUP & ",H400204 =  ''"
                    strSQLUP = strSQLUP & ",H400205 =  ''"
                    strSQLUP = strSQLUP & ",H400206 =  ''"
                    strSQLUP = strSQLUP & ",H400207 =  ''"
                    strSQLUP = strSQLUP & ",H400301 =  ''"
                    strSQLUP = strSQLUP & ",H400302 =  ''"
                    strSQLUP = strSQLUP & ",H400303 =  ''"
                    strSQLUP = strSQLUP & ",H400304 =  ''"
                    strSQLUP = strSQLUP & ",H400305 =  ''"
                    strSQLUP = strSQLUP & ",H400306 =  ''"
                    strSQLUP = strSQLUP & ",H400307 =  ''"
                    strSQLUP = strSQLUP & ",H400401 =  ''"
                    strSQLUP = strSQLUP & ",H400402 =  ''"
                    strSQLUP = strSQLUP & ",H400403 =  ''"
                    strSQLUP = strSQLUP & ",H400404 =  ''"
                    strSQLUP = strSQLUP & ",H400405 =  ''"
                    strSQLUP = strSQLUP & ",H400406 =  ''"
                    strSQLUP = strSQLUP & ",H400407 =  ''"
                    strSQLUP = strSQLUP & ",H404001 =  ''"
                    strSQLUP = strSQLUP & ",H404002 =  ''"
                    strSQLUP = strSQLUP & ",H404003 =  ''"
                    strSQLUP = strSQLUP & ",H404004 =  ''"
                    strSQLUP = strSQLUP & ",H404005 =  ''"
                    strSQLUP = strSQLUP & ",H404006 =  ''"
                    strSQLUP = strSQLUP & ",H404007 =  ''"
                    ' H4041 and H4043 are zeroed, mirroring H3041 and H3043.
                    strSQLUP = strSQLUP & ",H404101 =  " & 0
                    strSQLUP = strSQLUP & ",H404102 =  " & 0
                    strSQLUP = strSQLUP & ",H404103 =  " & 0
                    strSQLUP = strSQLUP & ",H404104 =  " & 0
                    strSQLUP = strSQLUP & ",H404105 =  " & 0
                    strSQLUP = strSQLUP & ",H404106 =  " & 0
                    strSQLUP = strSQLUP & ",H404107 =  " & 0
                    strSQLUP = strSQLUP & ",H404301 =  " & 0
                    strSQLUP = strSQLUP & ",H404302 =  " & 0
                    strSQLUP = strSQLUP & ",H404303 =  " & 0
                    strSQLUP = strSQLUP & ",H404304 =  " & 0
                    strSQLUP = strSQLUP & ",H404305 =  " & 0
                    strSQLUP = strSQLUP & ",H404306 =  " & 0
                    strSQLUP = strSQLUP & ",H404307 =  " & 0
                    ' H4044 is written back from the reader, mirroring H3044.
                    strSQLUP = strSQLUP & ",H404401 =  " & dr("tb1_H404401")
                    strSQLUP = strSQLUP & ",H404402 =  " & dr("tb1_H404402")
                    strSQLUP = strSQLUP & ",H404403 =  " & dr("tb1_H404403")
                    strSQLUP = strSQLUP & ",H404404 =  " & dr("tb1_H404404")
                    strSQLUP = strSQLUP & ",H404405 =  " & dr("tb1_H404405")
                    strSQLUP = strSQLUP & ",H404406 =  " & dr("tb1_H404406")
                    strSQLUP = strSQLUP & ",H404407 =  " & dr("tb1_H404407")
                    ' H4046 and H4047 are zeroed, mirroring H3046 and H3047.
                    strSQLUP = strSQLUP & ",H404601 =  " & 0
                    strSQLUP = strSQLUP & ",H404602 =  " & 0
                    strSQLUP = strSQLUP & ",H404603 =  " & 0
                    strSQLUP = strSQLUP & ",H404604 =  " & 0
                    strSQLUP = strSQLUP & ",H404605 =  " & 0
                    strSQLUP = strSQLUP & ",H404606 =  " & 0
                    strSQLUP = strSQLUP & ",H404607 =  " & 0
                    strSQLUP = strSQLUP & ",H404701 =  " & 0
                    strSQLUP = strSQLUP & ",H404702 =  " & 0
                    strSQLUP = strSQLUP & ",H404703 =  " & 0
                    strSQLUP = strSQLUP & ",H404704 =  " & 0
                    strSQLUP = strSQLUP & ",H404705 =  " & 0
                    strSQLUP = strSQLUP & ",H404706 =  " & 0
                    strSQLUP = strSQLUP & ",H404707 =  " & 0
                    ' H4048 and H4049 are written back from the reader, mirroring H3048 and H3049.
                    strSQLUP = strSQLUP & ",H404801 =  " & dr("tb1_H404801")
                    strSQLUP = strSQLUP & ",H404802 =  " & dr("tb1_H404802")
                    strSQLUP = strSQLUP & ",H404803 =  " & dr("tb1_H404803")
                    strSQLUP = strSQLUP & ",H404804 =  " & dr("tb1_H404804")
                    strSQLUP = strSQLUP & ",H404805 =  " & dr("tb1_H404805")
                    strSQLUP = strSQLUP & ",H404806 =  " & dr("tb1_H404806")
                    strSQLUP = strSQLUP & ",H404807 =  " & dr("tb1_H404807")
                    strSQLUP = strSQLUP & ",H404901 =  " & dr("tb1_H404901")
                    strSQLUP = strSQLUP & ",H404902 =  " & dr("tb1_H404902")
                    strSQLUP = strSQLUP & ",H404903 =  " & dr("tb1_H404903")
                    strSQLUP = strSQLUP & ",H404904 =  " & dr("tb1_H404904")
                    strSQLUP = strSQLUP & ",H404905 =  " & dr("tb1_H404905")
                    strSQLUP = strSQLUP & ",H404906 =  " & dr("tb1_H404906")
                    strSQLUP = strSQLUP & ",H404907 =  " & dr("tb1_H404907")

                    ' Filtering on PKSEQ makes each statement hit exactly the row that supplied
                    ' its values. Example: if the SELECT returned rows with PKSEQ 10, 11 and 12,
                    ' three statements run, ending in "where PKSEQ = 10;", "where PKSEQ = 11;" and
                    ' "where PKSEQ = 12;".
                    strSQLUP = strSQLUP & " where PKSEQ = " & dr("tb1_PKSEQ") & ";"

                    ' The result of ExecuteSql is not used, so only an exception stops the loop.
                    db.ExecuteSql(strSQLUP)
                End While
            End If

            ' This point is reached after the last row has been updated, or straight away when the
            ' SELECT returned no rows.
            H0703更CL2 = True
        Catch ex As Exception
            ' An error from the SELECT, from reading or from any UPDATE is rethrown with the
            ' method name in front of its message. The original exception is kept as
            ' InnerException, so callers can tell which step failed.
            Throw New Exception("H0703更CL2 " & ex.Message, ex)
        Finally
            ' This runs on both success and failure. It disposes the reader only after every
            ' UPDATE has been issued, or after the exception has been wrapped.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
    End Function

End Class
