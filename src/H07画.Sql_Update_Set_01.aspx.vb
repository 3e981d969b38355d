Imports System.Data.SqlClient
Imports Proc_ComFuncS

Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one SQL UPDATE statement for table HENY08001 from the page's text boxes and returns
    ''' it as a string without running it. Numeric columns go through Decimal.Parse, and text
    ''' columns go through cm.SanitizeSQL inside single quotes. The WHERE clause picks the row by
    ''' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and also tests UPDCHK, so the page-level gupdchk
    ''' array must already hold both of its values before this is called. The method keeps no state
    ''' of its own; every value is read from controls and fields at call time.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' The statement grows by plain string concatenation, one SET item per step, so the column
        ' order in the SQL text follows the order of these lines; no command parameters are
        ' involved.
        Dim Sql_Update As String

        ' The first SET item below has no leading comma and every later item starts with one, so
        ' moving or removing the first item means adjusting the commas to keep the statement
        ' valid.
        Sql_Update = "UPDATE HENY08001 SET "

        ' Decimal.Parse uses the current culture and throws on empty or non-numeric text, so any
        ' blank numeric box stops the whole build with an exception and no string is returned.
        ' Decimal keeps the scale as typed: "12.50" becomes "H0012 =  12.50". ToString also
        ' formats with the current culture.
        Sql_Update += " H0012 =  " & Decimal.Parse(H0012.Text).ToString()

        ' This is the only column that turns an empty box into SQL null. IIf evaluates both
        ' branches, so cm.SanitizeSQL runs even when the box is empty. For the text abc the item
        ' reads ",H0013 = 'abc'".
        Sql_Update += ",H0013 = " & IIf(H0013.Text = "", "null", "'" & cm.SanitizeSQL(H0013.Text) & "'")

        Sql_Update += ",H0016 =  " & Decimal.Parse(H0016.Text).ToString()

        Sql_Update += ",H1021 =  " & Decimal.Parse(H1021.Text).ToString()

        Sql_Update += ",H1022 =  " & Decimal.Parse(H1022.Text).ToString()

        Sql_Update += ",H1023 =  " & Decimal.Parse(H1023.Text).ToString()

        Sql_Update += ",H1031 =  " & Decimal.Parse(H1031.Text).ToString()

        Sql_Update += ",H1032 =  " & Decimal.Parse(H1032.Text).ToString()

        Sql_Update += ",H1033 =  " & Decimal.Parse(H1033.Text).ToString()

        ' Fifteen blocks follow, with suffixes 01 to 15. Each block has one quoted text column,
        ' H1040 plus the suffix, followed by eight numeric columns in the order 41, 42, 43, 44,
        ' 48, 49, 46, 47. Unlike H0013, an empty box here is written as two quotes with nothing
        ' between them, not as null.
        Sql_Update += ",H104001 = '" & cm.SanitizeSQL(H104001.Text) & "'"

        ' Every numeric column in a block shares the two-digit suffix of that block's text column;
        ' for example, H104101 belongs with H104001. Adding a block means adding nine controls and
        ' nine items, all with the new suffix.
        Sql_Update += ",H104101 =  " & Decimal.Parse(H104101.Text).ToString()

        Sql_Update += ",H104201 =  " & Decimal.Parse(H104201.Text).ToString()

        Sql_Update += ",H104301 =  " & Decimal.Parse(H104301.Text).ToString()

        Sql_Update += ",H104401 =  " & Decimal.Parse(H104401.Text).ToString()

        Sql_Update += ",H104801 =  " & Decimal.Parse(H104801.Text).ToString()

        Sql_Update += ",H104901 =  " & Decimal.Parse(H104901.Text).ToString()

        Sql_Update += ",H104601 =  " & Decimal.Parse(H104601.Text).ToString()

        Sql_Update += ",H104701 =  " & Decimal.Parse(H104701.Text).ToString()

        Sql_Update += ",H104002 = '" & cm.SanitizeSQL(H104002.Text) & "'"

        Sql_Update += ",H104102 =  " & Decimal.Parse(H104102.Text).ToString()

        Sql_Update += ",H104202 =  " & Decimal.Parse(H104202.Text).ToString()

        Sql_Update += ",H104302 =  " & Decimal.Parse(H104302.Text).ToString()

        Sql_Update += ",H104402 =  " & Decimal.Parse(H104402.Text).ToString()

        Sql_Update += ",H104802 =  " & Decimal.Parse(H104802.Text).ToString()

        Sql_Update += ",H104902 =  " & Decimal.Parse(H104902.Text).ToString()

        Sql_Update += ",H104602 =  " & Decimal.Parse(H104602.Text).ToString()

        Sql_Update += ",H104702 =  " & Decimal.Parse(H104702.Text).ToString()

        Sql_Update += ",H104003 = '" & cm.SanitizeSQL(H104003.Text) & "'"

        Sql_Update += ",H104103 =  " & Decimal.Parse(H104103.Text).ToString()

        Sql_Update += ",H104203 =  " & Decimal.Parse(H104203.Text).ToString()

        Sql_Update += ",H104303 =  " & Decimal.Parse(H104303.Text).ToString()

        Sql_Update += ",H104403 =  " & Decimal.Parse(H104403.Text).ToString()

        Sql_Update += ",H104803 =  " & Decimal.Parse(H104803.Text).ToString()

        Sql_Update += ",H104903 =  " & Decimal.Parse(H104903.Text).ToString()

        Sql_Update += ",H104603 =  " & Decimal.Parse(H104603.Text).ToString()

        Sql_Update += ",H104703 =  " & Decimal.Parse(H104703.Text).ToString()

        Sql_Update += ",H104004 = '" & cm.SanitizeSQL(H104004.Text) & "'"

        Sql_Update += ",H104104 =  " & Decimal.Parse(H104104.Text).ToString()

        Sql_Update += ",H104204 =  " & Decimal.Parse(H104204.Text).ToString()

        Sql_Update += ",H104304 =  " & Decimal.Parse(H104304.Text).ToString()

        Sql_Update += ",H104404 =  " & Decimal.Parse(H104404.Text).ToString()

        Sql_Update += ",H104804 =  " & Decimal.Parse(H104804.Text).ToString()

        Sql_Update += ",H104904 =  " & Decimal.Parse(H104904.Text).ToString()

        Sql_Update += ",H104604 =  " & Decimal.Parse(H104604.Text).ToString()

        Sql_Update += ",H104704 =  " & Decimal.Parse(H104704.Text).ToString()

        Sql_Update += ",H104005 = '" & cm.SanitizeSQL(H104005.Text) & "'"

        Sql_Update += ",H104105 =  " & Decimal.Parse(H104105.Text).ToString()

        Sql_Update += ",H104205 =  " & Decimal.Parse(H104205.Text).ToString()

        Sql_Update += ",H104305 =  " & Decimal.Parse(H104305.Text).ToString()

        Sql_Update += ",H104405 =  " & Decimal.Parse(H104405.Text).ToString()

        Sql_Update += ",H104805 =  " & Decimal.Parse(H104805.Text).ToString()

        Sql_Update += ",H104905 =  " & Decimal.Parse(H104905.Text).ToString()

        Sql_Update += ",H104605 =  " & Decimal.Parse(H104605.Text).ToString()

        Sql_Update += ",H104705 =  " & Decimal.Parse(H104705.Text).ToString()

        Sql_Update += ",H104006 = '" & cm.SanitizeSQL(H104006.Text) & "'"

        Sql_Update += ",H104106 =  " & Decimal.Parse(H104106.Text).ToString()

        Sql_Update += ",H104206 =  " & Decimal.Parse(H104206.Text).ToString()

        Sql_Update += ",H104306 =  " & Decimal.Parse(H104306.Text).ToString()

        Sql_Update += ",H104406 =  " & Decimal.Parse(H104406.Text).ToString()

        Sql_Update += ",H104806 =  " & Decimal.Parse(H104806.Text).ToString()

        Sql_Update += ",H104906 =  " & Decimal.Parse(H104906.Text).ToString()

        Sql_Update += ",H104606 =  " & Decimal.Parse(H104606.Text).ToString()

        Sql_Update += ",H104706 =  " & Decimal.Parse(H104706.Text).ToString()

        Sql_Update += ",H104007 = '" & cm.SanitizeSQL(H104007.Text) & "'"

        Sql_Update += ",H104107 =  " & Decimal.Parse(H104107.Text).ToString()

        Sql_Update += ",H104207 =  " & Decimal.Parse(H104207.Text).ToString()

        Sql_Update += ",H104307 =  " & Decimal.Parse(H104307.Text).ToString()

        Sql_Update += ",H104407 =  " & Decimal.Parse(H104407.Text).ToString()

        Sql_Update += ",H104807 =  " & Decimal.Parse(H104807.Text).ToString()

        Sql_Update += ",H104907 =  " & Decimal.Parse(H104907.Text).ToString()

        Sql_Update += ",H104607 =  " & Decimal.Parse(H104607.Text).ToString()

        Sql_Update += ",H104707 =  " & Decimal.Parse(H104707.Text).ToString()

        Sql_Update += ",H104008 = '" & cm.SanitizeSQL(H104008.Text) & "'"

        Sql_Update += ",H104108 =  " & Decimal.Parse(H104108.Text).ToString()

        Sql_Update += ",H104208 =  " & Decimal.Parse(H104208.Text).ToString()

        Sql_Update += ",H104308 =  " & Decimal.Parse(H104308.Text).ToString()

        Sql_Update += ",H104408 =  " & Decimal.Parse(H104408.Text).ToString()

        Sql_Update += ",H104808 =  " & Decimal.Parse(H104808.Text).ToString()

        Sql_Update += ",H104908 =  " & Decimal.Parse(H104908.Text).ToString()

        Sql_Update += ",H104608 =  " & Decimal.Parse(H104608.Text).ToString()

        Sql_Update += ",H104708 =  " & Decimal.Parse(H104708.Text).ToString()

        ' The blocks are independent of each other, but the 120 numeric items across all fifteen
        ' blocks must each hold parseable text, because one bad box anywhere aborts the whole
        ' statement.
        Sql_Update += ",H104009 = '" & cm.SanitizeSQL(H104009.Text) & "'"

        Sql_Update += ",H104109 =  " & Decimal.Parse(H104109.Text).ToString()

        Sql_Update += ",H104209 =  " & Decimal.Parse(H104209.Text).ToString()

        Sql_Update += ",H104309 =  " & Decimal.Parse(H104309.Text).ToString()

        Sql_Update += ",H104409 =  " & Decimal.Parse(H104409.Text).ToString()

        Sql_Update += ",H104809 =  " & Decimal.Parse(H104809.Text).ToString()

        Sql_Update += ",H104909 =  " & Decimal.Parse(H104909.Text).ToString()

        Sql_Update += ",H104609 =  " & Decimal.Parse(H104609.Text).ToString()

        Sql_Update += ",H104709 =  " & Decimal.Parse(H104709.Text).ToString()

        Sql_Update += ",H104010 = '" & cm.SanitizeSQL(H104010.Text) & "'"

        Sql_Update += ",H104110 =  " & Decimal.Parse(H104110.Text).ToString()

        Sql_Update += ",H104210 =  " & Decimal.Parse(H104210.Text).ToString()

        Sql_Update += ",H104310 =  " & Decimal.Parse(H104310.Text).ToString()

        Sql_Update += ",H104410 =  " & Decimal.Parse(H104410.Text).ToString()

        Sql_Update += ",H104810 =  " & Decimal.Parse(H104810.Text).ToString()

        Sql_Update += ",H104910 =  " & Decimal.Parse(H104910.Text).ToString()

        Sql_Update += ",H104610 =  " & Decimal.Parse(H104610.Text).ToString()

        Sql_Update += ",H104710 =  " & Decimal.Parse(H104710.Text).ToString()

        Sql_Update += ",H104011 = '" & cm.SanitizeSQL(H104011.Text) & "'"

        Sql_Update += ",H104111 =  " & Decimal.Parse(H104111.Text).ToString()

        Sql_Update += ",H104211 =  " & Decimal.Parse(H104211.Text).ToString()

        Sql_Update += ",H104311 =  " & Decimal.Parse(H104311.Text).ToString()

        Sql_Update += ",H104411 =  " & Decimal.Parse(H104411.Text).ToString()

        Sql_Update += ",H104811 =  " & Decimal.Parse(H104811.Text).ToString()

        Sql_Update += ",H104911 =  " & Decimal.Parse(H104911.Text).ToString()

        Sql_Update += ",H104611 =  " & Decimal.Parse(H104611.Text).ToString()

        Sql_Update += ",H104711 =  " & Decimal.Parse(H104711.Text).ToString()

        Sql_Update += ",H104012 = '" & cm.SanitizeSQL(H104012.Text) & "'"

        Sql_Update += ",H104112 =  " & Decimal.Parse(H104112.Text).ToString()

        Sql_Update += ",H104212 =  " & Decimal.Parse(H104212.Text).ToString()

        Sql_Update += ",H104312 =  " & Decimal.Parse(H104312.Text).ToString()

        Sql_Update += ",H104412 =  " & Decimal.Parse(H104412.Text).ToString()

        Sql_Update += ",H104812 =  " & Decimal.Parse(H104812.Text).ToString()

        Sql_Update += ",H104912 =  " & Decimal.Parse(H104912.Text).ToString()

        Sql_Update += ",H104612 =  " & Decimal.Parse(H104612.Text).ToString()

        Sql_Update += ",H104712 =  " & Decimal.Parse(H104712.Text).ToString()

        Sql_Update += ",H104013 = '" & cm.SanitizeSQL(H104013.Text) & "'"

        Sql_Update += ",H104113 =  " & Decimal.Parse(H104113.Text).ToString()

        Sql_Update += ",H104213 =  " & Decimal.Parse(H104213.Text).ToString()

        Sql_Update += ",H104313 =  " & Decimal.Parse(H104313.Text).ToString()

        Sql_Update += ",H104413 =  " & Decimal.Parse(H104413.Text).ToString()

        Sql_Update += ",H104813 =  " & Decimal.Parse(H104813.Text).ToString()

        Sql_Update += ",H104913 =  " & Decimal.Parse(H104913.Text).ToString()

        Sql_Update += ",H104613 =  " & Decimal.Parse(H104613.Text).ToString()

        Sql_Update += ",H104713 =  " & Decimal.Parse(H104713.Text).ToString()

        Sql_Update += ",H104014 = '" & cm.SanitizeSQL(H104014.Text) & "'"

        Sql_Update += ",H104114 =  " & Decimal.Parse(H104114.Text).ToString()

        Sql_Update += ",H104214 =  " & Decimal.Parse(H104214.Text).ToString()

        Sql_Update += ",H104314 =  " & Decimal.Parse(H104314.Text).ToString()

        Sql_Update += ",H104414 =  " & Decimal.Parse(H104414.Text).ToString()

        Sql_Update += ",H104814 =  " & Decimal.Parse(H104814.Text).ToString()

        Sql_Update += ",H104914 =  " & Decimal.Parse(H104914.Text).ToString()

        Sql_Update += ",H104614 =  " & Decimal.Parse(H104614.Text).ToString()

        Sql_Update += ",H104714 =  " & Decimal.Parse(H104714.Text).ToString()

        ' This is the fifteenth and last block. After it the statement moves on to the H12
        ' columns, whose order is 01, 03, 04, 08, 09, 07, then 11, 13, 14, 18, 19, 17, which
        ' mirrors the non-sequential order used inside each block.
        Sql_Update += ",H104015 = '" & cm.SanitizeSQL(H104015.Text) & "'"

        Sql_Update += ",H104115 =  " & Decimal.Parse(H104115.Text).ToString()

        Sql_Update += ",H104215 =  " & Decimal.Parse(H104215.Text).ToString()

        Sql_Update += ",H104315 =  " & Decimal.Parse(H104315.Text).ToString()

        Sql_Update += ",H104415 =  " & Decimal.Parse(H104415.Text).ToString()

        Sql_Update += ",H104815 =  " & Decimal.Parse(H104815.Text).ToString()

        Sql_Update += ",H104915 =  " & Decimal.Parse(H104915.Text).ToString()

        Sql_Update += ",H104615 =  " & Decimal.Parse(H104615.Text).ToString()

        Sql_Update += ",H104715 =  " & Decimal.Parse(H104715.Text).ToString()

        ' These twelve numeric columns follow the same parse rules as above: each must hold
        ' decimal text in the current culture, or the build throws.
        Sql_Update += ",H1201 =  " & Decimal.Parse(H1201.Text).ToString()

        Sql_Update += ",H1203 =  " & Decimal.Parse(H1203.Text).ToString()

        Sql_Update += ",H1204 =  " & Decimal.Parse(H1204.Text).ToString()

        Sql_Update += ",H1208 =  " & Decimal.Parse(H1208.Text).ToString()

        Sql_Update += ",H1209 =  " & Decimal.Parse(H1209.Text).ToString()

        Sql_Update += ",H1207 =  " & Decimal.Parse(H1207.Text).ToString()

        Sql_Update += ",H1211 =  " & Decimal.Parse(H1211.Text).ToString()

        Sql_Update += ",H1213 =  " & Decimal.Parse(H1213.Text).ToString()

        Sql_Update += ",H1214 =  " & Decimal.Parse(H1214.Text).ToString()

        Sql_Update += ",H1218 =  " & Decimal.Parse(H1218.Text).ToString()

        Sql_Update += ",H1219 =  " & Decimal.Parse(H1219.Text).ToString()

        Sql_Update += ",H1217 =  " & Decimal.Parse(H1217.Text).ToString()

        ' gupdchk(0) becomes the row's new UPDCHK value, and gupdchk(1) is matched in the WHERE
        ' clause below. Together they mean the row changes only when its stored UPDCHK still
        ' equals gupdchk(1), and afterwards it holds gupdchk(0). Both values are placed between
        ' quotes without going through cm.SanitizeSQL.
        Sql_Update += ",UPDCHK = '" & gupdchk(0) & "'"

        ' NENDO is compared as quoted text, while TCD and HCD are compared as numbers produced by
        ' ToString. The literals 001 and 299 are numeric, so the leading zeros carry no meaning
        ' and the check is HCD from 1 to 299 inclusive. An HCD outside that range matches no row,
        ' so the statement changes nothing even when the other keys match.
        Sql_Update += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 001 and 299"
        ' If UPDCHK has already been replaced since gupdchk(1) was read, this condition fails and
        ' zero rows are updated. The statement itself raises no error in that case, so the
        ' affected row count is the only sign. The trailing semicolon ends the statement.
        Sql_Update += " AND UPDCHK = '" & gupdchk(1) & "';"

        ' The returned string is one complete UPDATE statement; this method sends nothing to the
        ' database.
        Return Sql_Update
    End Function
End Class
