Imports System.Data.SqlClient
Imports SELNETIX.clsCommonMethod
Imports System.Web.UI

Partial Public Class H07画
    Inherits Page

    ''' <summary>
    ''' update文字列をSetする　02検算入力
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        ' The statement is built as one string by repeated concatenation and only returned;
        ' nothing here opens a connection or runs it, so the caller decides when and where it
        ' executes and must check how many rows it changed.
        Dim strUpdateSql As String
        ' Every assignment after this one starts with a comma, so this first SET target must stay
        ' without one; moving another line to the top would mean dropping that line's leading
        ' comma.
        strUpdateSql = "UPDATE HENY08002 SET "
        ' This is the only column with a null path: an empty box yields the bare keyword null,
        ' otherwise the text goes through cm.SanitizeSQL and is wrapped in single quotes. IIf
        ' evaluates both branches before choosing, so cm.SanitizeSQL is called even when the box
        ' is empty and its result is then discarded.
        strUpdateSql += " H0020 = " & IIf(H0020.Text = "", "null", "'" & cm.SanitizeSQL(H0020.Text) & "'")
        ' Numeric columns go through Decimal.Parse and back to text, so the SQL receives a
        ' normalized number or the method throws before returning anything. The default number
        ' style accepts surrounding spaces, a sign and group separators: under a culture with
        ' comma grouping, " 1,250.50 " becomes 1250.50 and is written without the comma. Empty or
        ' non-numeric text raises FormatException and a value beyond the Decimal range raises
        ' OverflowException. Both parsing and ToString follow the current culture's number format.
        strUpdateSql += ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        ' H3021 through H3033 here and H4021 through H4033 further down are matching six-column
        ' sets, listed in the same order 21, 22, 23, 31, 32, 33.
        strUpdateSql += ",H3021 =  " & Decimal.Parse(H3021.Text).ToString
        strUpdateSql += ",H3022 =  " & Decimal.Parse(H3022.Text).ToString
        strUpdateSql += ",H3023 =  " & Decimal.Parse(H3023.Text).ToString
        strUpdateSql += ",H3031 =  " & Decimal.Parse(H3031.Text).ToString
        strUpdateSql += ",H3032 =  " & Decimal.Parse(H3032.Text).ToString
        strUpdateSql += ",H3033 =  " & Decimal.Parse(H3033.Text).ToString
        ' From here to H304709 the columns come in nine blocks, one per trailing pair 01 to 09;
        ' each block is one quoted text column H3040nn followed by eight numeric columns whose
        ' fifth character runs 1, 2, 3, 4, 8, 9, 6, 7. Unlike H0020, these text columns have no
        ' null branch, so an empty box never becomes null; whatever cm.SanitizeSQL returns is
        ' always placed inside quotes.
        strUpdateSql += ",H304001 = '" & cm.SanitizeSQL(H304001.Text) & "'"
        strUpdateSql += ",H304101 =  " & Decimal.Parse(H304101.Text).ToString
        strUpdateSql += ",H304201 =  " & Decimal.Parse(H304201.Text).ToString
        strUpdateSql += ",H304301 =  " & Decimal.Parse(H304301.Text).ToString
        strUpdateSql += ",H304401 =  " & Decimal.Parse(H304401.Text).ToString
        ' A box holding 0012.50 is written as 12.50: Decimal drops the leading zeros but keeps the
        ' two decimal places it was given, so trailing zeros typed by the user reach the SQL
        ' unchanged.
        strUpdateSql += ",H304801 =  " & Decimal.Parse(H304801.Text).ToString
        strUpdateSql += ",H304901 =  " & Decimal.Parse(H304901.Text).ToString
        ' In every block the 6 and 7 columns follow the 8 and 9 columns; the order of a SET list
        ' does not change the stored values, but it does fix which box is parsed first, and only
        ' the first unparseable box raises the exception.
        strUpdateSql += ",H304601 =  " & Decimal.Parse(H304601.Text).ToString
        strUpdateSql += ",H304701 =  " & Decimal.Parse(H304701.Text).ToString
        strUpdateSql += ",H304002 = '" & cm.SanitizeSQL(H304002.Text) & "'"
        strUpdateSql += ",H304102 =  " & Decimal.Parse(H304102.Text).ToString
        strUpdateSql += ",H304202 =  " & Decimal.Parse(H304202.Text).ToString
        strUpdateSql += ",H304302 =  " & Decimal.Parse(H304302.Text).ToString
        strUpdateSql += ",H304402 =  " & Decimal.Parse(H304402.Text).ToString
        strUpdateSql += ",H304802 =  " & Decimal.Parse(H304802.Text).ToString
        strUpdateSql += ",H304902 =  " & Decimal.Parse(H304902.Text).ToString
        strUpdateSql += ",H304602 =  " & Decimal.Parse(H304602.Text).ToString
        strUpdateSql += ",H304702 =  " & Decimal.Parse(H304702.Text).ToString
        strUpdateSql += ",H304003 = '" & cm.SanitizeSQL(H304003.Text) & "'"
        strUpdateSql += ",H304103 =  " & Decimal.Parse(H304103.Text).ToString
        strUpdateSql += ",H304203 =  " & Decimal.Parse(H304203.Text).ToString
        strUpdateSql += ",H304303 =  " & Decimal.Parse(H304303.Text).ToString
        strUpdateSql += ",H304403 =  " & Decimal.Parse(H304403.Text).ToString
        strUpdateSql += ",H304803 =  " & Decimal.Parse(H304803.Text).ToString
        strUpdateSql += ",H304903 =  " & Decimal.Parse(H304903.Text).ToString
        strUpdateSql += ",H304603 =  " & Decimal.Parse(H304603.Text).ToString
        strUpdateSql += ",H304703 =  " & Decimal.Parse(H304703.Text).ToString
        strUpdateSql += ",H304004 = '" & cm.SanitizeSQL(H304004.Text) & "'"
        strUpdateSql += ",H304104 =  " & Decimal.Parse(H304104.Text).ToString
        strUpdateSql += ",H304204 =  " & Decimal.Parse(H304204.Text).ToString
        strUpdateSql += ",H304304 =  " & Decimal.Parse(H304304.Text).ToString
        strUpdateSql += ",H304404 =  " & Decimal.Parse(H304404.Text).ToString
        strUpdateSql += ",H304804 =  " & Decimal.Parse(H304804.Text).ToString
        strUpdateSql += ",H304904 =  " & Decimal.Parse(H304904.Text).ToString
        strUpdateSql += ",H304604 =  " & Decimal.Parse(H304604.Text).ToString
        strUpdateSql += ",H304704 =  " & Decimal.Parse(H304704.Text).ToString
        ' Fifth of the nine blocks; each block ends with its 7 column before the next text column
        ' begins, and the pattern is the same for every block, so a block can be checked against
        ' its neighbours line by line.
        strUpdateSql += ",H304005 = '" & cm.SanitizeSQL(H304005.Text) & "'"
        strUpdateSql += ",H304105 =  " & Decimal.Parse(H304105.Text).ToString
        strUpdateSql += ",H304205 =  " & Decimal.Parse(H304205.Text).ToString
        strUpdateSql += ",H304305 =  " & Decimal.Parse(H304305.Text).ToString
        strUpdateSql += ",H304405 =  " & Decimal.Parse(H304405.Text).ToString
        strUpdateSql += ",H304805 =  " & Decimal.Parse(H304805.Text).ToString
        strUpdateSql += ",H304905 =  " & Decimal.Parse(H304905.Text).ToString
        strUpdateSql += ",H304605 =  " & Decimal.Parse(H304605.Text).ToString
        strUpdateSql += ",H304705 =  " & Decimal.Parse(H304705.Text).ToString
        strUpdateSql += ",H304006 = '" & cm.SanitizeSQL(H304006.Text) & "'"
        strUpdateSql += ",H304106 =  " & Decimal.Parse(H304106.Text).ToString
        strUpdateSql += ",H304206 =  " & Decimal.Parse(H304206.Text).ToString
        strUpdateSql += ",H304306 =  " & Decimal.Parse(H304306.Text).ToString
        strUpdateSql += ",H304406 =  " & Decimal.Parse(H304406.Text).ToString
        strUpdateSql += ",H304806 =  " & Decimal.Parse(H304806.Text).ToString
        strUpdateSql += ",H304906 =  " & Decimal.Parse(H304906.Text).ToString
        strUpdateSql += ",H304606 =  " & Decimal.Parse(H304606.Text).ToString
        strUpdateSql += ",H304706 =  " & Decimal.Parse(H304706.Text).ToString
        strUpdateSql += ",H304007 = '" & cm.SanitizeSQL(H304007.Text) & "'"
        strUpdateSql += ",H304107 =  " & Decimal.Parse(H304107.Text).ToString
        strUpdateSql += ",H304207 =  " & Decimal.Parse(H304207.Text).ToString
        strUpdateSql += ",H304307 =  " & Decimal.Parse(H304307.Text).ToString
        strUpdateSql += ",H304407 =  " & Decimal.Parse(H304407.Text).ToString
        strUpdateSql += ",H304807 =  " & Decimal.Parse(H304807.Text).ToString
        strUpdateSql += ",H304907 =  " & Decimal.Parse(H304907.Text).ToString
        strUpdateSql += ",H304607 =  " & Decimal.Parse(H304607.Text).ToString
        strUpdateSql += ",H304707 =  " & Decimal.Parse(H304707.Text).ToString
        strUpdateSql += ",H304008 = '" & cm.SanitizeSQL(H304008.Text) & "'"
        strUpdateSql += ",H304108 =  " & Decimal.Parse(H304108.Text).ToString
        strUpdateSql += ",H304208 =  " & Decimal.Parse(H304208.Text).ToString
        strUpdateSql += ",H304308 =  " & Decimal.Parse(H304308.Text).ToString
        strUpdateSql += ",H304408 =  " & Decimal.Parse(H304408.Text).ToString
        strUpdateSql += ",H304808 =  " & Decimal.Parse(H304808.Text).ToString
        strUpdateSql += ",H304908 =  " & Decimal.Parse(H304908.Text).ToString
        strUpdateSql += ",H304608 =  " & Decimal.Parse(H304608.Text).ToString
        strUpdateSql += ",H304708 =  " & Decimal.Parse(H304708.Text).ToString
        strUpdateSql += ",H304009 = '" & cm.SanitizeSQL(H304009.Text) & "'"
        strUpdateSql += ",H304109 =  " & Decimal.Parse(H304109.Text).ToString
        strUpdateSql += ",H304209 =  " & Decimal.Parse(H304209.Text).ToString
        strUpdateSql += ",H304309 =  " & Decimal.Parse(H304309.Text).ToString
        strUpdateSql += ",H304409 =  " & Decimal.Parse(H304409.Text).ToString
        strUpdateSql += ",H304809 =  " & Decimal.Parse(H304809.Text).ToString
        strUpdateSql += ",H304909 =  " & Decimal.Parse(H304909.Text).ToString
        strUpdateSql += ",H304609 =  " & Decimal.Parse(H304609.Text).ToString
        strUpdateSql += ",H304709 =  " & Decimal.Parse(H304709.Text).ToString
        ' Twelve H32 columns follow, listed 01, 03, 04, 08, 09, 07 and then 11, 13, 14, 18, 19,
        ' 17; the same two runs of six reappear with the H42 prefix after the H404 blocks.
        strUpdateSql += ",H3201 =  " & Decimal.Parse(H3201.Text).ToString
        strUpdateSql += ",H3203 =  " & Decimal.Parse(H3203.Text).ToString
        strUpdateSql += ",H3204 =  " & Decimal.Parse(H3204.Text).ToString
        strUpdateSql += ",H3208 =  " & Decimal.Parse(H3208.Text).ToString
        strUpdateSql += ",H3209 =  " & Decimal.Parse(H3209.Text).ToString
        strUpdateSql += ",H3207 =  " & Decimal.Parse(H3207.Text).ToString
        strUpdateSql += ",H3211 =  " & Decimal.Parse(H3211.Text).ToString
        strUpdateSql += ",H3213 =  " & Decimal.Parse(H3213.Text).ToString
        strUpdateSql += ",H3214 =  " & Decimal.Parse(H3214.Text).ToString
        strUpdateSql += ",H3218 =  " & Decimal.Parse(H3218.Text).ToString
        strUpdateSql += ",H3219 =  " & Decimal.Parse(H3219.Text).ToString
        strUpdateSql += ",H3217 =  " & Decimal.Parse(H3217.Text).ToString
        ' The second half of the statement starts here and repeats the first with the leading 3
        ' replaced by 4: the H40 set, nine H404 blocks, then the H42 run.
        strUpdateSql += ",H4021 =  " & Decimal.Parse(H4021.Text).ToString
        strUpdateSql += ",H4022 =  " & Decimal.Parse(H4022.Text).ToString
        strUpdateSql += ",H4023 =  " & Decimal.Parse(H4023.Text).ToString
        strUpdateSql += ",H4031 =  " & Decimal.Parse(H4031.Text).ToString
        strUpdateSql += ",H4032 =  " & Decimal.Parse(H4032.Text).ToString
        strUpdateSql += ",H4033 =  " & Decimal.Parse(H4033.Text).ToString
        ' Same shape as the H3040 blocks: nine blocks of one quoted text column with no null
        ' branch and eight parsed numbers in the order 1, 2, 3, 4, 8, 9, 6, 7.
        strUpdateSql += ",H404001 = '" & cm.SanitizeSQL(H404001.Text) & "'"
        strUpdateSql += ",H404101 =  " & Decimal.Parse(H404101.Text).ToString
        strUpdateSql += ",H404201 =  " & Decimal.Parse(H404201.Text).ToString
        strUpdateSql += ",H404301 =  " & Decimal.Parse(H404301.Text).ToString
        strUpdateSql += ",H404401 =  " & Decimal.Parse(H404401.Text).ToString
        strUpdateSql += ",H404801 =  " & Decimal.Parse(H404801.Text).ToString
        strUpdateSql += ",H404901 =  " & Decimal.Parse(H404901.Text).ToString
        strUpdateSql += ",H404601 =  " & Decimal.Parse(H404601.Text).ToString
        strUpdateSql += ",H404701 =  " & Decimal.Parse(H404701.Text).ToString
        strUpdateSql += ",H404002 = '" & cm.SanitizeSQL(H404002.Text) & "'"
        strUpdateSql += ",H404102 =  " & Decimal.Parse(H404102.Text).ToString
        strUpdateSql += ",H404202 =  " & Decimal.Parse(H404202.Text).ToString
        strUpdateSql += ",H404302 =  " & Decimal.Parse(H404302.Text).ToString
        strUpdateSql += ",H404402 =  " & Decimal.Parse(H404402.Text).ToString
        strUpdateSql += ",H404802 =  " & Decimal.Parse(H404802.Text).ToString
        strUpdateSql += ",H404902 =  " & Decimal.Parse(H404902.Text).ToString
        strUpdateSql += ",H404602 =  " & Decimal.Parse(H404602.Text).ToString
        strUpdateSql += ",H404702 =  " & Decimal.Parse(H404702.Text).ToString
        strUpdateSql += ",H404003 = '" & cm.SanitizeSQL(H404003.Text) & "'"
        strUpdateSql += ",H404103 =  " & Decimal.Parse(H404103.Text).ToString
        strUpdateSql += ",H404203 =  " & Decimal.Parse(H404203.Text).ToString
        strUpdateSql += ",H404303 =  " & Decimal.Parse(H404303.Text).ToString
        strUpdateSql += ",H404403 =  " & Decimal.Parse(H404403.Text).ToString
        strUpdateSql += ",H404803 =  " & Decimal.Parse(H404803.Text).ToString
        strUpdateSql += ",H404903 =  " & Decimal.Parse(H404903.Text).ToString
        strUpdateSql += ",H404603 =  " & Decimal.Parse(H404603.Text).ToString
        strUpdateSql += ",H404703 =  " & Decimal.Parse(H404703.Text).ToString
        strUpdateSql += ",H404004 = '" & cm.SanitizeSQL(H404004.Text) & "'"
        strUpdateSql += ",H404104 =  " & Decimal.Parse(H404104.Text).ToString
        strUpdateSql += ",H404204 =  " & Decimal.Parse(H404204.Text).ToString
        strUpdateSql += ",H404304 =  " & Decimal.Parse(H404304.Text).ToString
        strUpdateSql += ",H404404 =  " & Decimal.Parse(H404404.Text).ToString
        strUpdateSql += ",H404804 =  " & Decimal.Parse(H404804.Text).ToString
        strUpdateSql += ",H404904 =  " & Decimal.Parse(H404904.Text).ToString
        strUpdateSql += ",H404604 =  " & Decimal.Parse(H404604.Text).ToString
        strUpdateSql += ",H404704 =  " & Decimal.Parse(H404704.Text).ToString
        strUpdateSql += ",H404005 = '" & cm.SanitizeSQL(H404005.Text) & "'"
        strUpdateSql += ",H404105 =  " & Decimal.Parse(H404105.Text).ToString
        strUpdateSql += ",H404205 =  " & Decimal.Parse(H404205.Text).ToString
        strUpdateSql += ",H404305 =  " & Decimal.Parse(H404305.Text).ToString
        strUpdateSql += ",H404405 =  " & Decimal.Parse(H404405.Text).ToString
        strUpdateSql += ",H404805 =  " & Decimal.Parse(H404805.Text).ToString
        strUpdateSql += ",H404905 =  " & Decimal.Parse(H404905.Text).ToString
        strUpdateSql += ",H404605 =  " & Decimal.Parse(H404605.Text).ToString
        strUpdateSql += ",H404705 =  " & Decimal.Parse(H404705.Text).ToString
        strUpdateSql += ",H404006 = '" & cm.SanitizeSQL(H404006.Text) & "'"
        strUpdateSql += ",H404106 =  " & Decimal.Parse(H404106.Text).ToString
        strUpdateSql += ",H404206 =  " & Decimal.Parse(H404206.Text).ToString
        strUpdateSql += ",H404306 =  " & Decimal.Parse(H404306.Text).ToString
        strUpdateSql += ",H404406 =  " & Decimal.Parse(H404406.Text).ToString
        strUpdateSql += ",H404806 =  " & Decimal.Parse(H404806.Text).ToString
        strUpdateSql += ",H404906 =  " & Decimal.Parse(H404906.Text).ToString
        strUpdateSql += ",H404606 =  " & Decimal.Parse(H404606.Text).ToString
        strUpdateSql += ",H404706 =  " & Decimal.Parse(H404706.Text).ToString
        strUpdateSql += ",H404007 = '" & cm.SanitizeSQL(H404007.Text) & "'"
        strUpdateSql += ",H404107 =  " & Decimal.Parse(H404107.Text).ToString
        strUpdateSql += ",H404207 =  " & Decimal.Parse(H404207.Text).ToString
        strUpdateSql += ",H404307 =  " & Decimal.Parse(H404307.Text).ToString
        strUpdateSql += ",H404407 =  " & Decimal.Parse(H404407.Text).ToString
        strUpdateSql += ",H404807 =  " & Decimal.Parse(H404807.Text).ToString
        strUpdateSql += ",H404907 =  " & Decimal.Parse(H404907.Text).ToString
        strUpdateSql += ",H404607 =  " & Decimal.Parse(H404607.Text).ToString
        strUpdateSql += ",H404707 =  " & Decimal.Parse(H404707.Text).ToString
        strUpdateSql += ",H404008 = '" & cm.SanitizeSQL(H404008.Text) & "'"
        strUpdateSql += ",H404108 =  " & Decimal.Parse(H404108.Text).ToString
        strUpdateSql += ",H404208 =  " & Decimal.Parse(H404208.Text).ToString
        strUpdateSql += ",H404308 =  " & Decimal.Parse(H404308.Text).ToString
        strUpdateSql += ",H404408 =  " & Decimal.Parse(H404408.Text).ToString
        strUpdateSql += ",H404808 =  " & Decimal.Parse(H404808.Text).ToString
        strUpdateSql += ",H404908 =  " & Decimal.Parse(H404908.Text).ToString
        strUpdateSql += ",H404608 =  " & Decimal.Parse(H404608.Text).ToString
        strUpdateSql += ",H404708 =  " & Decimal.Parse(H404708.Text).ToString
        ' Last of the nine H404 blocks; as with the others, all its numeric boxes must hold
        ' parseable text for the method to return a statement at all.
        strUpdateSql += ",H404009 = '" & cm.SanitizeSQL(H404009.Text) & "'"
        strUpdateSql += ",H404109 =  " & Decimal.Parse(H404109.Text).ToString
        strUpdateSql += ",H404209 =  " & Decimal.Parse(H404209.Text).ToString
        strUpdateSql += ",H404309 =  " & Decimal.Parse(H404309.Text).ToString
        strUpdateSql += ",H404409 =  " & Decimal.Parse(H404409.Text).ToString
        strUpdateSql += ",H404809 =  " & Decimal.Parse(H404809.Text).ToString
        strUpdateSql += ",H404909 =  " & Decimal.Parse(H404909.Text).ToString
        strUpdateSql += ",H404609 =  " & Decimal.Parse(H404609.Text).ToString
        strUpdateSql += ",H404709 =  " & Decimal.Parse(H404709.Text).ToString
        ' Matches the H32 run above column for column and in the same order.
        strUpdateSql += ",H4201 =  " & Decimal.Parse(H4201.Text).ToString
        strUpdateSql += ",H4203 =  " & Decimal.Parse(H4203.Text).ToString
        strUpdateSql += ",H4204 =  " & Decimal.Parse(H4204.Text).ToString
        strUpdateSql += ",H4208 =  " & Decimal.Parse(H4208.Text).ToString
        strUpdateSql += ",H4209 =  " & Decimal.Parse(H4209.Text).ToString
        strUpdateSql += ",H4207 =  " & Decimal.Parse(H4207.Text).ToString
        strUpdateSql += ",H4211 =  " & Decimal.Parse(H4211.Text).ToString
        strUpdateSql += ",H4213 =  " & Decimal.Parse(H4213.Text).ToString
        strUpdateSql += ",H4214 =  " & Decimal.Parse(H4214.Text).ToString
        strUpdateSql += ",H4218 =  " & Decimal.Parse(H4218.Text).ToString
        strUpdateSql += ",H4219 =  " & Decimal.Parse(H4219.Text).ToString
        strUpdateSql += ",H4217 =  " & Decimal.Parse(H4217.Text).ToString
        ' Nine H43 columns with no H33 counterpart in this statement; 10 sits between 08 and 07,
        ' and 05 comes after 07 rather than in numeric order.
        strUpdateSql += ",H4301 =  " & Decimal.Parse(H4301.Text).ToString
        strUpdateSql += ",H4303 =  " & Decimal.Parse(H4303.Text).ToString
        strUpdateSql += ",H4304 =  " & Decimal.Parse(H4304.Text).ToString
        strUpdateSql += ",H4308 =  " & Decimal.Parse(H4308.Text).ToString
        strUpdateSql += ",H4310 =  " & Decimal.Parse(H4310.Text).ToString
        strUpdateSql += ",H4307 =  " & Decimal.Parse(H4307.Text).ToString
        strUpdateSql += ",H4305 =  " & Decimal.Parse(H4305.Text).ToString
        strUpdateSql += ",H4309 =  " & Decimal.Parse(H4309.Text).ToString
        strUpdateSql += ",H4311 =  " & Decimal.Parse(H4311.Text).ToString
        ' One 191 column for each leading digit 1 through 5, parsed like every other numeric box.
        strUpdateSql += ",H1191 =  " & Decimal.Parse(H1191.Text).ToString
        strUpdateSql += ",H2191 =  " & Decimal.Parse(H2191.Text).ToString
        strUpdateSql += ",H3191 =  " & Decimal.Parse(H3191.Text).ToString
        strUpdateSql += ",H4191 =  " & Decimal.Parse(H4191.Text).ToString
        strUpdateSql += ",H5191 =  " & Decimal.Parse(H5191.Text).ToString
        ' The H52 and H53 columns close the numeric part; after them only the check column and the
        ' WHERE clause remain.
        strUpdateSql += ",H5241 =  " & Decimal.Parse(H5241.Text).ToString
        strUpdateSql += ",H5252 =  " & Decimal.Parse(H5252.Text).ToString
        strUpdateSql += ",H5244 =  " & Decimal.Parse(H5244.Text).ToString
        strUpdateSql += ",H5211 =  " & Decimal.Parse(H5211.Text).ToString
        strUpdateSql += ",H5272 =  " & Decimal.Parse(H5272.Text).ToString
        strUpdateSql += ",H5214 =  " & Decimal.Parse(H5214.Text).ToString
        strUpdateSql += ",H5301 =  " & Decimal.Parse(H5301.Text).ToString
        strUpdateSql += ",H5302 =  " & Decimal.Parse(H5302.Text).ToString
        strUpdateSql += ",H5303 =  " & Decimal.Parse(H5303.Text).ToString
        strUpdateSql += ",H5311 =  " & Decimal.Parse(H5311.Text).ToString
        strUpdateSql += ",H5312 =  " & Decimal.Parse(H5312.Text).ToString
        strUpdateSql += ",H5313 =  " & Decimal.Parse(H5313.Text).ToString
        ' UPDCHK is set to gupdchk(0), while the WHERE clause requires the stored UPDCHK to equal
        ' gupdchk(2). The update therefore touches only a row that still holds gupdchk(2), and
        ' that row then holds gupdchk(0). If the stored value differs, the statement runs without
        ' error but changes zero rows, which the caller has to detect from the affected-row count.
        ' Both array elements are inserted as they are, without passing through cm.SanitizeSQL.
        strUpdateSql += ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as quoted text, while TCD and HCD take the unquoted ToString of
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so those two must render as plain numbers for the SQL
        ' to parse. The BETWEEN bound 001 is read as the number 1, so together with the equality
        ' on HCD a row is reached only when the value lies from 1 to 299: 150 can match, 300 never
        ' does.
        strUpdateSql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
                        "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & _
                        "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & _
                        "  and   HCD between 001 and 299"
        ' The concurrency condition comes last and the semicolon ends the statement, so nothing
        ' should be appended to the WHERE clause after this point.
        strUpdateSql += " AND UPDCHK = '" & gupdchk(2) & "';"
        ' Every value sits inline as literal text in the returned string, so the caller runs it as
        ' it is, with no parameters to bind.
        Return strUpdateSql

    End Function


End Class
