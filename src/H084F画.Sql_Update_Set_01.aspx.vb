Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class H084F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one batch of 36 UPDATE statements on HENY09F41, one for each DIV value from 1 to 36
    ''' in that order, and returns the text without running it. Each block reads only the controls
    ''' whose two-digit suffix matches its DIV, so H001105 and 入力05 feed the DIV = 5 row. No row is
    ''' inserted here. If no row exists for the key and a DIV, that statement changes nothing and
    ''' raises no error of its own.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' wsql starts as an empty string rather than Nothing, so every & below appends to real
        ' text and the function always returns a String. Each assignment builds a new string from
        ' the old one plus one fragment. The fragments are joined in the order written, and that
        ' order is exactly the order of the SQL text, so lines cannot be moved without breaking
        ' the syntax.
        Dim wsql As String = ""

        ' Only this first block touches UPDCHK, so the change-stamp check for the whole batch
        ' rests on the DIV = 1 row.
        wsql = wsql & "UPDATE HENY09F41 SET "

        ' Only the two text columns, H0010 and H0001, go through cm.SanitizeSQL before being
        ' wrapped in single quotes. The nine amounts rely on decimal.Parse instead: the text of a
        ' parsed decimal holds only digits, an optional minus sign and the culture's decimal
        ' separator.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' decimal.Parse uses NumberStyles.Number and the current culture. It accepts surrounding
        ' spaces, a leading sign and group separators. Under a culture that groups with "," and
        ' uses "." for decimals, " 1,234 " becomes 1234, and "-12.50" stays -12.50 with its
        ' trailing zero kept by ToString. An empty or non-numeric box throws FormatException, and
        ' a value beyond the decimal range throws OverflowException. Either exception leaves the
        ' method, so no partial batch is ever returned. All 324 amount boxes (9 per row, 36 rows)
        ' must therefore hold a number, zero included, before this runs.
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001101.Text).ToString
        ' Every SET item after H0010 starts with a comma, and H0010 starts with a space instead.
        ' The list therefore reads " H0010 = 'a',H0011 =  5,H0012 =  0" with no leading or
        ' trailing comma. A new column needs its own leading comma, and putting one in front of
        ' H0010 would leave a comma right after SET.
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001201.Text).ToString
        ' The nine amount boxes of a block are parsed left to right in column order, H0011 to
        ' H0019. If H001301 is blank, H001101 and H001201 have already parsed, but the exception
        ' stops the function here. Nothing past this point is read, not even the DIV = 2 controls.
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001301.Text).ToString
        ' NumberStyles.Number has no AllowExponent flag, so "1E3" throws FormatException instead
        ' of becoming 1000. It does include AllowTrailingSign, so "12-" parses as -12 and is
        ' written as "-12".
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001401.Text).ToString
        ' Currency symbols and parentheses are not part of NumberStyles.Number, so "(5)" throws
        ' here. Leading zeros are dropped by the parse: "007" becomes 7 and is written as "7".
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001501.Text).ToString
        ' ToString keeps the scale that the text gave the decimal. "0.00" is written as "0.00" and
        ' "3.10" as "3.10", while "3.1" stays "3.1". The statement carries whichever scale the box
        ' held, not one fixed by this code.
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001601.Text).ToString
        ' Each amount is written without quotes, so the database reads it as a numeric literal.
        ' The two spaces after the equals sign are ignored by SQL, giving for example ",H0017 =
        ' 250".
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001701.Text).ToString
        ' Each control name is the column name followed by the DIV as two digits: H001801 is
        ' column H0018 for DIV 1. The same holds for every box in all 36 blocks, so the control
        ' behind any cell can be found from the column and DIV alone.
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001801.Text).ToString
        ' H0019 is the last amount, and the text column H0001 follows it. Each block's SET list is
        ' therefore H0010, H0011 through H0019, then H0001, with UPDCHK or 入力フラグ appended only
        ' where noted.
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001901.Text).ToString
        ' Both text columns are assigned on every row whatever the boxes hold, so the box contents
        ' always replace the stored text. Neither column is skipped when a box is left unchanged.
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' The stamp is replaced with gupdchk(0) only when the row still carries gupdchk(1),
        ' through the condition appended below. A second save that still presents the same old
        ' stamp then matches no DIV = 1 row.
        wsql = wsql & ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as quoted text, while TCD and HCD are compared as bare numbers from
        ' ToString. The range test limits every statement to HCD 1 through 887; 001 is read as the
        ' number 1. If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ lies outside that range, every statement in the batch matches
        ' nothing. This same WHERE text is repeated in all 36 blocks, so a change to the key or
        ' the range has to be made in each one.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' This is the only block where the stamp takes part in the match. The other 35 statements
        ' match on NENDO, TCD, HCD and DIV alone. The + here joins two strings, so it gives the
        ' same result as &.
        wsql = wsql + " AND UPDCHK = '" & gupdchk(1) & "'"
        ' The semicolon ends this statement before the next UPDATE is appended to wsql. Without
        ' it, two UPDATE clauses would run together into one invalid statement.
        wsql = wsql & " AND DIV = 1;"

        ' DIV 2 to 36 set the same nine amounts and two text columns but never UPDCHK. Only the
        ' DIV values that have an 入力 control also set 入力フラグ.
        wsql = wsql & "UPDATE HENY09F41 SET "

        ' Every control name in a block ends in the block's own suffix. A block copied without
        ' renumbering all eleven boxes would write another row's values into this row.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        ' Each block has its own nine parse calls, so the FormatException rule applies box by box.
        ' An unparseable H001502 aborts the whole function even when every DIV = 1 box was valid,
        ' and the statement built for DIV 1 is discarded with the rest.
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001102.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001202.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001302.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001402.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001502.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001602.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001702.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001802.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001902.Text).ToString
        ' H0001 for DIV 2 comes from H000102. No flag assignment follows on this row, so the
        ' closing quote of this value is followed directly by the two spaces that open the WHERE
        ' text.
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' From DIV 2 onward the WHERE has no UPDCHK term. These rows are updated whenever the key
        ' and DIV match, whatever the stamp on the DIV = 1 row holds.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV is written as a bare integer literal. The number after "DIV =" has to match the
        ' control suffix in the same block, for example suffix 02 with DIV = 2.
        wsql = wsql & " AND DIV = 2;"

        ' This statement, like every later one, is appended straight after the previous semicolon
        ' with no space, so the text reads "...AND DIV = 2;UPDATE HENY09F41 SET". The semicolon
        ' alone separates the two statements.
        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 3 shows the plain unflagged form: H0010, nine amounts, H0001, the key condition and
        ' DIV. A row copied from here needs its eleven control suffixes and its DIV literal all
        ' changed together, to the same number.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001103.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001203.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001303.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001403.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001503.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001603.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001703.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001803.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001903.Text).ToString
        ' Whatever cm.SanitizeSQL returns is placed between the quotes exactly as returned. This
        ' function adds no trimming, escaping or length check of its own, so what reaches the SQL
        ' for H0010 and H0001 is decided by that call alone.
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        ' None of gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ is declared or assigned in this function,
        ' so each WHERE fragment uses whatever values they hold when its line runs. With no change
        ' in between, all 36 key conditions come out identical.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' This is the third statement. The literal 3 matches the suffix 03 used by H001003 through
        ' H000103 above.
        wsql = wsql & " AND DIV = 3;"

        ' Put together, a plain block yields text of this shape for DIV 4: "UPDATE HENY09F41 SET
        ' H0010 = 'a',H0011 =  1,...,H0019 =  0,H0001 = 'b'  where NENDO = ... AND DIV = 4;". The
        ' double space after SET comes from the trailing space here plus the leading space of the
        ' H0010 fragment.
        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001104.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001204.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001304.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001404.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001504.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001604.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001704.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001804.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001904.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' After this line wsql holds four complete statements, DIV 1 to 4. Each ends in a
        ' semicolon, and none of them sets 入力フラグ.
        wsql = wsql & " AND DIV = 4;"

        ' From here the blocks follow a repeating cycle of nine DIV values: four without a flag,
        ' then five with one. A DIV is flagged when DIV mod 9 is 5, 6, 7, 8 or 0. For example, 23
        ' mod 9 = 5, so DIV 23 is flagged, while 22 mod 9 = 4, so DIV 22 is not.
        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001105.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001205.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001305.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001405.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001505.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001605.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001705.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001805.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001905.Text).ToString
        ' In flagged blocks H0001 is no longer the last SET item, because the flag assignment
        ' follows it. The quote closing this value is therefore followed by a comma rather than by
        ' the WHERE text.
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        ' 入力フラグ is written only for DIV 5 to 9, 14 to 18, 23 to 27 and 32 to 36. On every other
        ' row the column keeps its stored value. A checked box writes 1 and an unchecked one
        ' writes 0, each as a bare integer literal.
        wsql = wsql & ",入力フラグ = " & If(入力05.Checked = False, 0, 1)
        ' The flag value is a bare digit. The two spaces at the start of this fragment keep it
        ' apart from the keyword, giving ",入力フラグ = 1  where" rather than fusing the digit and the
        ' keyword into "1where".
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV = 5 is the first statement whose SET list includes the flag. It reads twelve
        ' controls, all with the suffix 05.
        wsql = wsql & " AND DIV = 5;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001106.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001206.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001306.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001406.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001506.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001606.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001706.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001806.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001906.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        ' Comparing Checked with False yields 0 when it is False and 1 otherwise. The If operator
        ' returns an Integer here, and & turns it into the text 0 or 1, so no quotes surround it
        ' in the SQL.
        wsql = wsql & ",入力フラグ = " & If(入力06.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV = 6 pairs with 入力06 as well as with the eleven text boxes ending in 06. A flag box
        ' with a different suffix here would set this row's flag from another row's box.
        wsql = wsql & " AND DIV = 6;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001107.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001207.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001307.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001407.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001507.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001607.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001707.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001807.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001907.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        ' Twenty flag boxes are read in the whole batch. Each is read exactly once, by the
        ' statement whose DIV equals its suffix, so 入力07 affects only the DIV = 7 row.
        wsql = wsql & ",入力フラグ = " & If(入力07.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 7;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001108.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001208.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001308.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001408.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001508.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001608.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001708.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001808.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001908.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        ' On this row the SET list ends in ",入力フラグ = 0" or ",入力フラグ = 1" depending only on 入力08.
        ' The stored flag is never read, so the new value does not depend on the old one.
        wsql = wsql & ",入力フラグ = " & If(入力08.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 8;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001109.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001209.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001309.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001409.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001509.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001609.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001709.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001809.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001909.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力09.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 9 closes the first cycle of nine, since 9 mod 9 = 0, the last flagged position. Nine
        ' statements are complete here, five of which set 入力フラグ.
        wsql = wsql & " AND DIV = 9;"

        ' DIV 10 to 13 set no 入力フラグ; the flagged rows resume at DIV 14.
        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 10 is the first two-digit DIV. From here the control suffix and the DIV literal have
        ' the same digits, as with H001010 and DIV = 10. For DIV 1 to 9 the suffix carries a
        ' leading zero that the literal lacks, as with 09 and 9.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001110.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001210.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001310.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001410.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001510.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001610.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001710.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001810.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001910.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        ' 10 mod 9 = 1, so DIV 10 falls in the unflagged part of the cycle. As for DIV 1 to 4,
        ' this WHERE text follows H0001 directly.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 10;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 11 reads H001111 for H0011. Here the suffix happens to equal the column's last two
        ' digits, but that is only a coincidence of numbering: the first five characters of a name
        ' always give the column and the last two the DIV.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001111.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001211.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001311.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001411.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001511.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001611.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001711.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001811.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001911.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' After DIV = 11 wsql holds eleven statements. A failure while building any later block
        ' still discards all of them, because wsql is local and leaves the function only through
        ' the Return at the end.
        wsql = wsql & " AND DIV = 11;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001112.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001212.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001312.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001412.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001512.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001612.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001712.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001812.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001912.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 12;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 13 is the last unflagged row of the second cycle. 13 mod 9 = 4, the final unflagged
        ' position before the flagged run that starts at 14.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001113.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001213.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001313.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001413.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001513.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001613.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001713.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001813.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001913.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 13;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' 14 mod 9 = 5, the first flagged position of the second cycle, so this block again reads
        ' a 入力 box after H0001.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001114.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001214.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001314.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001414.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001514.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001614.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001714.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001814.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001914.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        ' Second run of flagged rows, DIV 14 to 18, each reading the 入力 control with the same
        ' suffix.
        wsql = wsql & ",入力フラグ = " & If(入力14.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV = 14 pairs with 入力14 and with the eleven boxes ending in 14 above.
        wsql = wsql & " AND DIV = 14;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001115.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001215.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001315.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001415.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001515.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001615.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001715.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001815.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001915.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        ' As in every flagged block, the flag item sits after H0001 and before the WHERE text.
        ' Moving it ahead of H0010 would require a comma after it and none before it, because of
        ' how the commas are placed.
        wsql = wsql & ",入力フラグ = " & If(入力15.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 15;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001116.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001216.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001316.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001416.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001516.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001616.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001716.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001816.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001916.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力16.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' Sixteen statements are complete after this line, DIV 1 through 16.
        wsql = wsql & " AND DIV = 16;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001117.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001217.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001317.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001417.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001517.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001617.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001717.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001817.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001917.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力17.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 17;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001118.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001218.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001318.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001418.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001518.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001618.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001718.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001818.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001918.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力18.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 18 ends the second cycle of nine, since 18 mod 9 = 0. Eighteen statements now exist,
        ' ten of which set 入力フラグ.
        wsql = wsql & " AND DIV = 18;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 19 starts the third cycle. 19 mod 9 = 1, so no flag box is read for it.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001119.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001219.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001319.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001419.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001519.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001619.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001719.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001819.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001919.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        ' DIV 19 to 22 are again unflagged, so 入力フラグ on those rows is left as stored.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 19;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001120.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001220.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001320.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001420.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001520.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001620.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001720.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001820.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001920.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 20;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001121.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001221.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001321.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001421.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001521.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001621.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001721.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001821.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001921.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' Twenty-one statements are complete after this line.
        wsql = wsql & " AND DIV = 21;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001122.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001222.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001322.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001422.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001522.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001622.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001722.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001822.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001922.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 22 is the last unflagged row of the third cycle, since 22 mod 9 = 4. Its statement
        ' updates only H0010 through H0019 and H0001.
        wsql = wsql & " AND DIV = 22;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001123.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001223.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001323.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001423.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001523.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001623.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001723.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001823.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001923.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        ' Third run of flagged rows, DIV 23 to 27, reading 入力23 through 入力27.
        wsql = wsql & ",入力フラグ = " & If(入力23.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 23 is the first flagged statement of the third cycle, since 23 mod 9 = 5.
        wsql = wsql & " AND DIV = 23;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001124.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001224.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001324.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001424.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001524.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001624.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001724.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001824.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001924.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        ' 入力24 replaces the stored flag on the DIV = 24 row even when the box state is unchanged
        ' on the page, because flagged rows assign the flag unconditionally.
        wsql = wsql & ",入力フラグ = " & If(入力24.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 24;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001125.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001225.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001325.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001425.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001525.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001625.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001725.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001825.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001925.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力25.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' Twenty-five statements are complete here.
        wsql = wsql & " AND DIV = 25;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001126.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001226.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001326.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001426.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001526.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001626.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001726.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001826.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001926.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力26.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 26;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001127.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001227.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001327.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001427.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001527.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001627.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001727.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001827.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001927.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力27.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 27 closes the third cycle, since 27 mod 9 = 0. Twenty-seven statements are now
        ' complete, fifteen of which set a flag.
        wsql = wsql & " AND DIV = 27;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 28 opens the fourth and last cycle of nine. 28 mod 9 = 1, so it is unflagged.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001128.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001228.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001328.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001428.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001528.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001628.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001728.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001828.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001928.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        ' DIV 28 to 31 carry no flag assignment, matching DIV 1 to 4, 10 to 13 and 19 to 22.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 28;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001129.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001229.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001329.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001429.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001529.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001629.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001729.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001829.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001929.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV = 29 pairs with the suffix 29 on H001029 through H000129.
        wsql = wsql & " AND DIV = 29;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001130.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001230.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001330.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001430.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001530.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001630.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001730.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001830.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001930.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' Thirty statements are complete after this line. Six remain, DIV 31 to 36.
        wsql = wsql & " AND DIV = 30;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001131.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001231.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001331.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001431.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001531.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001631.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001731.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001831.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001931.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' 31 mod 9 = 4, so this is the last unflagged statement. Every block after it reads a flag
        ' box.
        wsql = wsql & " AND DIV = 31;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' DIV 32 begins the final flagged run, since 32 mod 9 = 5.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001132.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001232.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001332.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001432.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001532.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001632.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001732.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001832.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001932.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        ' Last run of flagged rows, DIV 32 to 36, reading 入力32 through 入力36.
        wsql = wsql & ",入力フラグ = " & If(入力32.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV = 32 has to match 入力32 as well as the eleven boxes ending in 32.
        wsql = wsql & " AND DIV = 32;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001133.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001233.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001333.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001433.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001533.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001633.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001733.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001833.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001933.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力33.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' Thirty-three statements are complete.
        wsql = wsql & " AND DIV = 33;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001134.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001234.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001334.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001434.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001534.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001634.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001734.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001834.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001934.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力34.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wsql = wsql & " AND DIV = 34;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001135.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001235.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001335.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001435.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001535.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001635.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001735.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001835.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001935.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"
        wsql = wsql & ",入力フラグ = " & If(入力35.Checked = False, 0, 1)
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' DIV 35 is the next-to-last statement. Like all the others, its text ends in a semicolon,
        ' so the final UPDATE can follow at once.
        wsql = wsql & " AND DIV = 35;"

        wsql = wsql & "UPDATE HENY09F41 SET "

        ' The DIV = 36 block is the last. It reads H001036 through H000136 and then 入力36. Since 36
        ' mod 9 = 0, the final flagged position, the batch ends on a flagged row.
        wsql = wsql & " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        wsql = wsql & ",H0011 =  " & decimal.Parse(H001136.Text).ToString
        wsql = wsql & ",H0012 =  " & decimal.Parse(H001236.Text).ToString
        wsql = wsql & ",H0013 =  " & decimal.Parse(H001336.Text).ToString
        wsql = wsql & ",H0014 =  " & decimal.Parse(H001436.Text).ToString
        wsql = wsql & ",H0015 =  " & decimal.Parse(H001536.Text).ToString
        wsql = wsql & ",H0016 =  " & decimal.Parse(H001636.Text).ToString
        wsql = wsql & ",H0017 =  " & decimal.Parse(H001736.Text).ToString
        wsql = wsql & ",H0018 =  " & decimal.Parse(H001836.Text).ToString
        wsql = wsql & ",H0019 =  " & decimal.Parse(H001936.Text).ToString
        wsql = wsql & ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"
        ' 入力36 is the twentieth and last flag box read. By the time this line runs, all 72 text
        ' boxes and all 324 amount boxes have been read.
        wsql = wsql & ",入力フラグ = " & If(入力36.Checked = False, 0, 1)
        ' This is the 36th copy of the key condition. With unchanged fields it is identical to the
        ' one in the DIV = 1 statement, except that no UPDCHK term follows it.
        wsql = wsql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        ' The final statement also ends with a semicolon, so the batch ends in one after DIV = 36.
        wsql = wsql & " AND DIV = 36;"

        ' The returned text holds exactly 36 UPDATE statements, each with the same key condition
        ' plus its own DIV. Nothing is executed here; the string is only returned.
        Return wsql
    End Function
End Class
