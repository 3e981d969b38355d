Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Web.UI
Partial Public Class H0703画
    Inherits System.Web.UI.Page

    '内部変数

    Private Function Sql_Update_Set_01() As String

        ' Builds, but does not run, one UPDATE statement for table HENY08031 from the text of this
        ' page's controls, and returns it as a string. Each SET value is read from the control
        ' with the same name as its column. Numeric columns go through Decimal.Parse and are
        ' written without quotes. Text columns are passed through cm.SanitizeSQL and wrapped in
        ' single quotes. The WHERE clause picks the row by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' and also requires the stored UPDCHK to equal gupdchk(1), while the SET list writes
        ' gupdchk(0) into UPDCHK, so all of these page-level values must already be set before
        ' this is called.
        Dim strSQL As String

        '更新用のSQLを返す。
        strSQL = "UPDATE HENY08031 SET "
        ' This first assignment has no leading comma and every later one starts with one, so a
        ' column added above it must take over the comma-less form. Decimal.Parse uses
        ' NumberStyles.Number and the current culture: under a culture with "." as the decimal
        ' point, the text " 1,200.50 " parses to 1200.50 and is written as 1200.50, keeping its
        ' scale. Empty or non-numeric text throws a FormatException, which ends the method before
        ' any string is returned.
        strSQL = strSQL & " H0012 =  " & Decimal.Parse(H0012.Text).ToString
        ' Only H0013 and H0020 turn empty text into SQL null. IIf evaluates both of its branches,
        ' so cm.SanitizeSQL is still called on the empty text even though its result is discarded.
        strSQL = strSQL & ",H0013 = " & IIf(H0013.Text = "", "null", "'" & cm.SanitizeSQL(H0013.Text) & "'")
        ' H0016 and H0023 are parsed like H0012. Numeric columns have no null case, so an empty
        ' box throws here instead of writing null.
        strSQL = strSQL & ",H0016 =  " & Decimal.Parse(H0016.Text).ToString
        strSQL = strSQL & ",H0020 = " & IIf(H0020.Text = "", "null", "'" & cm.SanitizeSQL(H0020.Text) & "'")
        strSQL = strSQL & ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        ' H1021, H1023, H1031 and H1033 are four plain numeric columns. Each needs parseable text,
        ' because nothing here substitutes a default value.
        strSQL = strSQL & ",H1021 =  " & Decimal.Parse(H1021.Text).ToString
        strSQL = strSQL & ",H1023 =  " & Decimal.Parse(H1023.Text).ToString
        strSQL = strSQL & ",H1031 =  " & Decimal.Parse(H1031.Text).ToString
        strSQL = strSQL & ",H1033 =  " & Decimal.Parse(H1033.Text).ToString
        ' Unlike H0013, the H1040nn text columns are always quoted, so empty text is stored as an
        ' empty string rather than as null.
        strSQL = strSQL & ",H104001 = '" & cm.SanitizeSQL(H104001.Text) & "'"
        ' From here a block of eight columns repeats for suffixes 01 through 09, giving 9 × 8 = 72
        ' assignments. Each block has H1040nn as quoted text, then H1041nn, H1043nn, H1044nn,
        ' H1048nn, H1049nn, H1046nn and H1047nn as numbers, in that order. The order inside a
        ' block is not ascending, because 48 and 49 come before 46 and 47.
        strSQL = strSQL & ",H104101 =  " & Decimal.Parse(H104101.Text).ToString
        strSQL = strSQL & ",H104301 =  " & Decimal.Parse(H104301.Text).ToString
        strSQL = strSQL & ",H104401 =  " & Decimal.Parse(H104401.Text).ToString
        strSQL = strSQL & ",H104801 =  " & Decimal.Parse(H104801.Text).ToString
        strSQL = strSQL & ",H104901 =  " & Decimal.Parse(H104901.Text).ToString
        strSQL = strSQL & ",H104601 =  " & Decimal.Parse(H104601.Text).ToString
        strSQL = strSQL & ",H104701 =  " & Decimal.Parse(H104701.Text).ToString
        ' The second block keeps the same layout as suffix 01, with every control name and column
        ' name carrying the suffix 02.
        strSQL = strSQL & ",H104002 = '" & cm.SanitizeSQL(H104002.Text) & "'"
        strSQL = strSQL & ",H104102 =  " & Decimal.Parse(H104102.Text).ToString
        strSQL = strSQL & ",H104302 =  " & Decimal.Parse(H104302.Text).ToString
        strSQL = strSQL & ",H104402 =  " & Decimal.Parse(H104402.Text).ToString
        strSQL = strSQL & ",H104802 =  " & Decimal.Parse(H104802.Text).ToString
        strSQL = strSQL & ",H104902 =  " & Decimal.Parse(H104902.Text).ToString
        strSQL = strSQL & ",H104602 =  " & Decimal.Parse(H104602.Text).ToString
        strSQL = strSQL & ",H104702 =  " & Decimal.Parse(H104702.Text).ToString
        strSQL = strSQL & ",H104003 = '" & cm.SanitizeSQL(H104003.Text) & "'"
        strSQL = strSQL & ",H104103 =  " & Decimal.Parse(H104103.Text).ToString
        strSQL = strSQL & ",H104303 =  " & Decimal.Parse(H104303.Text).ToString
        strSQL = strSQL & ",H104403 =  " & Decimal.Parse(H104403.Text).ToString
        strSQL = strSQL & ",H104803 =  " & Decimal.Parse(H104803.Text).ToString
        strSQL = strSQL & ",H104903 =  " & Decimal.Parse(H104903.Text).ToString
        strSQL = strSQL & ",H104603 =  " & Decimal.Parse(H104603.Text).ToString
        strSQL = strSQL & ",H104703 =  " & Decimal.Parse(H104703.Text).ToString
        strSQL = strSQL & ",H104004 = '" & cm.SanitizeSQL(H104004.Text) & "'"
        strSQL = strSQL & ",H104104 =  " & Decimal.Parse(H104104.Text).ToString
        strSQL = strSQL & ",H104304 =  " & Decimal.Parse(H104304.Text).ToString
        strSQL = strSQL & ",H104404 =  " & Decimal.Parse(H104404.Text).ToString
        strSQL = strSQL & ",H104804 =  " & Decimal.Parse(H104804.Text).ToString
        strSQL = strSQL & ",H104904 =  " & Decimal.Parse(H104904.Text).ToString
        strSQL = strSQL & ",H104604 =  " & Decimal.Parse(H104604.Text).ToString
        strSQL = strSQL & ",H104704 =  " & Decimal.Parse(H104704.Text).ToString
        strSQL = strSQL & ",H104005 = '" & cm.SanitizeSQL(H104005.Text) & "'"
        strSQL = strSQL & ",H104105 =  " & Decimal.Parse(H104105.Text).ToString
        strSQL = strSQL & ",H104305 =  " & Decimal.Parse(H104305.Text).ToString
        strSQL = strSQL & ",H104405 =  " & Decimal.Parse(H104405.Text).ToString
        strSQL = strSQL & ",H104805 =  " & Decimal.Parse(H104805.Text).ToString
        strSQL = strSQL & ",H104905 =  " & Decimal.Parse(H104905.Text).ToString
        strSQL = strSQL & ",H104605 =  " & Decimal.Parse(H104605.Text).ToString
        strSQL = strSQL & ",H104705 =  " & Decimal.Parse(H104705.Text).ToString
        strSQL = strSQL & ",H104006 = '" & cm.SanitizeSQL(H104006.Text) & "'"
        strSQL = strSQL & ",H104106 =  " & Decimal.Parse(H104106.Text).ToString
        strSQL = strSQL & ",H104306 =  " & Decimal.Parse(H104306.Text).ToString
        strSQL = strSQL & ",H104406 =  " & Decimal.Parse(H104406.Text).ToString
        strSQL = strSQL & ",H104806 =  " & Decimal.Parse(H104806.Text).ToString
        strSQL = strSQL & ",H104906 =  " & Decimal.Parse(H104906.Text).ToString
        strSQL = strSQL & ",H104606 =  " & Decimal.Parse(H104606.Text).ToString
        strSQL = strSQL & ",H104706 =  " & Decimal.Parse(H104706.Text).ToString
        strSQL = strSQL & ",H104007 = '" & cm.SanitizeSQL(H104007.Text) & "'"
        strSQL = strSQL & ",H104107 =  " & Decimal.Parse(H104107.Text).ToString
        strSQL = strSQL & ",H104307 =  " & Decimal.Parse(H104307.Text).ToString
        strSQL = strSQL & ",H104407 =  " & Decimal.Parse(H104407.Text).ToString
        strSQL = strSQL & ",H104807 =  " & Decimal.Parse(H104807.Text).ToString
        strSQL = strSQL & ",H104907 =  " & Decimal.Parse(H104907.Text).ToString
        strSQL = strSQL & ",H104607 =  " & Decimal.Parse(H104607.Text).ToString
        strSQL = strSQL & ",H104707 =  " & Decimal.Parse(H104707.Text).ToString
        strSQL = strSQL & ",H104008 = '" & cm.SanitizeSQL(H104008.Text) & "'"
        strSQL = strSQL & ",H104108 =  " & Decimal.Parse(H104108.Text).ToString
        strSQL = strSQL & ",H104308 =  " & Decimal.Parse(H104308.Text).ToString
        strSQL = strSQL & ",H104408 =  " & Decimal.Parse(H104408.Text).ToString
        strSQL = strSQL & ",H104808 =  " & Decimal.Parse(H104808.Text).ToString
        strSQL = strSQL & ",H104908 =  " & Decimal.Parse(H104908.Text).ToString
        strSQL = strSQL & ",H104608 =  " & Decimal.Parse(H104608.Text).ToString
        strSQL = strSQL & ",H104708 =  " & Decimal.Parse(H104708.Text).ToString
        ' This is the ninth and last H1 block. Nothing loops over the suffixes, so a tenth block
        ' would need its own eight lines here.
        strSQL = strSQL & ",H104009 = '" & cm.SanitizeSQL(H104009.Text) & "'"
        strSQL = strSQL & ",H104109 =  " & Decimal.Parse(H104109.Text).ToString
        strSQL = strSQL & ",H104309 =  " & Decimal.Parse(H104309.Text).ToString
        strSQL = strSQL & ",H104409 =  " & Decimal.Parse(H104409.Text).ToString
        strSQL = strSQL & ",H104809 =  " & Decimal.Parse(H104809.Text).ToString
        strSQL = strSQL & ",H104909 =  " & Decimal.Parse(H104909.Text).ToString
        strSQL = strSQL & ",H104609 =  " & Decimal.Parse(H104609.Text).ToString
        strSQL = strSQL & ",H104709 =  " & Decimal.Parse(H104709.Text).ToString
        ' H1171 to H1179 and H1181 to H1189 are twelve numeric columns. Within each group of six
        ' they are written in the order 1, 3, 4, 8, 9, 7.
        strSQL = strSQL & ",H1171 =  " & Decimal.Parse(H1171.Text).ToString
        strSQL = strSQL & ",H1173 =  " & Decimal.Parse(H1173.Text).ToString
        strSQL = strSQL & ",H1174 =  " & Decimal.Parse(H1174.Text).ToString
        strSQL = strSQL & ",H1178 =  " & Decimal.Parse(H1178.Text).ToString
        strSQL = strSQL & ",H1179 =  " & Decimal.Parse(H1179.Text).ToString
        strSQL = strSQL & ",H1177 =  " & Decimal.Parse(H1177.Text).ToString
        strSQL = strSQL & ",H1181 =  " & Decimal.Parse(H1181.Text).ToString
        strSQL = strSQL & ",H1183 =  " & Decimal.Parse(H1183.Text).ToString
        strSQL = strSQL & ",H1184 =  " & Decimal.Parse(H1184.Text).ToString
        strSQL = strSQL & ",H1188 =  " & Decimal.Parse(H1188.Text).ToString
        strSQL = strSQL & ",H1189 =  " & Decimal.Parse(H1189.Text).ToString
        strSQL = strSQL & ",H1187 =  " & Decimal.Parse(H1187.Text).ToString
        ' The H2 group mirrors the H1 group column for column. It has four numeric columns, then
        ' nine eight-column blocks with suffixes 01 to 09, then twelve numeric columns, each read
        ' from the control of the same name.
        strSQL = strSQL & ",H2021 =  " & Decimal.Parse(H2021.Text).ToString
        strSQL = strSQL & ",H2023 =  " & Decimal.Parse(H2023.Text).ToString
        strSQL = strSQL & ",H2031 =  " & Decimal.Parse(H2031.Text).ToString
        strSQL = strSQL & ",H2033 =  " & Decimal.Parse(H2033.Text).ToString
        ' As with H104001, the text columns in the H2 blocks are always quoted and are never
        ' written as null.
        strSQL = strSQL & ",H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'"
        strSQL = strSQL & ",H204101 =  " & Decimal.Parse(H204101.Text).ToString
        strSQL = strSQL & ",H204301 =  " & Decimal.Parse(H204301.Text).ToString
        strSQL = strSQL & ",H204401 =  " & Decimal.Parse(H204401.Text).ToString
        strSQL = strSQL & ",H204801 =  " & Decimal.Parse(H204801.Text).ToString
        strSQL = strSQL & ",H204901 =  " & Decimal.Parse(H204901.Text).ToString
        strSQL = strSQL & ",H204601 =  " & Decimal.Parse(H204601.Text).ToString
        strSQL = strSQL & ",H204701 =  " & Decimal.Parse(H204701.Text).ToString
        strSQL = strSQL & ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'"
        strSQL = strSQL & ",H204102 =  " & Decimal.Parse(H204102.Text).ToString
        strSQL = strSQL & ",H204302 =  " & Decimal.Parse(H204302.Text).ToString
        strSQL = strSQL & ",H204402 =  " & Decimal.Parse(H204402.Text).ToString
        strSQL = strSQL & ",H204802 =  " & Decimal.Parse(H204802.Text).ToString
        strSQL = strSQL & ",H204902 =  " & Decimal.Parse(H204902.Text).ToString
        strSQL = strSQL & ",H204602 =  " & Decimal.Parse(H204602.Text).ToString
        strSQL = strSQL & ",H204702 =  " & Decimal.Parse(H204702.Text).ToString
        strSQL = strSQL & ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'"
        strSQL = strSQL & ",H204103 =  " & Decimal.Parse(H204103.Text).ToString
        strSQL = strSQL & ",H204303 =  " & Decimal.Parse(H204303.Text).ToString
        strSQL = strSQL & ",H204403 =  " & Decimal.Parse(H204403.Text).ToString
        strSQL = strSQL & ",H204803 =  " & Decimal.Parse(H204803.Text).ToString
        strSQL = strSQL & ",H204903 =  " & Decimal.Parse(H204903.Text).ToString
        strSQL = strSQL & ",H204603 =  " & Decimal.Parse(H204603.Text).ToString
        strSQL = strSQL & ",H204703 =  " & Decimal.Parse(H204703.Text).ToString
        strSQL = strSQL & ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'"
        strSQL = strSQL & ",H204104 =  " & Decimal.Parse(H204104.Text).ToString
        strSQL = strSQL & ",H204304 =  " & Decimal.Parse(H204304.Text).ToString
        strSQL = strSQL & ",H204404 =  " & Decimal.Parse(H204404.Text).ToString
        strSQL = strSQL & ",H204804 =  " & Decimal.Parse(H204804.Text).ToString
        strSQL = strSQL & ",H204904 =  " & Decimal.Parse(H204904.Text).ToString
        strSQL = strSQL & ",H204604 =  " & Decimal.Parse(H204604.Text).ToString
        strSQL = strSQL & ",H204704 =  " & Decimal.Parse(H204704.Text).ToString
        strSQL = strSQL & ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'"
        strSQL = strSQL & ",H204105 =  " & Decimal.Parse(H204105.Text).ToString
        strSQL = strSQL & ",H204305 =  " & Decimal.Parse(H204305.Text).ToString
        strSQL = strSQL & ",H204405 =  " & Decimal.Parse(H204405.Text).ToString
        strSQL = strSQL & ",H204805 =  " & Decimal.Parse(H204805.Text).ToString
        strSQL = strSQL & ",H204905 =  " & Decimal.Parse(H204905.Text).ToString
        strSQL = strSQL & ",H204605 =  " & Decimal.Parse(H204605.Text).ToString
        strSQL = strSQL & ",H204705 =  " & Decimal.Parse(H204705.Text).ToString
        strSQL = strSQL & ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'"
        strSQL = strSQL & ",H204106 =  " & Decimal.Parse(H204106.Text).ToString
        strSQL = strSQL & ",H204306 =  " & Decimal.Parse(H204306.Text).ToString
        strSQL = strSQL & ",H204406 =  " & Decimal.Parse(H204406.Text).ToString
        strSQL = strSQL & ",H204806 =  " & Decimal.Parse(H204806.Text).ToString
        strSQL = strSQL & ",H204906 =  " & Decimal.Parse(H204906.Text).ToString
        strSQL = strSQL & ",H204606 =  " & Decimal.Parse(H204606.Text).ToString
        strSQL = strSQL & ",H204706 =  " & Decimal.Parse(H204706.Text).ToString
        strSQL = strSQL & ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'"
        strSQL = strSQL & ",H204107 =  " & Decimal.Parse(H204107.Text).ToString
        strSQL = strSQL & ",H204307 =  " & Decimal.Parse(H204307.Text).ToString
        strSQL = strSQL & ",H204407 =  " & Decimal.Parse(H204407.Text).ToString
        strSQL = strSQL & ",H204807 =  " & Decimal.Parse(H204807.Text).ToString
        strSQL = strSQL & ",H204907 =  " & Decimal.Parse(H204907.Text).ToString
        strSQL = strSQL & ",H204607 =  " & Decimal.Parse(H204607.Text).ToString
        strSQL = strSQL & ",H204707 =  " & Decimal.Parse(H204707.Text).ToString
        strSQL = strSQL & ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'"
        strSQL = strSQL & ",H204108 =  " & Decimal.Parse(H204108.Text).ToString
        strSQL = strSQL & ",H204308 =  " & Decimal.Parse(H204308.Text).ToString
        strSQL = strSQL & ",H204408 =  " & Decimal.Parse(H204408.Text).ToString
        strSQL = strSQL & ",H204808 =  " & Decimal.Parse(H204808.Text).ToString
        strSQL = strSQL & ",H204908 =  " & Decimal.Parse(H204908.Text).ToString
        strSQL = strSQL & ",H204608 =  " & Decimal.Parse(H204608.Text).ToString
        strSQL = strSQL & ",H204708 =  " & Decimal.Parse(H204708.Text).ToString
        ' This is the last H2 block, matching H104009 through H104709 in layout.
        strSQL = strSQL & ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'"
        strSQL = strSQL & ",H204109 =  " & Decimal.Parse(H204109.Text).ToString
        strSQL = strSQL & ",H204309 =  " & Decimal.Parse(H204309.Text).ToString
        strSQL = strSQL & ",H204409 =  " & Decimal.Parse(H204409.Text).ToString
        strSQL = strSQL & ",H204809 =  " & Decimal.Parse(H204809.Text).ToString
        strSQL = strSQL & ",H204909 =  " & Decimal.Parse(H204909.Text).ToString
        strSQL = strSQL & ",H204609 =  " & Decimal.Parse(H204609.Text).ToString
        strSQL = strSQL & ",H204709 =  " & Decimal.Parse(H204709.Text).ToString
        ' These are the final twelve numeric columns. If any of them fails to parse, the exception
        ' discards everything built so far, so a partial statement is never returned.
        strSQL = strSQL & ",H2171 =  " & Decimal.Parse(H2171.Text).ToString
        strSQL = strSQL & ",H2173 =  " & Decimal.Parse(H2173.Text).ToString
        strSQL = strSQL & ",H2174 =  " & Decimal.Parse(H2174.Text).ToString
        strSQL = strSQL & ",H2178 =  " & Decimal.Parse(H2178.Text).ToString
        strSQL = strSQL & ",H2179 =  " & Decimal.Parse(H2179.Text).ToString
        strSQL = strSQL & ",H2177 =  " & Decimal.Parse(H2177.Text).ToString
        strSQL = strSQL & ",H2181 =  " & Decimal.Parse(H2181.Text).ToString
        strSQL = strSQL & ",H2183 =  " & Decimal.Parse(H2183.Text).ToString
        strSQL = strSQL & ",H2184 =  " & Decimal.Parse(H2184.Text).ToString
        strSQL = strSQL & ",H2188 =  " & Decimal.Parse(H2188.Text).ToString
        strSQL = strSQL & ",H2189 =  " & Decimal.Parse(H2189.Text).ToString
        strSQL = strSQL & ",H2187 =  " & Decimal.Parse(H2187.Text).ToString

        ' gupdchk(0) is the new check value stored by this update, and gupdchk(1) below is the
        ' value the row must still hold; both are placed inside quotes as they stand. If UPDCHK in
        ' the row no longer equals gupdchk(1), the WHERE clause matches no row and the statement
        ' changes nothing.
        strSQL = strSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as quoted text, while TCD and HCD are written bare from ToString, so
        ' those two values must render as plain numbers. The leading spaces on each piece keep the
        ' keywords apart from the previous value. BETWEEN includes both ends: with gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' equal to 300 or 887 the row can match, but with 299 or 888 no row is updated.
        strSQL = strSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                 & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                 & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                 & "  and   HCD between 300 and 887"
        ' The statement ends with a semicolon, so any text appended after the returned string
        ' starts a new statement rather than extending this WHERE clause.
        strSQL = strSQL & " AND UPDCHK = '" & gupdchk(1) & "';"

        ' Assigning to the function name sets the return value. The method only builds text and
        ' opens no connection or command.
        Sql_Update_Set_01 = strSQL

    End Function
End Class
