Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient

Partial Public Class H083F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds, as one string, the 36 UPDATE statements that save the form for the year gﾈﾝﾄﾞ,
    ''' prefecture gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and insurer gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. There is one statement per DIV, from 1
    ''' to 36, in that order. This method only assembles text; running the batch is left to the
    ''' caller. Every amount box on the page is read, so all 324 amount boxes and 72 text boxes must
    ''' be present and filled when this is called.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String

        ' Sql starts empty and only grows. Nothing is trimmed or reset, so the returned text is
        ' exactly the pieces below, joined in the order they run. Each &= creates a new String
        ' from the old text plus the piece, so the text built for DIV 1 is copied again on every
        ' later append. If any Decimal.Parse below throws, this local is dropped along with the
        ' call and the caller gets no string at all.
        Dim Sql As String = ""

        ' On the first append Sql is still empty, so the batch opens with UPDATE and nothing
        ' before it. Every later UPDATE lands right after the previous statement's semicolon. The
        ' blank after SET keeps the keyword apart from the blank that opens the H0010 piece. The
        ' result is "SET  H0010" with two spaces, which SQL reads as one gap.
        Sql &= "UPDATE HENY09F31 SET "
        ' H0010 and H0001 are the only text columns in each row. Each one is placed between single
        ' quotes, exactly as cm.SanitizeSQL returns it. All nine amount columns, H0011 to H0019,
        ' go in as unquoted numbers.
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' Every amount box must hold text that Decimal.Parse accepts, because the value goes into
        ' the SQL unquoted. Decimal.Parse uses NumberStyles.Number, so surrounding blanks, a sign
        ' and group separators are accepted and dropped. For example, " 1,234.50" becomes the
        ' literal 1234.50. An empty box throws FormatException, and a value beyond Decimal's range
        ' (about 7.9E28) throws OverflowException. In either case the method returns nothing, so
        ' no partial batch is ever produced.
        Sql &= ",H0011 =  " & Decimal.Parse(H001101.Text).ToString
        ' Each amount piece opens with a comma and two blanks, so box text "500" gives ",H0012 =
        ' 500". The comma belongs to the piece itself. That is why H0010, as the first assignment
        ' in the SET list, is the only piece without a leading comma.
        Sql &= ",H0012 =  " & Decimal.Parse(H001201.Text).ToString
        ' The boxes are parsed in the order these lines run. If H001301 is empty, the exception is
        ' raised here even though H001101 and H001201 parsed without trouble. Their results are
        ' lost together with the partly built Sql.
        Sql &= ",H0013 =  " & Decimal.Parse(H001301.Text).ToString
        ' Decimal keeps the scale that was typed. "7.50" parses to 7.50 and ToString writes 7.50,
        ' while "7.5" writes 7.5 and "007" writes 7. All three are plain numeric literals to SQL,
        ' so the server gets the value and never the box's exact formatting.
        Sql &= ",H0014 =  " & Decimal.Parse(H001401.Text).ToString
        ' NumberStyles.Number has no flag for exponents or parentheses. So "1E3" and "(5)" throw
        ' FormatException here instead of becoming 1000 or -5. A currency symbol typed into the
        ' box is rejected the same way.
        Sql &= ",H0015 =  " & Decimal.Parse(H001501.Text).ToString
        ' NumberStyles.Number allows the sign to lead or trail, so both "-5" and "5-" parse to -5
        ' and are written as ",H0016 =  -5". A negative literal needs no quotes. The two blanks
        ' after the equals sign keep "=" and "-" apart in the text.
        Sql &= ",H0016 =  " & Decimal.Parse(H001601.Text).ToString
        ' Parse and the argument-less ToString both follow the thread's current culture. The group
        ' separator dropped while parsing and the decimal mark written back are therefore that
        ' culture's. With a period as decimal mark and a comma as group separator, "12,000"
        ' becomes 12000 and "0.25" stays 0.25.
        Sql &= ",H0017 =  " & Decimal.Parse(H001701.Text).ToString
        ' A box holding only blanks counts as empty. Once the leading and trailing white space is
        ' dropped nothing remains, and Decimal.Parse throws FormatException just as it does for
        ' "".
        Sql &= ",H0018 =  " & Decimal.Parse(H001801.Text).ToString
        ' H0019 is the last of the nine amounts, and after it the SET list returns to a quoted
        ' text column. Nine amounts per DIV across 36 DIVs gives the 324 amount boxes read in
        ' total.
        Sql &= ",H0019 =  " & Decimal.Parse(H001901.Text).ToString
        ' H0001 is assigned after the amounts even though its name sorts first. SQL applies a SET
        ' list by column name, so the position in the list does not change the result. The text
        ' returned by cm.SanitizeSQL is wrapped in single quotes with no further change.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' The first row's UPDCHK is written as gupdchk(0) in the same statement that checks it
        ' against gupdchk(1). A second save with the same gupdchk pair would then find UPDCHK
        ' already changed, and DIV 1 would match no row.
        Sql &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' The prefecture and insurer numbers are written as bare numbers, while the year is
        ' compared as quoted text. Because HCD must also lie between 1 and 887, an insurer number
        ' outside that range matches no row in any of the 36 statements. For example, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' = 888 updates nothing at all.
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' This is the only statement in the batch with a concurrency condition. DIV 1 is updated
        ' only while its stored UPDCHK still equals gupdchk(1). If it differs, this statement
        ' matches no row. The other 35 statements carry no UPDCHK condition, so nothing in this
        ' text holds them back when the first one matches nothing.
        Sql &= " AND UPDCHK = '" & gupdchk(1) & "'"
        ' Each statement must end with the semicolon. The next piece starts directly with
        ' "UPDATE", and without the terminator the text would read "DIV = 1UPDATE", which the
        ' server cannot parse. The same holds at the end of every block below.
        Sql &= " AND DIV = 1;"

        ' From DIV 2 onward the statements keep the same year, prefecture and insurer filter as
        ' DIV 1 but drop the UPDCHK test and do not touch UPDCHK. Only the DIV 1 row carries the
        ' concurrency stamp.
        Sql &= "UPDATE HENY09F31 SET "
        ' Control names follow "H" + column number + DIV. H001002 feeds column H0010 of DIV 2, and
        ' H001532 feeds column H0015 of DIV 32. Renaming a box or changing its last two digits
        ' moves its value to another row.
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        ' This block repeats the DIV 1 column order exactly: H0010, then H0011 to H0019, then
        ' H0001. The digits 02 at the end of every box name here must agree with the DIV = 2 test
        ' that closes the statement.
        Sql &= ",H0011 =  " & Decimal.Parse(H001102.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001202.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001302.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001402.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001502.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001602.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001702.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001802.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001902.Text).ToString
        ' This block has no entry flag, so H0001 is its last assignment and the WHERE text follows
        ' its closing quote directly. The two blanks that open "  where" keep the quote and the
        ' keyword apart.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' The year goes between quotes exactly as gﾈﾝﾄﾞ holds it, without passing through
        ' cm.SanitizeSQL. The prefecture and insurer numbers are turned into text by ToString.
        ' This filter is rebuilt in each of the 36 statements, so all of them use whatever values
        ' these fields hold at the moment each piece is appended.
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' The DIV test is what limits a statement to one row. Without it, this statement would
        ' match every row for this year, prefecture and insurer. DIV 1, already written by the
        ' statement before it, would then be left holding DIV 2's values.
        Sql &= " AND DIV = 2;"

        ' The text contains no transaction statements. Whether the 36 updates succeed or fail as
        ' one unit therefore depends on how the batch is run, not on anything appended here.
        Sql &= "UPDATE HENY09F31 SET "
        ' DIV 3 reads the boxes that end in 03. A bad value in any of its ten boxes read by
        ' Decimal.Parse stops the whole method, so the statements for DIV 1 and DIV 2 are never
        ' returned either.
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001103.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001203.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001303.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001403.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001503.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001603.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001703.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001803.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001903.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' The statement ends at this semicolon, and the next text starts with UPDATE at once,
        ' giving "DIV = 3;UPDATE". The semicolon alone is enough for the server to tell the two
        ' statements apart.
        Sql &= " AND DIV = 3;"

        Sql &= "UPDATE HENY09F31 SET "
        ' DIV 4 is the last row of the first group of four. In that group the SET list ends with
        ' H0001, and only DIV 1 adds UPDCHK.
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001104.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001204.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001304.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001404.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001504.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001604.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001704.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001804.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001904.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' After DIV 4 the rows with an entry flag begin, and the pattern repeats every nine DIVs.
        ' A row carries the flag when (DIV − 1) mod 9 is 4 or more. DIV 5 gives 4 and is flagged,
        ' DIV 13 gives 3 and is not, and DIV 36 gives 8 and is flagged.
        Sql &= " AND DIV = 4;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001105.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001205.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001305.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001405.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001505.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001605.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001705.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001805.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001905.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        ' The entry flag is saved only for DIV 5 to 9, 14 to 18, 23 to 27 and 32 to 36. In every
        ' other statement the column is not in the SET list, so those rows keep whatever flag they
        ' already hold. A checked box writes 1 and an unchecked box writes 0.
        Sql &= ",入力フラグ = " & If(入力05.Checked = False, 0, 1)
        ' The flag is joined as a bare integer after H0001's closing quote and before the WHERE
        ' text. With 入力05 checked, DIV 5's statement reads ",入力フラグ = 1  where NENDO = ...". Only
        ' the checkbox decides this value.
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV = 5 pairs with the boxes that end in 05 and with the checkbox 入力05. All three must
        ' share the same two digits, or a row gets another row's values or flag.
        Sql &= " AND DIV = 5;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001106.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001206.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001306.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001406.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001506.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001606.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001706.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001806.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001906.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        ' 入力06 feeds DIV 6. Each flagged block reads its own checkbox, so the 20 checkboxes 入力05
        ' to 入力09, 入力14 to 入力18, 入力23 to 入力27 and 入力32 to 入力36 must all exist alongside the text
        ' boxes.
        Sql &= ",入力フラグ = " & If(入力06.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 6;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001107.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001207.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001307.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001407.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001507.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001607.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001707.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001807.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001907.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        ' The If compares Checked with False. It yields the Integer 0 for an unchecked box and 1
        ' otherwise, and concatenation turns that into the single character 0 or 1.
        Sql &= ",入力フラグ = " & If(入力07.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 7;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001108.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001208.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001308.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001408.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001508.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001608.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001708.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001808.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001908.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        ' The flag piece has no quotes, so it enters the statement as a number, the same way the
        ' amounts do.
        Sql &= ",入力フラグ = " & If(入力08.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 8;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001109.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001209.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001309.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001409.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001509.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001609.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001709.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001809.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001909.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        ' DIV 9 closes the first flagged group of five rows. In each run of nine DIVs, the first
        ' four never carry the flag and the last five always do.
        Sql &= ",入力フラグ = " & If(入力09.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 9;"

        ' DIV 10 to 13 have no entry-flag assignment, like DIV 1 to 4. Their stored flag is never
        ' changed by this batch.
        Sql &= "UPDATE HENY09F31 SET "
        ' DIV 10 reads the boxes that end in 10. The suffix is zero-padded only below 10, so
        ' H001009 feeds DIV 9 and H001010 feeds DIV 10.
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001110.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001210.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001310.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001410.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001510.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001610.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001710.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001810.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001910.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' This WHERE text again includes "HCD between 001 and 887". Written without quotes, 001 is
        ' the numeric literal 1, so the leading zeros change nothing in the comparison.
        Sql &= " AND DIV = 10;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001111.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001211.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001311.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001411.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001511.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001611.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001711.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001811.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001911.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' If the year, prefecture or insurer matches no stored row, this statement and every other
        ' one affects zero rows. An UPDATE that matches nothing is not an error in SQL, so such a
        ' batch runs without complaint and changes nothing.
        Sql &= " AND DIV = 11;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001112.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001212.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001312.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001412.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001512.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001612.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001712.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001812.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001912.Text).ToString
        ' An empty H0001 box here goes to cm.SanitizeSQL as "", and whatever that call returns is
        ' placed between the quotes. No Decimal.Parse is involved, so an empty text box does not
        ' raise the FormatException that an empty amount box does.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 12;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001113.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001213.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001313.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001413.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001513.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001613.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001713.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001813.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001913.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 13 is the last row of the second unflagged group, since 13 − 1 = 12 and 12 mod 9 =
        ' 3, which is below 4.
        Sql &= " AND DIV = 13;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001114.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001214.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001314.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001414.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001514.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001614.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001714.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001814.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001914.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        ' DIV 14 to 18 form the second block whose entry flag is saved from the checkboxes 入力14 to
        ' 入力18.
        Sql &= ",入力フラグ = " & If(入力14.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' The flagged groups start at DIV 5, 14, 23 and 32, each nine apart. For DIV 14, 13 mod 9
        ' = 4, so the value of 入力14 is written.
        Sql &= " AND DIV = 14;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001115.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001215.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001315.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001415.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001515.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001615.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001715.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001815.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001915.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        ' 入力15 feeds DIV 15. Swapping two checkbox names on the page would swap the flags of two
        ' rows, and nothing in this method would notice.
        Sql &= ",入力フラグ = " & If(入力15.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 15;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001116.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001216.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001316.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001416.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001516.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001616.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001716.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001816.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001916.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        ' DIV 16 follows the flagged layout: eleven assignments, with 入力フラグ last.
        Sql &= ",入力フラグ = " & If(入力16.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 16;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001117.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001217.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001317.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001417.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001517.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001617.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001717.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001817.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001917.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        Sql &= ",入力フラグ = " & If(入力17.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 17;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001118.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001218.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001318.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001418.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001518.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001618.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001718.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001818.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001918.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        ' 入力18 closes the second flagged group, since 17 mod 9 = 8.
        Sql &= ",入力フラグ = " & If(入力18.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' After this statement, 18 of the 36 rows have been built. The other 18 repeat the same
        ' two groups twice more: four rows without the flag, then five with it.
        Sql &= " AND DIV = 18;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001119.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001219.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001319.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001419.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001519.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001619.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001719.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001819.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001919.Text).ToString
        ' DIV 19 to 22 again carry no entry flag.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 19 starts the third unflagged group, since 18 mod 9 = 0. Its statement, like DIV
        ' 10's, ends with H0001 followed by the WHERE text.
        Sql &= " AND DIV = 19;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001120.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001220.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001320.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001420.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001520.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001620.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001720.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001820.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001920.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 20;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001121.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001221.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001321.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001421.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001521.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001621.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001721.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001821.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001921.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 21 keeps the same filter as every other row. Only the final DIV number and the box
        ' suffix 21 differ from its neighbours.
        Sql &= " AND DIV = 21;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001122.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001222.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001322.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001422.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001522.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001622.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001722.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001822.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001922.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 22 closes the third unflagged group, since 21 mod 9 = 3.
        Sql &= " AND DIV = 22;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001123.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001223.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001323.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001423.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001523.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001623.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001723.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001823.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001923.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        ' DIV 23 to 27 form the third block with an entry flag, read from 入力23 to 入力27.
        Sql &= ",入力フラグ = " & If(入力23.Checked = False, 0, 1)
        ' For DIV 23, 22 mod 9 = 4, so 入力23 is read and the flag comes right before this WHERE
        ' text.
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 23;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001124.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001224.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001324.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001424.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001524.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001624.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001724.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001824.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001924.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        ' 入力24 pairs with the boxes that end in 24 and with DIV = 24.
        Sql &= ",入力フラグ = " & If(入力24.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 24;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001125.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001225.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001325.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001425.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001525.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001625.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001725.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001825.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001925.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        Sql &= ",入力フラグ = " & If(入力25.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 25;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001126.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001226.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001326.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001426.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001526.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001626.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001726.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001826.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001926.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        Sql &= ",入力フラグ = " & If(入力26.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 26;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001127.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001227.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001327.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001427.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001527.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001627.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001727.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001827.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001927.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        ' 入力27 ends the third flagged group, since 26 mod 9 = 8. The next row goes back to the
        ' unflagged layout.
        Sql &= ",入力フラグ = " & If(入力27.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 27;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001128.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001228.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001328.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001428.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001528.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001628.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001728.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001828.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001928.Text).ToString
        ' DIV 28 to 31 carry no entry flag.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 28 gives 27 mod 9 = 0, the start of the last unflagged group. Its stored entry flag
        ' is left as it is.
        Sql &= " AND DIV = 28;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001129.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001229.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001329.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001429.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001529.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001629.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001729.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001829.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001929.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 29;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001130.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001230.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001330.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001430.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001530.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001630.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001730.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001830.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001930.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 30 is built like DIV 28 and DIV 29. Its SET list ends with H0001, with no flag and
        ' no UPDCHK.
        Sql &= " AND DIV = 30;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001131.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001231.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001331.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001431.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001531.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001631.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001731.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001831.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001931.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' DIV 31 closes the last unflagged group, since 30 mod 9 = 3.
        Sql &= " AND DIV = 31;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001132.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001232.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001332.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001432.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001532.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001632.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001732.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001832.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001932.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        ' DIV 32 to 36 form the last block with an entry flag, read from 入力32 to 入力36.
        Sql &= ",入力フラグ = " & If(入力32.Checked = False, 0, 1)
        ' For DIV 32, 31 mod 9 = 4, so the flag from 入力32 sits right before this WHERE text.
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 32;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001133.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001233.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001333.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001433.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001533.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001633.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001733.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001833.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001933.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        ' 入力33 feeds DIV 33, following the same two-digit pairing as the boxes.
        Sql &= ",入力フラグ = " & If(入力33.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 33;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001134.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001234.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001334.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001434.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001534.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001634.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001734.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001834.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001934.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"
        Sql &= ",入力フラグ = " & If(入力34.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 34;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001135.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001235.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001335.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001435.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001535.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001635.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001735.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001835.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001935.Text).ToString
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"
        ' 入力35 is the second-to-last checkbox read. Only DIV 36 follows.
        Sql &= ",入力フラグ = " & If(入力35.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        Sql &= " AND DIV = 35;"

        Sql &= "UPDATE HENY09F31 SET "
        Sql &= " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        Sql &= ",H0011 =  " & Decimal.Parse(H001136.Text).ToString
        Sql &= ",H0012 =  " & Decimal.Parse(H001236.Text).ToString
        Sql &= ",H0013 =  " & Decimal.Parse(H001336.Text).ToString
        Sql &= ",H0014 =  " & Decimal.Parse(H001436.Text).ToString
        Sql &= ",H0015 =  " & Decimal.Parse(H001536.Text).ToString
        Sql &= ",H0016 =  " & Decimal.Parse(H001636.Text).ToString
        Sql &= ",H0017 =  " & Decimal.Parse(H001736.Text).ToString
        Sql &= ",H0018 =  " & Decimal.Parse(H001836.Text).ToString
        Sql &= ",H0019 =  " & Decimal.Parse(H001936.Text).ToString
        ' H000136 is the last text box read. With it, the method has taken H0010 and H0001 from
        ' each of the 36 rows, which gives the 72 text boxes.
        Sql &= ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"
        ' 入力36 closes the fourth flagged group, since 35 mod 9 = 8. The batch writes 20 flags in
        ' all, four groups of five.
        Sql &= ",入力フラグ = " & If(入力36.Checked = False, 0, 1)
        Sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
 "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
 "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
 "  and   HCD between 001 and 887"
        ' The last statement also ends with a semicolon, so the returned text ends in ";" with
        ' nothing after it. Any further statement could be appended directly without a separator.
        Sql &= " AND DIV = 36;"
        ' The returned text holds all 36 statements in one batch. Each WHERE clause begins with
        ' spaces and each condition is led by spaces, which keeps the tokens apart when the pieces
        ' are joined.
        Return Sql
    End Function

End Class
