' Builds and runs the data-entry steps of the H07Z画 page. Two builders turn the page's text boxes
' into one UPDATE statement each, for HENY08003A and for HENY08001A. Each statement is keyed on
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and guarded by a gupdchk token. The register handler runs
' Gamen_Check, then Data_Update, the ClsKousin calls and Data_Set in one transaction on a single
' OdbcDbIf connection, and restores gupdchk if anything fails. The back handler reads
' 戻るボタン.OnClientClick, which registration clears. It then either logs and calls ClsHan.HS画, or
' deletes the key's rows from both tables, before it redirects to the menu. The spec button opens
' a PDF through Window_Open, which writes a startup script into the page.
Imports SELNETIX.ClsCommon
Imports SELNETIX.pm
Partial Public Class H07Z画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Returns the full UPDATE text for HENY08003A from the current text box values, or throws
    ''' before returning if any numeric box fails to parse. Every value comes from the control whose
    ''' name matches the column name, so renaming either side breaks the pairing.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' The statement is built by repeated string concatenation, one assignment clause per line,
        ' so the order of the lines is the column order in the SET list.
        Dim sqlstr As String

        ' The SET list follows a fixed shape: fifteen groups, suffixes 01 to 15, each with one
        ' quoted text column (H2040nn) and then eight numeric columns in the order 1, 2, 3, 4, 8,
        ' 9, 6, 7. That makes 135 clauses, followed by six more numeric columns and UPDCHK.
        sqlstr = "UPDATE HENY08003A SET "
        ' The first clause has no leading comma and every later clause starts with one. A new
        ' first column must take over that form, or the SQL gets a leading or doubled comma. The
        ' SanitizeSQL result is put between single quotes, so a box holding abc yields H204001 =
        ' 'abc'.
        sqlstr = sqlstr & " H204001 = '" & SanitizeSQL(H204001.Text) & "'"
        ' Numeric columns are written unquoted. Decimal.Parse uses the current culture and
        ' NumberStyles.Number, so with a culture that uses "." and ",", the text "1,234" becomes
        ' 1234 and "12.50" stays 12.50. Empty or non-numeric text throws FormatException, and the
        ' method then returns nothing.
        sqlstr = sqlstr & ",H204101 =  " & Decimal.Parse(H204101.Text).ToString
        sqlstr = sqlstr & ",H204201 =  " & Decimal.Parse(H204201.Text).ToString
        sqlstr = sqlstr & ",H204301 =  " & Decimal.Parse(H204301.Text).ToString
        sqlstr = sqlstr & ",H204401 =  " & Decimal.Parse(H204401.Text).ToString
        sqlstr = sqlstr & ",H204801 =  " & Decimal.Parse(H204801.Text).ToString
        sqlstr = sqlstr & ",H204901 =  " & Decimal.Parse(H204901.Text).ToString
        sqlstr = sqlstr & ",H204601 =  " & Decimal.Parse(H204601.Text).ToString
        sqlstr = sqlstr & ",H204701 =  " & Decimal.Parse(H204701.Text).ToString
        ' Second group starts: the same text-then-eight-numbers pattern repeats with suffix 02,
        ' and this repeats through suffix 15.
        sqlstr = sqlstr & ",H204002 = '" & SanitizeSQL(H204002.Text) & "'"
        sqlstr = sqlstr & ",H204102 =  " & Decimal.Parse(H204102.Text).ToString
        sqlstr = sqlstr & ",H204202 =  " & Decimal.Parse(H204202.Text).ToString
        sqlstr = sqlstr & ",H204302 =  " & Decimal.Parse(H204302.Text).ToString
        sqlstr = sqlstr & ",H204402 =  " & Decimal.Parse(H204402.Text).ToString
        sqlstr = sqlstr & ",H204802 =  " & Decimal.Parse(H204802.Text).ToString
        sqlstr = sqlstr & ",H204902 =  " & Decimal.Parse(H204902.Text).ToString
        sqlstr = sqlstr & ",H204602 =  " & Decimal.Parse(H204602.Text).ToString
        sqlstr = sqlstr & ",H204702 =  " & Decimal.Parse(H204702.Text).ToString
        sqlstr = sqlstr & ",H204003 = '" & SanitizeSQL(H204003.Text) & "'"
        sqlstr = sqlstr & ",H204103 =  " & Decimal.Parse(H204103.Text).ToString
        sqlstr = sqlstr & ",H204203 =  " & Decimal.Parse(H204203.Text).ToString
        sqlstr = sqlstr & ",H204303 =  " & Decimal.Parse(H204303.Text).ToString
        sqlstr = sqlstr & ",H204403 =  " & Decimal.Parse(H204403.Text).ToString
        sqlstr = sqlstr & ",H204803 =  " & Decimal.Parse(H204803.Text).ToString
        sqlstr = sqlstr & ",H204903 =  " & Decimal.Parse(H204903.Text).ToString
        sqlstr = sqlstr & ",H204603 =  " & Decimal.Parse(H204603.Text).ToString
        sqlstr = sqlstr & ",H204703 =  " & Decimal.Parse(H204703.Text).ToString
        sqlstr = sqlstr & ",H204004 = '" & SanitizeSQL(H204004.Text) & "'"
        sqlstr = sqlstr & ",H204104 =  " & Decimal.Parse(H204104.Text).ToString
        sqlstr = sqlstr & ",H204204 =  " & Decimal.Parse(H204204.Text).ToString
        sqlstr = sqlstr & ",H204304 =  " & Decimal.Parse(H204304.Text).ToString
        sqlstr = sqlstr & ",H204404 =  " & Decimal.Parse(H204404.Text).ToString
        sqlstr = sqlstr & ",H204804 =  " & Decimal.Parse(H204804.Text).ToString
        sqlstr = sqlstr & ",H204904 =  " & Decimal.Parse(H204904.Text).ToString
        sqlstr = sqlstr & ",H204604 =  " & Decimal.Parse(H204604.Text).ToString
        sqlstr = sqlstr & ",H204704 =  " & Decimal.Parse(H204704.Text).ToString
        sqlstr = sqlstr & ",H204005 = '" & SanitizeSQL(H204005.Text) & "'"
        sqlstr = sqlstr & ",H204105 =  " & Decimal.Parse(H204105.Text).ToString
        sqlstr = sqlstr & ",H204205 =  " & Decimal.Parse(H204205.Text).ToString
        sqlstr = sqlstr & ",H204305 =  " & Decimal.Parse(H204305.Text).ToString
        sqlstr = sqlstr & ",H204405 =  " & Decimal.Parse(H204405.Text).ToString
        sqlstr = sqlstr & ",H204805 =  " & Decimal.Parse(H204805.Text).ToString
        sqlstr = sqlstr & ",H204905 =  " & Decimal.Parse(H204905.Text).ToString
        sqlstr = sqlstr & ",H204605 =  " & Decimal.Parse(H204605.Text).ToString
        sqlstr = sqlstr & ",H204705 =  " & Decimal.Parse(H204705.Text).ToString
        sqlstr = sqlstr & ",H204006 = '" & SanitizeSQL(H204006.Text) & "'"
        sqlstr = sqlstr & ",H204106 =  " & Decimal.Parse(H204106.Text).ToString
        sqlstr = sqlstr & ",H204206 =  " & Decimal.Parse(H204206.Text).ToString
        sqlstr = sqlstr & ",H204306 =  " & Decimal.Parse(H204306.Text).ToString
        sqlstr = sqlstr & ",H204406 =  " & Decimal.Parse(H204406.Text).ToString
        sqlstr = sqlstr & ",H204806 =  " & Decimal.Parse(H204806.Text).ToString
        sqlstr = sqlstr & ",H204906 =  " & Decimal.Parse(H204906.Text).ToString
        sqlstr = sqlstr & ",H204606 =  " & Decimal.Parse(H204606.Text).ToString
        sqlstr = sqlstr & ",H204706 =  " & Decimal.Parse(H204706.Text).ToString
        sqlstr = sqlstr & ",H204007 = '" & SanitizeSQL(H204007.Text) & "'"
        sqlstr = sqlstr & ",H204107 =  " & Decimal.Parse(H204107.Text).ToString
        sqlstr = sqlstr & ",H204207 =  " & Decimal.Parse(H204207.Text).ToString
        sqlstr = sqlstr & ",H204307 =  " & Decimal.Parse(H204307.Text).ToString
        sqlstr = sqlstr & ",H204407 =  " & Decimal.Parse(H204407.Text).ToString
        sqlstr = sqlstr & ",H204807 =  " & Decimal.Parse(H204807.Text).ToString
        sqlstr = sqlstr & ",H204907 =  " & Decimal.Parse(H204907.Text).ToString
        sqlstr = sqlstr & ",H204607 =  " & Decimal.Parse(H204607.Text).ToString
        sqlstr = sqlstr & ",H204707 =  " & Decimal.Parse(H204707.Text).ToString
        sqlstr = sqlstr & ",H204008 = '" & SanitizeSQL(H204008.Text) & "'"
        sqlstr = sqlstr & ",H204108 =  " & Decimal.Parse(H204108.Text).ToString
        sqlstr = sqlstr & ",H204208 =  " & Decimal.Parse(H204208.Text).ToString
        sqlstr = sqlstr & ",H204308 =  " & Decimal.Parse(H204308.Text).ToString
        sqlstr = sqlstr & ",H204408 =  " & Decimal.Parse(H204408.Text).ToString
        sqlstr = sqlstr & ",H204808 =  " & Decimal.Parse(H204808.Text).ToString
        sqlstr = sqlstr & ",H204908 =  " & Decimal.Parse(H204908.Text).ToString
        sqlstr = sqlstr & ",H204608 =  " & Decimal.Parse(H204608.Text).ToString
        sqlstr = sqlstr & ",H204708 =  " & Decimal.Parse(H204708.Text).ToString
        sqlstr = sqlstr & ",H204009 = '" & SanitizeSQL(H204009.Text) & "'"
        sqlstr = sqlstr & ",H204109 =  " & Decimal.Parse(H204109.Text).ToString
        sqlstr = sqlstr & ",H204209 =  " & Decimal.Parse(H204209.Text).ToString
        sqlstr = sqlstr & ",H204309 =  " & Decimal.Parse(H204309.Text).ToString
        sqlstr = sqlstr & ",H204409 =  " & Decimal.Parse(H204409.Text).ToString
        sqlstr = sqlstr & ",H204809 =  " & Decimal.Parse(H204809.Text).ToString
        sqlstr = sqlstr & ",H204909 =  " & Decimal.Parse(H204909.Text).ToString
        sqlstr = sqlstr & ",H204609 =  " & Decimal.Parse(H204609.Text).ToString
        sqlstr = sqlstr & ",H204709 =  " & Decimal.Parse(H204709.Text).ToString
        sqlstr = sqlstr & ",H204010 = '" & SanitizeSQL(H204010.Text) & "'"
        sqlstr = sqlstr & ",H204110 =  " & Decimal.Parse(H204110.Text).ToString
        sqlstr = sqlstr & ",H204210 =  " & Decimal.Parse(H204210.Text).ToString
        sqlstr = sqlstr & ",H204310 =  " & Decimal.Parse(H204310.Text).ToString
        sqlstr = sqlstr & ",H204410 =  " & Decimal.Parse(H204410.Text).ToString
        sqlstr = sqlstr & ",H204810 =  " & Decimal.Parse(H204810.Text).ToString
        sqlstr = sqlstr & ",H204910 =  " & Decimal.Parse(H204910.Text).ToString
        sqlstr = sqlstr & ",H204610 =  " & Decimal.Parse(H204610.Text).ToString
        sqlstr = sqlstr & ",H204710 =  " & Decimal.Parse(H204710.Text).ToString
        sqlstr = sqlstr & ",H204011 = '" & SanitizeSQL(H204011.Text) & "'"
        sqlstr = sqlstr & ",H204111 =  " & Decimal.Parse(H204111.Text).ToString
        sqlstr = sqlstr & ",H204211 =  " & Decimal.Parse(H204211.Text).ToString
        sqlstr = sqlstr & ",H204311 =  " & Decimal.Parse(H204311.Text).ToString
        sqlstr = sqlstr & ",H204411 =  " & Decimal.Parse(H204411.Text).ToString
        sqlstr = sqlstr & ",H204811 =  " & Decimal.Parse(H204811.Text).ToString
        sqlstr = sqlstr & ",H204911 =  " & Decimal.Parse(H204911.Text).ToString
        sqlstr = sqlstr & ",H204611 =  " & Decimal.Parse(H204611.Text).ToString
        sqlstr = sqlstr & ",H204711 =  " & Decimal.Parse(H204711.Text).ToString
        sqlstr = sqlstr & ",H204012 = '" & SanitizeSQL(H204012.Text) & "'"
        sqlstr = sqlstr & ",H204112 =  " & Decimal.Parse(H204112.Text).ToString
        sqlstr = sqlstr & ",H204212 =  " & Decimal.Parse(H204212.Text).ToString
        sqlstr = sqlstr & ",H204312 =  " & Decimal.Parse(H204312.Text).ToString
        sqlstr = sqlstr & ",H204412 =  " & Decimal.Parse(H204412.Text).ToString
        sqlstr = sqlstr & ",H204812 =  " & Decimal.Parse(H204812.Text).ToString
        sqlstr = sqlstr & ",H204912 =  " & Decimal.Parse(H204912.Text).ToString
        sqlstr = sqlstr & ",H204612 =  " & Decimal.Parse(H204612.Text).ToString
        sqlstr = sqlstr & ",H204712 =  " & Decimal.Parse(H204712.Text).ToString
        sqlstr = sqlstr & ",H204013 = '" & SanitizeSQL(H204013.Text) & "'"
        sqlstr = sqlstr & ",H204113 =  " & Decimal.Parse(H204113.Text).ToString
        sqlstr = sqlstr & ",H204213 =  " & Decimal.Parse(H204213.Text).ToString
        sqlstr = sqlstr & ",H204313 =  " & Decimal.Parse(H204313.Text).ToString
        sqlstr = sqlstr & ",H204413 =  " & Decimal.Parse(H204413.Text).ToString
        sqlstr = sqlstr & ",H204813 =  " & Decimal.Parse(H204813.Text).ToString
        sqlstr = sqlstr & ",H204913 =  " & Decimal.Parse(H204913.Text).ToString
        sqlstr = sqlstr & ",H204613 =  " & Decimal.Parse(H204613.Text).ToString
        sqlstr = sqlstr & ",H204713 =  " & Decimal.Parse(H204713.Text).ToString
        sqlstr = sqlstr & ",H204014 = '" & SanitizeSQL(H204014.Text) & "'"
        sqlstr = sqlstr & ",H204114 =  " & Decimal.Parse(H204114.Text).ToString
        sqlstr = sqlstr & ",H204214 =  " & Decimal.Parse(H204214.Text).ToString
        sqlstr = sqlstr & ",H204314 =  " & Decimal.Parse(H204314.Text).ToString
        sqlstr = sqlstr & ",H204414 =  " & Decimal.Parse(H204414.Text).ToString
        sqlstr = sqlstr & ",H204814 =  " & Decimal.Parse(H204814.Text).ToString
        sqlstr = sqlstr & ",H204914 =  " & Decimal.Parse(H204914.Text).ToString
        sqlstr = sqlstr & ",H204614 =  " & Decimal.Parse(H204614.Text).ToString
        sqlstr = sqlstr & ",H204714 =  " & Decimal.Parse(H204714.Text).ToString
        sqlstr = sqlstr & ",H204015 = '" & SanitizeSQL(H204015.Text) & "'"
        sqlstr = sqlstr & ",H204115 =  " & Decimal.Parse(H204115.Text).ToString
        sqlstr = sqlstr & ",H204215 =  " & Decimal.Parse(H204215.Text).ToString
        sqlstr = sqlstr & ",H204315 =  " & Decimal.Parse(H204315.Text).ToString
        sqlstr = sqlstr & ",H204415 =  " & Decimal.Parse(H204415.Text).ToString
        sqlstr = sqlstr & ",H204815 =  " & Decimal.Parse(H204815.Text).ToString
        sqlstr = sqlstr & ",H204915 =  " & Decimal.Parse(H204915.Text).ToString
        sqlstr = sqlstr & ",H204615 =  " & Decimal.Parse(H204615.Text).ToString
        sqlstr = sqlstr & ",H204715 =  " & Decimal.Parse(H204715.Text).ToString
        ' After the fifteen groups come six single numeric columns, H2201, H2203, H2204, H2208,
        ' H2209 and H2207, parsed the same way as the grouped ones.
        sqlstr = sqlstr & ",H2201 =  " & Decimal.Parse(H2201.Text).ToString
        sqlstr = sqlstr & ",H2203 =  " & Decimal.Parse(H2203.Text).ToString
        sqlstr = sqlstr & ",H2204 =  " & Decimal.Parse(H2204.Text).ToString
        sqlstr = sqlstr & ",H2208 =  " & Decimal.Parse(H2208.Text).ToString
        sqlstr = sqlstr & ",H2209 =  " & Decimal.Parse(H2209.Text).ToString
        sqlstr = sqlstr & ",H2207 =  " & Decimal.Parse(H2207.Text).ToString
        ' UPDCHK is overwritten with gupdchk(0). Together with the WHERE test on gupdchk(1) below,
        ' the row is changed only if its stored UPDCHK still equals gupdchk(1), and it then
        ' carries the new token.
        sqlstr = sqlstr & ",UPDCHK = '" & gupdchk(0) & "'"
        ' The key values are spliced in directly. gﾈﾝﾄﾞ is quoted and the two numbers are not.
        ' Example: with TCD 13 and HCD 5 the filter reads TCD = 13 and HCD = 5 and HCD between 001
        ' and 299. The literal 001 is the number 1, so an HCD of 0 or 300 matches no row and the
        ' update changes nothing.
        sqlstr = sqlstr & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 001 and 299"
        ' If another save has changed UPDCHK since gupdchk(1) was taken, this condition matches
        ' zero rows. The UPDATE then succeeds without error but updates nothing. The text ends
        ' with a semicolon.
        sqlstr = sqlstr & " AND UPDCHK = '" & gupdchk(1) & "';"

        ' Only the SQL text is returned; nothing here touches the database or the gupdchk array.
        Return sqlstr
    End Function
    ''' <summary>
    ''' Same construction as Sql_Update_Set_01, but for HENY08001A with the H1 column and control
    ''' prefix. Its concurrency test uses gupdchk(2) instead of gupdchk(1), while both builders
    ''' write gupdchk(0) as the new UPDCHK.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        ' Any change to the number or order of columns on the form has to be made in both builders
        ' if the two tables are meant to stay parallel.
        Dim sqlstr As String

        ' The SET list has the same shape as the HENY08003A builder: fifteen groups of one quoted
        ' H1040nn text column plus eight numeric columns, then six single numeric columns.
        sqlstr = "UPDATE HENY08001A SET "
        ' Leading clause without a comma; all following clauses begin with a comma.
        sqlstr = sqlstr & " H104001 = '" & SanitizeSQL(H104001.Text) & "'"
        ' As in the first builder, Decimal.Parse throws on empty or non-numeric input, so one bad
        ' box aborts building the whole statement.
        sqlstr = sqlstr & ",H104101 =  " & Decimal.Parse(H104101.Text).ToString
        sqlstr = sqlstr & ",H104201 =  " & Decimal.Parse(H104201.Text).ToString
        sqlstr = sqlstr & ",H104301 =  " & Decimal.Parse(H104301.Text).ToString
        sqlstr = sqlstr & ",H104401 =  " & Decimal.Parse(H104401.Text).ToString
        sqlstr = sqlstr & ",H104801 =  " & Decimal.Parse(H104801.Text).ToString
        sqlstr = sqlstr & ",H104901 =  " & Decimal.Parse(H104901.Text).ToString
        sqlstr = sqlstr & ",H104601 =  " & Decimal.Parse(H104601.Text).ToString
        sqlstr = sqlstr & ",H104701 =  " & Decimal.Parse(H104701.Text).ToString
        sqlstr = sqlstr & ",H104002 = '" & SanitizeSQL(H104002.Text) & "'"
        sqlstr = sqlstr & ",H104102 =  " & Decimal.Parse(H104102.Text).ToString
        sqlstr = sqlstr & ",H104202 =  " & Decimal.Parse(H104202.Text).ToString
        sqlstr = sqlstr & ",H104302 =  " & Decimal.Parse(H104302.Text).ToString
        sqlstr = sqlstr & ",H104402 =  " & Decimal.Parse(H104402.Text).ToString
        sqlstr = sqlstr & ",H104802 =  " & Decimal.Parse(H104802.Text).ToString
        sqlstr = sqlstr & ",H104902 =  " & Decimal.Parse(H104902.Text).ToString
        sqlstr = sqlstr & ",H104602 =  " & Decimal.Parse(H104602.Text).ToString
        sqlstr = sqlstr & ",H104702 =  " & Decimal.Parse(H104702.Text).ToString
        sqlstr = sqlstr & ",H104003 = '" & SanitizeSQL(H104003.Text) & "'"
        sqlstr = sqlstr & ",H104103 =  " & Decimal.Parse(H104103.Text).ToString
        sqlstr = sqlstr & ",H104203 =  " & Decimal.Parse(H104203.Text).ToString
        sqlstr = sqlstr & ",H104303 =  " & Decimal.Parse(H104303.Text).ToString
        sqlstr = sqlstr & ",H104403 =  " & Decimal.Parse(H104403.Text).ToString
        sqlstr = sqlstr & ",H104803 =  " & Decimal.Parse(H104803.Text).ToString
        sqlstr = sqlstr & ",H104903 =  " & Decimal.Parse(H104903.Text).ToString
        sqlstr = sqlstr & ",H104603 =  " & Decimal.Parse(H104603.Text).ToString
        sqlstr = sqlstr & ",H104703 =  " & Decimal.Parse(H104703.Text).ToString
        sqlstr = sqlstr & ",H104004 = '" & SanitizeSQL(H104004.Text) & "'"
        sqlstr = sqlstr & ",H104104 =  " & Decimal.Parse(H104104.Text).ToString
        sqlstr = sqlstr & ",H104204 =  " & Decimal.Parse(H104204.Text).ToString
        sqlstr = sqlstr & ",H104304 =  " & Decimal.Parse(H104304.Text).ToString
        sqlstr = sqlstr & ",H104404 =  " & Decimal.Parse(H104404.Text).ToString
        sqlstr = sqlstr & ",H104804 =  " & Decimal.Parse(H104804.Text).ToString
        sqlstr = sqlstr & ",H104904 =  " & Decimal.Parse(H104904.Text).ToString
        sqlstr = sqlstr & ",H104604 =  " & Decimal.Parse(H104604.Text).ToString
        sqlstr = sqlstr & ",H104704 =  " & Decimal.Parse(H104704.Text).ToString
        sqlstr = sqlstr & ",H104005 = '" & SanitizeSQL(H104005.Text) & "'"
        sqlstr = sqlstr & ",H104105 =  " & Decimal.Parse(H104105.Text).ToString
        sqlstr = sqlstr & ",H104205 =  " & Decimal.Parse(H104205.Text).ToString
        sqlstr = sqlstr & ",H104305 =  " & Decimal.Parse(H104305.Text).ToString
        sqlstr = sqlstr & ",H104405 =  " & Decimal.Parse(H104405.Text).ToString
        sqlstr = sqlstr & ",H104805 =  " & Decimal.Parse(H104805.Text).ToString
        sqlstr = sqlstr & ",H104905 =  " & Decimal.Parse(H104905.Text).ToString
        sqlstr = sqlstr & ",H104605 =  " & Decimal.Parse(H104605.Text).ToString
        sqlstr = sqlstr & ",H104705 =  " & Decimal.Parse(H104705.Text).ToString
        sqlstr = sqlstr & ",H104006 = '" & SanitizeSQL(H104006.Text) & "'"
        sqlstr = sqlstr & ",H104106 =  " & Decimal.Parse(H104106.Text).ToString
        sqlstr = sqlstr & ",H104206 =  " & Decimal.Parse(H104206.Text).ToString
        sqlstr = sqlstr & ",H104306 =  " & Decimal.Parse(H104306.Text).ToString
        sqlstr = sqlstr & ",H104406 =  " & Decimal.Parse(H104406.Text).ToString
        sqlstr = sqlstr & ",H104806 =  " & Decimal.Parse(H104806.Text).ToString
        sqlstr = sqlstr & ",H104906 =  " & Decimal.Parse(H104906.Text).ToString
        sqlstr = sqlstr & ",H104606 =  " & Decimal.Parse(H104606.Text).ToString
        sqlstr = sqlstr & ",H104706 =  " & Decimal.Parse(H104706.Text).ToString
        sqlstr = sqlstr & ",H104007 = '" & SanitizeSQL(H104007.Text) & "'"
        sqlstr = sqlstr & ",H104107 =  " & Decimal.Parse(H104107.Text).ToString
        sqlstr = sqlstr & ",H104207 =  " & Decimal.Parse(H104207.Text).ToString
        sqlstr = sqlstr & ",H104307 =  " & Decimal.Parse(H104307.Text).ToString
        sqlstr = sqlstr & ",H104407 =  " & Decimal.Parse(H104407.Text).ToString
        sqlstr = sqlstr & ",H104807 =  " & Decimal.Parse(H104807.Text).ToString
        sqlstr = sqlstr & ",H104907 =  " & Decimal.Parse(H104907.Text).ToString
        sqlstr = sqlstr & ",H104607 =  " & Decimal.Parse(H104607.Text).ToString
        sqlstr = sqlstr & ",H104707 =  " & Decimal.Parse(H104707.Text).ToString
        sqlstr = sqlstr & ",H104008 = '" & SanitizeSQL(H104008.Text) & "'"
        sqlstr = sqlstr & ",H104108 =  " & Decimal.Parse(H104108.Text).ToString
        sqlstr = sqlstr & ",H104208 =  " & Decimal.Parse(H104208.Text).ToString
        sqlstr = sqlstr & ",H104308 =  " & Decimal.Parse(H104308.Text).ToString
        sqlstr = sqlstr & ",H104408 =  " & Decimal.Parse(H104408.Text).ToString
        sqlstr = sqlstr & ",H104808 =  " & Decimal.Parse(H104808.Text).ToString
        sqlstr = sqlstr & ",H104908 =  " & Decimal.Parse(H104908.Text).ToString
        sqlstr = sqlstr & ",H104608 =  " & Decimal.Parse(H104608.Text).ToString
        sqlstr = sqlstr & ",H104708 =  " & Decimal.Parse(H104708.Text).ToString
        sqlstr = sqlstr & ",H104009 = '" & SanitizeSQL(H104009.Text) & "'"
        sqlstr = sqlstr & ",H104109 =  " & Decimal.Parse(H104109.Text).ToString
        sqlstr = sqlstr & ",H104209 =  " & Decimal.Parse(H104209.Text).ToString
        sqlstr = sqlstr & ",H104309 =  " & Decimal.Parse(H104309.Text).ToString
        sqlstr = sqlstr & ",H104409 =  " & Decimal.Parse(H104409.Text).ToString
        sqlstr = sqlstr & ",H104809 =  " & Decimal.Parse(H104809.Text).ToString
        sqlstr = sqlstr & ",H104909 =  " & Decimal.Parse(H104909.Text).ToString
        sqlstr = sqlstr & ",H104609 =  " & Decimal.Parse(H104609.Text).ToString
        sqlstr = sqlstr & ",H104709 =  " & Decimal.Parse(H104709.Text).ToString
        sqlstr = sqlstr & ",H104010 = '" & SanitizeSQL(H104010.Text) & "'"
        sqlstr = sqlstr & ",H104110 =  " & Decimal.Parse(H104110.Text).ToString
        sqlstr = sqlstr & ",H104210 =  " & Decimal.Parse(H104210.Text).ToString
        sqlstr = sqlstr & ",H104310 =  " & Decimal.Parse(H104310.Text).ToString
        sqlstr = sqlstr & ",H104410 =  " & Decimal.Parse(H104410.Text).ToString
        sqlstr = sqlstr & ",H104810 =  " & Decimal.Parse(H104810.Text).ToString
        sqlstr = sqlstr & ",H104910 =  " & Decimal.Parse(H104910.Text).ToString
        sqlstr = sqlstr & ",H104610 =  " & Decimal.Parse(H104610.Text).ToString
        sqlstr = sqlstr & ",H104710 =  " & Decimal.Parse(H104710.Text).ToString
        sqlstr = sqlstr & ",H104011 = '" & SanitizeSQL(H104011.Text) & "'"
        sqlstr = sqlstr & ",H104111 =  " & Decimal.Parse(H104111.Text).ToString
        sqlstr = sqlstr & ",H104211 =  " & Decimal.Parse(H104211.Text).ToString
        sqlstr = sqlstr & ",H104311 =  " & Decimal.Parse(H104311.Text).ToString
        sqlstr = sqlstr & ",H104411 =  " & Decimal.Parse(H104411.Text).ToString
        sqlstr = sqlstr & ",H104811 =  " & Decimal.Parse(H104811.Text).ToString
        sqlstr = sqlstr & ",H104911 =  " & Decimal.Parse(H104911.Text).ToString
        sqlstr = sqlstr & ",H104611 =  " & Decimal.Parse(H104611.Text).ToString
        sqlstr = sqlstr & ",H104711 =  " & Decimal.Parse(H104711.Text).ToString
        sqlstr = sqlstr & ",H104012 = '" & SanitizeSQL(H104012.Text) & "'"
        sqlstr = sqlstr & ",H104112 =  " & Decimal.Parse(H104112.Text).ToString
        sqlstr = sqlstr & ",H104212 =  " & Decimal.Parse(H104212.Text).ToString
        sqlstr = sqlstr & ",H104312 =  " & Decimal.Parse(H104312.Text).ToString
        sqlstr = sqlstr & ",H104412 =  " & Decimal.Parse(H104412.Text).ToString
        sqlstr = sqlstr & ",H104812 =  " & Decimal.Parse(H104812.Text).ToString
        sqlstr = sqlstr & ",H104912 =  " & Decimal.Parse(H104912.Text).ToString
        sqlstr = sqlstr & ",H104612 =  " & Decimal.Parse(H104612.Text).ToString
        sqlstr = sqlstr & ",H104712 =  " & Decimal.Parse(H104712.Text).ToString
        sqlstr = sqlstr & ",H104013 = '" & SanitizeSQL(H104013.Text) & "'"
        sqlstr = sqlstr & ",H104113 =  " & Decimal.Parse(H104113.Text).ToString
        sqlstr = sqlstr & ",H104213 =  " & Decimal.Parse(H104213.Text).ToString
        sqlstr = sqlstr & ",H104313 =  " & Decimal.Parse(H104313.Text).ToString
        sqlstr = sqlstr & ",H104413 =  " & Decimal.Parse(H104413.Text).ToString
        sqlstr = sqlstr & ",H104813 =  " & Decimal.Parse(H104813.Text).ToString
        sqlstr = sqlstr & ",H104913 =  " & Decimal.Parse(H104913.Text).ToString
        sqlstr = sqlstr & ",H104613 =  " & Decimal.Parse(H104613.Text).ToString
        sqlstr = sqlstr & ",H104713 =  " & Decimal.Parse(H104713.Text).ToString
        sqlstr = sqlstr & ",H104014 = '" & SanitizeSQL(H104014.Text) & "'"
        sqlstr = sqlstr & ",H104114 =  " & Decimal.Parse(H104114.Text).ToString
        sqlstr = sqlstr & ",H104214 =  " & Decimal.Parse(H104214.Text).ToString
        sqlstr = sqlstr & ",H104314 =  " & Decimal.Parse(H104314.Text).ToString
        sqlstr = sqlstr & ",H104414 =  " & Decimal.Parse(H104414.Text).ToString
        sqlstr = sqlstr & ",H104814 =  " & Decimal.Parse(H104814.Text).ToString
        sqlstr = sqlstr & ",H104914 =  " & Decimal.Parse(H104914.Text).ToString
        sqlstr = sqlstr & ",H104614 =  " & Decimal.Parse(H104614.Text).ToString
        sqlstr = sqlstr & ",H104714 =  " & Decimal.Parse(H104714.Text).ToString
        sqlstr = sqlstr & ",H104015 = '" & SanitizeSQL(H104015.Text) & "'"
        sqlstr = sqlstr & ",H104115 =  " & Decimal.Parse(H104115.Text).ToString
        sqlstr = sqlstr & ",H104215 =  " & Decimal.Parse(H104215.Text).ToString
        sqlstr = sqlstr & ",H104315 =  " & Decimal.Parse(H104315.Text).ToString
        sqlstr = sqlstr & ",H104415 =  " & Decimal.Parse(H104415.Text).ToString
        sqlstr = sqlstr & ",H104815 =  " & Decimal.Parse(H104815.Text).ToString
        sqlstr = sqlstr & ",H104915 =  " & Decimal.Parse(H104915.Text).ToString
        sqlstr = sqlstr & ",H104615 =  " & Decimal.Parse(H104615.Text).ToString
        sqlstr = sqlstr & ",H104715 =  " & Decimal.Parse(H104715.Text).ToString
        ' The six trailing numeric columns H1201, H1203, H1204, H1208, H1209 and H1207 follow the
        ' grouped columns.
        sqlstr = sqlstr & ",H1201 =  " & Decimal.Parse(H1201.Text).ToString
        sqlstr = sqlstr & ",H1203 =  " & Decimal.Parse(H1203.Text).ToString
        sqlstr = sqlstr & ",H1204 =  " & Decimal.Parse(H1204.Text).ToString
        sqlstr = sqlstr & ",H1208 =  " & Decimal.Parse(H1208.Text).ToString
        sqlstr = sqlstr & ",H1209 =  " & Decimal.Parse(H1209.Text).ToString
        sqlstr = sqlstr & ",H1207 =  " & Decimal.Parse(H1207.Text).ToString
        ' New UPDCHK token, the same gupdchk(0) value that the HENY08003A statement writes.
        sqlstr = sqlstr & ",UPDCHK = '" & gupdchk(0) & "'"
        ' Same key filter and HCD range as the first builder. Only the whitespace inside the
        ' string differs, which SQL ignores.
        sqlstr = sqlstr & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 299"
        ' This statement is guarded by gupdchk(2), so this table's token is checked independently
        ' of the one for HENY08003A.
        sqlstr = sqlstr & " AND UPDCHK = '" & gupdchk(2) & "';"

        ' Returns the SQL text ending in a semicolon; executing it is left to the caller.
        Return sqlstr
    End Function
    ''' <summary>
    ''' チェックボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Protected Sub ﾁｪｯｸボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ﾁｪｯｸボタン.Click
        ' チェック
        Data_Check()

    End Sub
    ''' <summary>
    ''' 登録ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Protected Sub 登録ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 登録ボタン.Click

        ' One connection object serves the whole registration. It is handed to Data_Update,
        ' ClsKousin and Data_Set, so all of them share the transaction begun below.
        Dim db1 As OdbcDbIf
        ' Nine slots (indexes 0 to 8), matching the nine elements copied from and back to gupdchk.
        Dim backup_updchk(8) As String
        ' Holds this method's own name, used as the log entry's procedure name and as the error
        ' message box title.
        Dim errprocname As String

        ' The object is created before validation. If validation fails, the method exits before
        ' Connect is called and the Finally with Disconnect is never entered.
        db1 = New OdbcDbIf
        ' GetCurrentMethod().Name yields the method name, 登録ボタン_Click.
        errprocname = System.Reflection.MethodBase.GetCurrentMethod().Name

        'チェック処理
        If (Gamen_Check() = False) Then
            ' Nothing is written and no connection is opened when Gamen_Check returns False.
            Exit Sub
        End If

        ' Takes a snapshot of the first nine tokens before any database work, so a failure can put
        ' them back. gupdchk must have at least nine elements or Array.Copy throws, and it does so
        ' outside the Try.
        Array.Copy(gupdchk, backup_updchk, 9)
        ' Any exception from Connect through Data_Set or the commit is caught below, where it
        ' leads to rollback, token restore and logging.
        Try
            ' Connects by the name "kokuho"; the same name is used for the deletes in 戻るボタン_Click.
            db1.Connect("kokuho")
            ' Everything up to CommitTransaction runs as one transaction, so either all of the
            ' updates and ClsKousin steps are kept or all are rolled back.
            db1.BeginTransaction()

            ' データ更新
            Data_Update(db1)
            ' ClsKousin receives the same db1 and the page's three key values through an object
            ' initializer, so its calls act on the same key as Data_Update.
            Dim cls1 As New ClsKousin(db1) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
            ' The five ClsKousin calls run in this fixed order, each with argument 0, after
            ' Data_Update has written the form data and before the data is reloaded.
            cls1.H07Z更13(0)
            cls1.H07更13(0)
            cls1.H07Z更23(0)
            cls1.H07更23(0)
            ' Last ClsKousin step; Data_Set runs only after all five have finished without
            ' throwing.
            cls1.H07更5(0)
            'データの再取得
            Data_Set(db1)

            ' Commit happens only after Data_Set. Right after it, 戻るボタン.OnClientClick is set to
            ' empty, which 戻るボタン_Click later reads as the sign that registration succeeded.
            db1.CommitTransaction()
            戻るボタン.OnClientClick = ""

            '--------------------------
            ' 登録完了メッセージ出力
            '--------------------------
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            ' エラーの場合ロールバック
            Array.Copy(backup_updchk, gupdchk, 9)
            ' After the backup is restored, slot 0 is cleared, so the next attempt does not reuse
            ' the token this failed attempt would have written.
            gupdchk(0) = String.Empty
            ' Stores the restored array in session state under UpdChk, so later requests see the
            ' rolled-back tokens.
            Session("UpdChk") = gupdchk
            ' Rolls back the transaction begun before Data_Update, so the changes made through db1
            ' before the failure are undone.
            db1.RollbackTransaction()
            ' The client address and the browser name plus version go into the log line with the
            ' user id, page name, method name and the exception's source and message.
            Dim cIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim cBrowser As String = Me.Request.Browser.Browser + Me.Request.Browser.Version
            ' The fields fill cm.ErrorLogMessageFormat in this order: IP, browser, guserid, page
            ' name, procedure name, ex.Source, ex.Message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, cIP, cBrowser, guserid, "H07Z画", errprocname, ex.Source, ex.Message))
            ' The user sees the raw exception message in a message box titled with this method's
            ' name.
            JMsgBox(errprocname, ex.Message)
        Finally
            ' Disconnect runs on both the success and the failure path, after commit or rollback.
            db1.Disconnect()
        End Try

    End Sub
    ''' <summary>
    ''' 仕様ボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Protected Sub 仕様ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 仕様ボタン.Click
        ' Builds a relative path from gﾈﾝﾄﾞ formatted with the pattern "yyyy", giving
        ' PDF/H070A00Z_ followed by that text and .pdf. It is opened in a popup whose window name
        ' is 計算式表示.
        Window_Open("PDF/H070A00Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        ' Window_Open only registers a startup script, so the popup appears when this postback's
        ' page is rendered in the browser.
        Return

    End Sub
    ''' <summary>
    ''' 戻るボタンクリックイベント
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks></remarks>
    Protected Sub 戻るボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 戻るボタン.Click

        ' When pm.gLock is 1 the user is sent straight to the menu. Response.Redirect with one
        ' argument ends the response, so the logging and deletion below do not run.
        If pm.gLock = 1 Then
            ' An empty gmenu falls back to HMENU1.aspx; otherwise gmenu is used as the target URL.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        '----------------------------------------
        ' 「戻る」ボタンクリック処理
        '----------------------------------------
        If 戻るボタン.OnClientClick = "" Then
            Dim cls_han As New ClsHan
            cls_han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)
            ' HNM.Text, the page's name field, and gﾈﾝﾄﾞ, passed twice, go to the log entry with
            ' the category 変更申請.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－Ａ続紙", "")
        Else

            '----------------------------------------
            ' リレーションレコード削除
            '----------------------------------------
            Dim DeleteSQL As String
            ' A separate connection is used here; the delete runs without an explicit transaction.
            Dim db1 As OdbcDbIf
            db1 = New OdbcDbIf

            ' Two DELETE statements, for HENY08003A and then HENY08001A, are joined into one
            ' semicolon-separated string and sent in a single call. Unlike the update builders,
            ' they have no HCD range and no UPDCHK condition.
            DeleteSQL = "Delete From HENY08003A Where NENDO ='" & gﾈﾝﾄﾞ & "' " _
                            & "And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            'リレーション先
            DeleteSQL = DeleteSQL & "Delete From HENY08001A Where NENDO ='" & gﾈﾝﾄﾞ & "' " _
                                & "And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The rows are deleted only when cm.Refer2 returns 0 for column FLG59 of 変更有無表 under
            ' the same key; otherwise the cancel branch only logs.
            If cm.Refer2("変更有無表", "FLG59", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' There is no Catch, so a failed connect or delete propagates out of the handler
                ' after cleanup, and neither the cancel log entry nor the redirect runs.
                Try
                    ' Connects to the same "kokuho" source as registration and runs the batch with
                    ' ExecuteSql5, passing -1 as its second argument.
                    db1.Connect("kokuho")
                    'SQL実行
                    db1.ExecuteSql5(DeleteSQL, -1)
                Finally
                    ' Disconnect and then Dispose run whether the delete succeeds or throws.
                    db1.Disconnect()
                    db1.Dispose()
                End Try
            End If

            '----------------------------------------
            ' トレース情報処理対応
            '----------------------------------------
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－Ａ続紙（キャンセル）", "")
        End If

        '----------------------------------------
        ' メニュー画面に遷移
        '----------------------------------------
        If gmenu = "" Then
            ' Both branches end here with the same menu redirect rule as the gLock case:
            ' HMENU1.aspx when gmenu is empty, otherwise gmenu.
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub
    ''' <summary>
    ''' ウィンドウオープンメソッド
    ''' </summary>
    ''' <param name="pName">windowに開かれるURL</param>
    ''' <param name="pTitle">windowのタイトル</param>
    ''' <remarks></remarks>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        '--------------------
        ' ポップアップメニュー
        '--------------------
        Dim rno As New Random()
        ' Random.Next(99999) gives 0 to 99998, padded to five digits, so 42 becomes Key00042. A
        ' distinct key lets several popups register in one request, but if two calls draw the same
        ' number, the later script is not added. pName and pTitle are placed inside single-quoted
        ' JavaScript strings, so neither may contain a single quote. pTitle is window.open's
        ' window name, so opening again with the same name reuses that browser window.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & rno.Next(99999).ToString("00000"), _
                                           "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
End Class
