Imports System.Data.Odbc
Partial Public Class ClsKousin
#Region "更新処理"
#Region "医療給付決定情報更新処理"
#Region "医療給付決定情報更新CL2"
    ''' <summary>
    ''' Resets the benefit fields of every HENY08012 record for gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. The gikbn1
    ''' flag picks either insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ (0) or all selected insurers (1). It returns True,
    ''' also when nothing matches, or it throws. The Catch rethrows, so False is never returned.
    ''' </summary>
    Public Function H0701更CL2(gikbn1 As Integer) As Boolean
        ' Starts as Nothing so that the Finally block can tell whether ExecuteSql2 returned a
        ' reader before anything failed. If the select itself throws, there is nothing to dispose.
        Dim daTmp As OdbcDataReader = Nothing
        ' Set to True only after the select and every update have finished. An exception skips
        ' that assignment and leaves the method through the Catch block, so failures reach the
        ' caller as exceptions rather than through this flag.
        Dim blnRtn As Boolean = False

        ' Both this query and each update are built by plain string concatenation. Every value,
        ' including gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gikbn1, therefore ends up as a literal
        ' inside the SQL text, not as a command parameter.
        Dim stSQLTmp As String
        ' The select list has six key columns followed by two series of benefit columns, 3 and 4.
        ' Each series has eleven groups of seven, so there are 160 columns in all. Every column
        ' gets a tb1_ alias, and the loop reads values only by these alias names, so renaming an
        ' alias also means changing the matching daTmp(...) lookup.
        stSQLTmp = "select "
        ' PKSEQ is the only thing the UPDATE uses to address a record. By SQL semantics, if
        ' several records shared a PKSEQ, one statement would reset all of them at once.
        stSQLTmp += " tb1.PKSEQ as tb1_PKSEQ"
        ' NENDO is compared as a quoted text literal in the where clause and written back quoted
        ' in the update. TCD, HCD and DIV are compared and written unquoted, as numbers.
        stSQLTmp += ",tb1.NENDO as tb1_NENDO"
        stSQLTmp += ",tb1.TUKI as tb1_TUKI"
        stSQLTmp += ",tb1.TCD as tb1_TCD"
        stSQLTmp += ",tb1.HCD as tb1_HCD"
        stSQLTmp += ",tb1.DIV as tb1_DIV"
        ' Series 3 opens with four text groups, H3001 to H3004. Together with H3040 further down
        ' they make the five groups that the update sets to empty strings.
        stSQLTmp += ",tb1.H300101 as tb1_H300101"
        stSQLTmp += ",tb1.H300102 as tb1_H300102"
        stSQLTmp += ",tb1.H300103 as tb1_H300103"
        stSQLTmp += ",tb1.H300104 as tb1_H300104"
        stSQLTmp += ",tb1.H300105 as tb1_H300105"
        stSQLTmp += ",tb1.H300106 as tb1_H300106"
        stSQLTmp += ",tb1.H300107 as tb1_H300107"
        stSQLTmp += ",tb1.H300201 as tb1_H300201"
        stSQLTmp += ",tb1.H300202 as tb1_H300202"
        stSQLTmp += ",tb1.H300203 as tb1_H300203"
        stSQLTmp += ",tb1.H300204 as tb1_H300204"
        stSQLTmp += ",tb1.H300205 as tb1_H300205"
        stSQLTmp += ",tb1.H300206 as tb1_H300206"
        stSQLTmp += ",tb1.H300207 as tb1_H300207"
        stSQLTmp += ",tb1.H300301 as tb1_H300301"
        stSQLTmp += ",tb1.H300302 as tb1_H300302"
        stSQLTmp += ",tb1.H300303 as tb1_H300303"
        stSQLTmp += ",tb1.H300304 as tb1_H300304"
        stSQLTmp += ",tb1.H300305 as tb1_H300305"
        stSQLTmp += ",tb1.H300306 as tb1_H300306"
        stSQLTmp += ",tb1.H300307 as tb1_H300307"
        stSQLTmp += ",tb1.H300401 as tb1_H300401"
        stSQLTmp += ",tb1.H300402 as tb1_H300402"
        stSQLTmp += ",tb1.H300403 as tb1_H300403"
        stSQLTmp += ",tb1.H300404 as tb1_H300404"
        stSQLTmp += ",tb1.H300405 as tb1_H300405"
        stSQLTmp += ",tb1.H300406 as tb1_H300406"
        stSQLTmp += ",tb1.H300407 as tb1_H300407"
        ' H3040 is the fifth and last text group of series 3. From HGYO3 onward, the groups of
        ' this series are the ones the update sets to 0.
        stSQLTmp += ",tb1.H304001 as tb1_H304001"
        stSQLTmp += ",tb1.H304002 as tb1_H304002"
        stSQLTmp += ",tb1.H304003 as tb1_H304003"
        stSQLTmp += ",tb1.H304004 as tb1_H304004"
        stSQLTmp += ",tb1.H304005 as tb1_H304005"
        stSQLTmp += ",tb1.H304006 as tb1_H304006"
        stSQLTmp += ",tb1.H304007 as tb1_H304007"
        ' HGYO3 starts the numeric part of series 3: HGYO3, H3041, H3042, H3043, H3046 and H3047,
        ' six groups or 42 columns. The numbering skips 44 and 45 here, and the update follows the
        ' same numbering.
        stSQLTmp += ",tb1.HGYO301 as tb1_HGYO301"
        stSQLTmp += ",tb1.HGYO302 as tb1_HGYO302"
        stSQLTmp += ",tb1.HGYO303 as tb1_HGYO303"
        stSQLTmp += ",tb1.HGYO304 as tb1_HGYO304"
        stSQLTmp += ",tb1.HGYO305 as tb1_HGYO305"
        stSQLTmp += ",tb1.HGYO306 as tb1_HGYO306"
        stSQLTmp += ",tb1.HGYO307 as tb1_HGYO307"
        stSQLTmp += ",tb1.H304101 as tb1_H304101"
        stSQLTmp += ",tb1.H304102 as tb1_H304102"
        stSQLTmp += ",tb1.H304103 as tb1_H304103"
        stSQLTmp += ",tb1.H304104 as tb1_H304104"
        stSQLTmp += ",tb1.H304105 as tb1_H304105"
        stSQLTmp += ",tb1.H304106 as tb1_H304106"
        stSQLTmp += ",tb1.H304107 as tb1_H304107"
        stSQLTmp += ",tb1.H304201 as tb1_H304201"
        stSQLTmp += ",tb1.H304202 as tb1_H304202"
        stSQLTmp += ",tb1.H304203 as tb1_H304203"
        stSQLTmp += ",tb1.H304204 as tb1_H304204"
        stSQLTmp += ",tb1.H304205 as tb1_H304205"
        stSQLTmp += ",tb1.H304206 as tb1_H304206"
        stSQLTmp += ",tb1.H304207 as tb1_H304207"
        stSQLTmp += ",tb1.H304301 as tb1_H304301"
        stSQLTmp += ",tb1.H304302 as tb1_H304302"
        stSQLTmp += ",tb1.H304303 as tb1_H304303"
        stSQLTmp += ",tb1.H304304 as tb1_H304304"
        stSQLTmp += ",tb1.H304305 as tb1_H304305"
        stSQLTmp += ",tb1.H304306 as tb1_H304306"
        stSQLTmp += ",tb1.H304307 as tb1_H304307"
        stSQLTmp += ",tb1.H304601 as tb1_H304601"
        stSQLTmp += ",tb1.H304602 as tb1_H304602"
        stSQLTmp += ",tb1.H304603 as tb1_H304603"
        stSQLTmp += ",tb1.H304604 as tb1_H304604"
        stSQLTmp += ",tb1.H304605 as tb1_H304605"
        stSQLTmp += ",tb1.H304606 as tb1_H304606"
        stSQLTmp += ",tb1.H304607 as tb1_H304607"
        stSQLTmp += ",tb1.H304701 as tb1_H304701"
        stSQLTmp += ",tb1.H304702 as tb1_H304702"
        stSQLTmp += ",tb1.H304703 as tb1_H304703"
        stSQLTmp += ",tb1.H304704 as tb1_H304704"
        stSQLTmp += ",tb1.H304705 as tb1_H304705"
        stSQLTmp += ",tb1.H304706 as tb1_H304706"
        stSQLTmp += ",tb1.H304707 as tb1_H304707"
        ' Series 4 repeats the layout of series 3 with the leading 3 replaced by 4: five text
        ' groups, then six numeric groups starting at HGYO4, again 77 columns.
        stSQLTmp += ",tb1.H400101 as tb1_H400101"
        stSQLTmp += ",tb1.H400102 as tb1_H400102"
        stSQLTmp += ",tb1.H400103 as tb1_H400103"
        stSQLTmp += ",tb1.H400104 as tb1_H400104"
        stSQLTmp += ",tb1.H400105 as tb1_H400105"
        stSQLTmp += ",tb1.H400106 as tb1_H400106"
        stSQLTmp += ",tb1.H400107 as tb1_H400107"
        stSQLTmp += ",tb1.H400201 as tb1_H400201"
        stSQLTmp += ",tb1.H400202 as tb1_H400202"
        stSQLTmp += ",tb1.H400203 as tb1_H400203"
        stSQLTmp += ",tb1.H400204 as tb1_H400204"
        stSQLTmp += ",tb1.H400205 as tb1_H400205"
        stSQLTmp += ",tb1.H400206 as tb1_H400206"
        stSQLTmp += ",tb1.H400207 as tb1_H400207"
        stSQLTmp += ",tb1.H400301 as tb1_H400301"
        stSQLTmp += ",tb1.H400302 as tb1_H400302"
        stSQLTmp += ",tb1.H400303 as tb1_H400303"
        stSQLTmp += ",tb1.H400304 as tb1_H400304"
        stSQLTmp += ",tb1.H400305 as tb1_H400305"
        stSQLTmp += ",tb1.H400306 as tb1_H400306"
        stSQLTmp += ",tb1.H400307 as tb1_H400307"
        stSQLTmp += ",tb1.H400401 as tb1_H400401"
        stSQLTmp += ",tb1.H400402 as tb1_H400402"
        stSQLTmp += ",tb1.H400403 as tb1_H400403"
        stSQLTmp += ",tb1.H400404 as tb1_H400404"
        stSQLTmp += ",tb1.H400405 as tb1_H400405"
        stSQLTmp += ",tb1.H400406 as tb1_H400406"
        stSQLTmp += ",tb1.H400407 as tb1_H400407"
        stSQLTmp += ",tb1.H404001 as tb1_H404001"
        stSQLTmp += ",tb1.H404002 as tb1_H404002"
        stSQLTmp += ",tb1.H404003 as tb1_H404003"
        stSQLTmp += ",tb1.H404004 as tb1_H404004"
        stSQLTmp += ",tb1.H404005 as tb1_H404005"
        stSQLTmp += ",tb1.H404006 as tb1_H404006"
        stSQLTmp += ",tb1.H404007 as tb1_H404007"
        stSQLTmp += ",tb1.HGYO401 as tb1_HGYO401"
        stSQLTmp += ",tb1.HGYO402 as tb1_HGYO402"
        stSQLTmp += ",tb1.HGYO403 as tb1_HGYO403"
        stSQLTmp += ",tb1.HGYO404 as tb1_HGYO404"
        stSQLTmp += ",tb1.HGYO405 as tb1_HGYO405"
        stSQLTmp += ",tb1.HGYO406 as tb1_HGYO406"
        stSQLTmp += ",tb1.HGYO407 as tb1_HGYO407"
        stSQLTmp += ",tb1.H404101 as tb1_H404101"
        stSQLTmp += ",tb1.H404102 as tb1_H404102"
        stSQLTmp += ",tb1.H404103 as tb1_H404103"
        stSQLTmp += ",tb1.H404104 as tb1_H404104"
        stSQLTmp += ",tb1.H404105 as tb1_H404105"
        stSQLTmp += ",tb1.H404106 as tb1_H404106"
        stSQLTmp += ",tb1.H404107 as tb1_H404107"
        stSQLTmp += ",tb1.H404201 as tb1_H404201"
        stSQLTmp += ",tb1.H404202 as tb1_H404202"
        stSQLTmp += ",tb1.H404203 as tb1_H404203"
        stSQLTmp += ",tb1.H404204 as tb1_H404204"
        stSQLTmp += ",tb1.H404205 as tb1_H404205"
        stSQLTmp += ",tb1.H404206 as tb1_H404206"
        stSQLTmp += ",tb1.H404207 as tb1_H404207"
        stSQLTmp += ",tb1.H404301 as tb1_H404301"
        stSQLTmp += ",tb1.H404302 as tb1_H404302"
        stSQLTmp += ",tb1.H404303 as tb1_H404303"
        stSQLTmp += ",tb1.H404304 as tb1_H404304"
        stSQLTmp += ",tb1.H404305 as tb1_H404305"
        stSQLTmp += ",tb1.H404306 as tb1_H404306"
        stSQLTmp += ",tb1.H404307 as tb1_H404307"
        stSQLTmp += ",tb1.H404601 as tb1_H404601"
        stSQLTmp += ",tb1.H404602 as tb1_H404602"
        stSQLTmp += ",tb1.H404603 as tb1_H404603"
        stSQLTmp += ",tb1.H404604 as tb1_H404604"
        stSQLTmp += ",tb1.H404605 as tb1_H404605"
        stSQLTmp += ",tb1.H404606 as tb1_H404606"
        stSQLTmp += ",tb1.H404607 as tb1_H404607"
        stSQLTmp += ",tb1.H404701 as tb1_H404701"
        stSQLTmp += ",tb1.H404702 as tb1_H404702"
        stSQLTmp += ",tb1.H404703 as tb1_H404703"
        stSQLTmp += ",tb1.H404704 as tb1_H404704"
        stSQLTmp += ",tb1.H404705 as tb1_H404705"
        stSQLTmp += ",tb1.H404706 as tb1_H404706"
        stSQLTmp += ",tb1.H404707 as tb1_H404707"
        ' The alias tb1 is required because the correlated subquery in the where clause refers to
        ' tb1.TCD and tb1.HCD. That is how it looks up the master row for each record's own
        ' insurer.
        stSQLTmp += " from HENY08012 as tb1"
        ' The flag is pasted into the SQL as a literal and decides which branch can be true. For
        ' example, with prefecture 13, insurer 5 and flag 0 the text reads "tb1.TCD = 13 and
        ' ((tb1.HCD = 5 and 0 = 0) or (... = 1 and 0= 1))", so only insurer 5 matches. With flag 1
        ' the insurer number is ignored and the second branch applies. Any other flag value
        ' selects no rows.
        stSQLTmp += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " ((tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " " & " and  " & " " & gikbn1.ToString & " = 0) or "
        ' Only insurers of the same prefecture whose 保険者マスタ row has SEL = 1 are selected. A record
        ' whose insurer has no master row gets NULL from this subquery, so it is not selected.
        stSQLTmp += " ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD) " & " = 1" & " " & " and  " & " " & gikbn1.ToString & "= 1)) "

        ' One Try covers both the select and all updates. An error in either is wrapped the same
        ' way, and the reader is released in every case.
        Try
            ' The reader stays open for the whole loop, so every update below runs while this
            ' result set is still being read.
            daTmp = db.ExecuteSql2(stSQLTmp)

            ' When nothing matches, no update is issued and the method still returns True.
            If daTmp.HasRows Then
                ' Read moves to the next matched row and returns False after the last one, which
                ' ends the loop. Each row produces exactly one UPDATE statement.
                While daTmp.Read()
                    ' NENDO, TCD, HCD and DIV are written back with the values just read, so they
                    ' keep their values. Only the benefit columns below change.
                    Dim stSQL As String = "UPDATE HENY08012 SET "
                    ' The value is placed between single quotes exactly as read. For example, a
                    ' NENDO read as 7 produces the text " NENDO =  '7'", which keeps the same text
                    ' form the where clause used to match the record.
                    stSQL += " NENDO = " & " '" & daTmp("tb1_NENDO") & "'"
                    ' The values are pasted without quotes. For example, a record with TCD 13, HCD
                    ' 5 and DIV 2 produces ",TCD =  13,HCD =  5,DIV =  2", so each key column is
                    ' set to the value it already holds.
                    stSQL += ",TCD = " & " " & daTmp("tb1_TCD")
                    stSQL += ",HCD = " & " " & daTmp("tb1_HCD")
                    stSQL += ",DIV = " & " " & daTmp("tb1_DIV")
                    ' Every column group has seven members, suffixed 01 to 07. Text columns are
                    ' set to an empty string, numeric ones to 0. The groups and their order match
                    ' the select list.
                    stSQL += ",H300101 = " & " " & "''"
                    ' Each set item begins with its own leading comma. The list therefore joins
                    ' directly after DIV and needs no trailing comma at its end.
                    stSQL += ",H300102 = " & " " & "''"
                    stSQL += ",H300103 = " & " " & "''"
                    stSQL += ",H300104 = " & " " & "''"
                    stSQL += ",H300105 = " & " " & "''"
                    stSQL += ",H300106 = " & " " & "''"
                    stSQL += ",H300107 = " & " " & "''"
                    stSQL += ",H300201 = " & " " & "''"
                    stSQL += ",H300202 = " & " " & "''"
                    stSQL += ",H300203 = " & " " & "''"
                    stSQL += ",H300204 = " & " " & "''"
                    stSQL += ",H300205 = " & " " & "''"
                    stSQL += ",H300206 = " & " " & "''"
                    stSQL += ",H300207 = " & " " & "''"
                    stSQL += ",H300301 = " & " " & "''"
                    stSQL += ",H300302 = " & " " & "''"
                    stSQL += ",H300303 = " & " " & "''"
                    stSQL += ",H300304 = " & " " & "''"
                    stSQL += ",H300305 = " & " " & "''"
                    stSQL += ",H300306 = " & " " & "''"
                    stSQL += ",H300307 = " & " " & "''"
                    ' H3004 is the fourth text group of series 3. Like the three before it, all
                    ' seven members get the empty string literal '' rather than NULL.
                    stSQL += ",H300401 = " & " " & "''"
                    stSQL += ",H300402 = " & " " & "''"
                    stSQL += ",H300403 = " & " " & "''"
                    stSQL += ",H300404 = " & " " & "''"
                    stSQL += ",H300405 = " & " " & "''"
                    stSQL += ",H300406 = " & " " & "''"
                    stSQL += ",H300407 = " & " " & "''"
                    ' H3040 closes the text part of series 3, 35 columns in all. After H304007 the
                    ' series switches to numeric zeros.
                    stSQL += ",H304001 = " & " " & "''"
                    stSQL += ",H304002 = " & " " & "''"
                    stSQL += ",H304003 = " & " " & "''"
                    stSQL += ",H304004 = " & " " & "''"
                    stSQL += ",H304005 = " & " " & "''"
                    stSQL += ",H304006 = " & " " & "''"
                    stSQL += ",H304007 = " & " " & "''"
                    ' The integer 0 is concatenated as the text "0", so these columns get a
                    ' numeric literal without quotes.
                    stSQL += ",HGYO301 = " & " " & 0
                    stSQL += ",HGYO302 = " & " " & 0
                    stSQL += ",HGYO303 = " & " " & 0
                    stSQL += ",HGYO304 = " & " " & 0
                    stSQL += ",HGYO305 = " & " " & 0
                    stSQL += ",HGYO306 = " & " " & 0
                    stSQL += ",HGYO307 = " & " " & 0
                    ' H3041, H3042, H3043, H3046 and H3047 follow HGYO3 as numeric groups.
                    ' Together with HGYO3 that makes 42 columns of series 3 set to 0.
                    stSQL += ",H304101 = " & " " & 0
                    stSQL += ",H304102 = " & " " & 0
                    stSQL += ",H304103 = " & " " & 0
                    stSQL += ",H304104 = " & " " & 0
                    stSQL += ",H304105 = " & " " & 0
                    stSQL += ",H304106 = " & " " & 0
                    stSQL += ",H304107 = " & " " & 0
                    stSQL += ",H304201 = " & " " & 0
                    stSQL += ",H304202 = " & " " & 0
                    stSQL += ",H304203 = " & " " & 0
                    stSQL += ",H304204 = " & " " & 0
                    stSQL += ",H304205 = " & " " & 0
                    stSQL += ",H304206 = " & " " & 0
                    stSQL += ",H304207 = " & " " & 0
                    stSQL += ",H304301 = " & " " & 0
                    stSQL += ",H304302 = " & " " & 0
                    stSQL += ",H304303 = " & " " & 0
                    stSQL += ",H304304 = " & " " & 0
                    stSQL += ",H304305 = " & " " & 0
                    stSQL += ",H304306 = " & " " & 0
                    stSQL += ",H304307 = " & " " & 0
                    stSQL += ",H304601 = " & " " & 0
                    stSQL += ",H304602 = " & " " & 0
                    stSQL += ",H304603 = " & " " & 0
                    stSQL += ",H304604 = " & " " & 0
                    stSQL += ",H304605 = " & " " & 0
                    stSQL += ",H304606 = " & " " & 0
                    stSQL += ",H304607 = " & " " & 0
                    stSQL += ",H304701 = " & " " & 0
                    stSQL += ",H304702 = " & " " & 0
                    stSQL += ",H304703 = " & " " & 0
                    stSQL += ",H304704 = " & " " & 0
                    stSQL += ",H304705 = " & " " & 0
                    stSQL += ",H304706 = " & " " & 0
                    stSQL += ",H304707 = " & " " & 0
                    ' Series 4 starts here with the same shape as series 3: 35 text columns set to
                    ' empty strings, then 42 numeric columns set to 0. Each statement therefore
                    ' resets 154 benefit columns and writes back the four key columns.
                    stSQL += ",H400101 = " & " " & "''"
                    stSQL += ",H400102 = " & " " & "''"
                    stSQL += ",H400103 = " & " " & "''"
                    stSQL += ",H400104 = " & " " & "''"
                    stSQL += ",H400105 = " & " " & "''"
                    stSQL += ",H400106 = " & " " & "''"
                    stSQL += ",H400107 = " & " " & "''"
                    stSQL += ",H400201 = " & " " & "''"
                    stSQL += ",H400202 = " & " " & "''"
                    stSQL += ",H400203 = " & " " & "''"
                    stSQL += ",H400204 = " & " " & "''"
                    stSQL += ",H400205 = " & " " & "''"
                    stSQL += ",H400206 = " & " " & "''"
                    stSQL += ",H400207 = " & " " & "''"
                    stSQL += ",H400301 = " & " " & "''"
                    stSQL += ",H400302 = " & " " & "''"
                    stSQL += ",H400303 = " & " " & "''"
                    stSQL += ",H400304 = " & " " & "''"
                    stSQL += ",H400305 = " & " " & "''"
                    stSQL += ",H400306 = " & " " & "''"
                    stSQL += ",H400307 = " & " " & "''"
                    stSQL += ",H400401 = " & " " & "''"
                    stSQL += ",H400402 = " & " " & "''"
                    stSQL += ",H400403 = " & " " & "''"
                    stSQL += ",H400404 = " & " " & "''"
                    stSQL += ",H400405 = " & " " & "''"
                    stSQL += ",H400406 = " & " " & "''"
                    stSQL += ",H400407 = " & " " & "''"
                    stSQL += ",H404001 = " & " " & "''"
                    stSQL += ",H404002 = " & " " & "''"
                    stSQL += ",H404003 = " & " " & "''"
                    stSQL += ",H404004 = " & " " & "''"
                    stSQL += ",H404005 = " & " " & "''"
                    stSQL += ",H404006 = " & " " & "''"
                    stSQL += ",H404007 = " & " " & "''"
                    ' HGYO4 opens the numeric half of series 4, mirroring HGYO3. Every group from
                    ' here to H4047 gets the unquoted literal 0.
                    stSQL += ",HGYO401 = " & " " & 0
                    stSQL += ",HGYO402 = " & " " & 0
                    stSQL += ",HGYO403 = " & " " & 0
                    stSQL += ",HGYO404 = " & " " & 0
                    stSQL += ",HGYO405 = " & " " & 0
                    stSQL += ",HGYO406 = " & " " & 0
                    stSQL += ",HGYO407 = " & " " & 0
                    stSQL += ",H404101 = " & " " & 0
                    stSQL += ",H404102 = " & " " & 0
                    stSQL += ",H404103 = " & " " & 0
                    stSQL += ",H404104 = " & " " & 0
                    stSQL += ",H404105 = " & " " & 0
                    stSQL += ",H404106 = " & " " & 0
                    stSQL += ",H404107 = " & " " & 0
                    stSQL += ",H404201 = " & " " & 0
                    stSQL += ",H404202 = " & " " & 0
                    stSQL += ",H404203 = " & " " & 0
                    stSQL += ",H404204 = " & " " & 0
                    stSQL += ",H404205 = " & " " & 0
                    stSQL += ",H404206 = " & " " & 0
                    stSQL += ",H404207 = " & " " & 0
                    stSQL += ",H404301 = " & " " & 0
                    stSQL += ",H404302 = " & " " & 0
                    stSQL += ",H404303 = " & " " & 0
                    stSQL += ",H404304 = " & " " & 0
                    stSQL += ",H404305 = " & " " & 0
                    stSQL += ",H404306 = " & " " & 0
                    stSQL += ",H404307 = " & " " & 0
                    stSQL += ",H404601 = " & " " & 0
                    stSQL += ",H404602 = " & " " & 0
                    stSQL += ",H404603 = " & " " & 0
                    stSQL += ",H404604 = " & " " & 0
                    stSQL += ",H404605 = " & " " & 0
                    stSQL += ",H404606 = " & " " & 0
                    stSQL += ",H404607 = " & " " & 0
                    ' H4047 is the last group in both the select list and the set list. The where
                    ' clause is appended directly after it because each item carries its own
                    ' leading comma.
                    stSQL += ",H404701 = " & " " & 0
                    stSQL += ",H404702 = " & " " & 0
                    stSQL += ",H404703 = " & " " & 0
                    stSQL += ",H404704 = " & " " & 0
                    stSQL += ",H404705 = " & " " & 0
                    stSQL += ",H404706 = " & " " & 0
                    stSQL += ",H404707 = " & " " & 0
                    ' Each record is updated by its own statement, addressed only by PKSEQ. If one
                    ' statement fails, the loop stops and the exception propagates. Records
                    ' already reset before that are not restored by this method.
                    stSQL += " where PKSEQ = " & daTmp("tb1_PKSEQ") & ";"

                    ' Each pass issues one ExecuteSql call. With 300 matched rows, for example,
                    ' this makes 300 separate statements, each resetting only the record whose
                    ' PKSEQ was just read from daTmp.
                    db.ExecuteSql(stSQL)

                End While
            End If
            ' Reached when the select succeeded and every update finished. This includes the case
            ' where HasRows was False and the loop never ran.
            blnRtn = True

        Catch ex As Exception
            ' The method name is put before the message and the original exception is kept as the
            ' inner exception, so callers see where the failure happened.
            Throw New Exception("H0701更CL2 " + ex.Message, ex)
        Finally
            ' daTmp is Nothing when ExecuteSql2 threw before returning. Otherwise the reader is
            ' disposed on both success and failure.
            If daTmp IsNot Nothing Then
                ' The reader is released here, after the last update has run. Disposing it any
                ' earlier would break the loop, because Read needs the reader to stay open.
                daTmp.Dispose()
            End If

        End Try

        ' blnRtn is always True at this point, because every path that leaves it False goes
        ' through the Catch block and throws.
        Return blnRtn

    End Function
#End Region
#End Region

#End Region

End Class
