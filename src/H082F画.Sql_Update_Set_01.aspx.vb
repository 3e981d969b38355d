Imports SELNETIX.cm
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class H082F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one SQL text of sixty UPDATE statements against HENY09F21 without running it, one
    ''' statement for each DIV value from 1 to 60. Values come from the page's text boxes and from
    ''' the page-level values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and gupdchk. Row r reads eleven
    ''' boxes whose names end in r as two digits: two are written as quoted text and nine are parsed
    ''' as Decimal and written as bare numbers. Every statement filters on the same NENDO, TCD and
    ''' HCD key plus its own DIV, so the statements touch separate rows and their order does not
    ''' change the outcome. Only the DIV 1 statement reads and rewrites UPDCHK, and any box that
    ''' fails Decimal.Parse throws before anything is returned.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' Starts empty and is only ever appended to. Each block adds one statement ending in a
        ' semicolon, so the finished text is sixty statements back to back with nothing between
        ' them but those semicolons.
        Dim sql As String = ""

        ' Block for DIV 1. The space after SET keeps the table clause apart from the first
        ' assignment, and every later assignment fragment opens with its own comma, so the column
        ' list stays comma-separated with no comma at the end.
        sql = sql & "UPDATE HENY09F21 SET "
        ' The text columns H0010 and H0001 take whatever cm.SanitizeSQL returns for the box,
        ' wrapped in single quotes, so they arrive as string literals. Each box name is the column
        ' name followed by the two-digit row number, here H0010 plus 01.
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001001.Text) + "'"
        ' The numeric columns H0011 to H0019 go in unquoted. Parsing and then printing with
        ' ToString turns the box text into a plain number before it enters the SQL. For example, "
        ' 1250.50 " becomes 1250.50, keeping both decimals because Decimal preserves the scale it
        ' parsed.
        sql = sql & ",H0011 =  " + Decimal.Parse(H001101.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001201.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001301.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001401.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001501.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001601.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001701.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001801.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001901.Text).ToString()
        ' H0001 is set last, but the order of SET assignments does not matter in SQL, so it can
        ' move within the list as long as each fragment keeps its leading comma.
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000101.Text) + "'"
        ' Only this first statement writes UPDCHK, setting it to gupdchk(0) between quotes; the
        ' other fifty-nine statements leave UPDCHK as it is.
        sql = sql & ",UPDCHK = '" + gupdchk(0) + "'"
        ' This is the key shared by all sixty statements. gﾈﾝﾄﾞ goes between quotes and is
        ' compared as text, while gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ go in bare through ToString. The
        ' literals 001 and 887 are numbers in SQL, so the test reads HCD between 1 and 887
        ' inclusive: with gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ equal to 888 nothing matches, and with 887 the equality
        ' alone decides.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' Ties the DIV 1 row to its stored stamp. The update applies only while the row's UPDCHK
        ' still equals gupdchk(1), and the SET above replaces it with gupdchk(0) in the same
        ' statement. If the stamp differs, this statement matches zero rows and raises no error;
        ' the stamp test belongs to this statement alone.
        sql = sql & " AND UPDCHK = '" + gupdchk(1) + "'"
        ' The leading space keeps AND from running into the digits before it (887AND would not
        ' parse). The semicolon ends the statement so the next UPDATE can follow directly.
        sql = sql & " AND DIV = 1;"

        ' From here on, each block repeats the DIV 1 shape but has UPDCHK in neither SET nor
        ' WHERE, so rows for DIV 2 to 60 are written whatever their stamp holds. Boxes with suffix
        ' 02 feed DIV 2.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001002.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001102.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001202.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001302.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001402.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001502.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001602.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001702.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001802.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001902.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000102.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' Zero-padding appears only in the box names, as in 02. The DIV literal is unpadded, so
        ' row 2 compares DIV = 2 and row 10 compares DIV = 10.
        sql = sql & " AND DIV = 2;"

        ' The statements differ only in the box suffix and the DIV literal. To change what row 3
        ' writes, look at the boxes ending in 03; the SQL shape is the same in all sixty blocks.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001003.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001103.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001203.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001303.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001403.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001503.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001603.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001703.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001803.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001903.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000103.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 3;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001004.Text) + "'"
        ' Decimal.Parse skips leading and trailing blanks, so a box holding "  12 " yields 12 and
        ' the fragment becomes ",H0011 =  12".
        sql = sql & ",H0011 =  " + Decimal.Parse(H001104.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001204.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001304.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001404.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001504.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001604.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001704.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001804.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001904.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000104.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 4;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001005.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001105.Text).ToString()
        ' NumberStyles.Number, the style Decimal.Parse(String) uses, accepts group separators, and
        ' ToString drops them. Under an English culture, "1,234.5" parses to 1234.5 and enters the
        ' SQL as 1234.5, not as two comma-separated items.
        sql = sql & ",H0012 =  " + Decimal.Parse(H001205.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001305.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001405.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001505.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001605.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001705.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001805.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001905.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000105.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 5;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001006.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001106.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001206.Text).ToString()
        ' A trailing sign is allowed as well: "5-" parses to -5 and ToString writes -5, so the
        ' fragment becomes ",H0013 =  -5", a valid negative literal.
        sql = sql & ",H0013 =  " + Decimal.Parse(H001306.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001406.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001506.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001606.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001706.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001806.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001906.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000106.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 6;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001007.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001107.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001207.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001307.Text).ToString()
        ' Scientific notation is outside NumberStyles.Number, so "1e3" raises FormatException
        ' here. The exception leaves the method before Return, so nothing is returned, not even
        ' the statements already built for DIV 1 to 6.
        sql = sql & ",H0014 =  " + Decimal.Parse(H001407.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001507.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001607.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001707.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001807.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001907.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000107.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 7;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001008.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001108.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001208.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001308.Text).ToString()
        ' Decimal keeps the scale it parsed, so "3.00" prints back as 3.00 and "3" as 3. The SQL
        ' literal carries exactly the decimals typed in the box.
        sql = sql & ",H0014 =  " + Decimal.Parse(H001408.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001508.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001608.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001708.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001808.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001908.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000108.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 8;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001009.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001109.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001209.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001309.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001409.Text).ToString()
        ' An empty box raises FormatException rather than becoming zero. Every one of the nine
        ' numeric boxes in every row must therefore hold a number for the method to return, which
        ' makes 540 Decimal.Parse calls per run.
        sql = sql & ",H0015 =  " + Decimal.Parse(H001509.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001609.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001709.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001809.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001909.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000109.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 9;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001010.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001110.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001210.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001310.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001410.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001510.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001610.Text).ToString()
        ' Parentheses are not part of NumberStyles.Number, so accounting-style "(5)" raises
        ' FormatException instead of reading as -5.
        sql = sql & ",H0017 =  " + Decimal.Parse(H001710.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001810.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001910.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000110.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 10;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001011.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001111.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001211.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001311.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001411.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001511.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001611.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001711.Text).ToString()
        ' A leading plus sign parses and is dropped on output: "+7" yields 7, so the fragment
        ' becomes ",H0018 =  7".
        sql = sql & ",H0018 =  " + Decimal.Parse(H001811.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001911.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000111.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 11;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001012.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001112.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001212.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001312.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001412.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001512.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001612.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001712.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001812.Text).ToString()
        ' Leading zeros vanish in the round trip, so "007" becomes 7 and the column receives the
        ' numeric value even if the box shows padding.
        sql = sql & ",H0019 =  " + Decimal.Parse(H001912.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000112.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 12;"

        sql = sql & "UPDATE HENY09F21 SET "
        ' The text boxes are not parsed in this method, so their content is not checked for any
        ' number format. Only the nine numeric boxes of each row go through Decimal.Parse.
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001013.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001113.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001213.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001313.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001413.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001513.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001613.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001713.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001813.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001913.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000113.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 13;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001014.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001114.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001214.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001314.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001414.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001514.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001614.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001714.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001814.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001914.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000114.Text) + "'"
        ' NENDO is the only key compared as a quoted string. TCD and HCD receive bare text, so
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must print as plain numbers through ToString for this
        ' clause to parse.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 14;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001015.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001115.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001215.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001315.Text).ToString()
        ' The current culture governs both parsing and printing, so the decimal separator read
        ' from the box is the one written back. The SQL holds a period only while the thread's
        ' culture uses a period; under a culture that uses a comma, the value 1,5 would reach the
        ' SET list as two items.
        sql = sql & ",H0014 =  " + Decimal.Parse(H001415.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001515.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001615.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001715.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001815.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001915.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000115.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 15;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001016.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001116.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001216.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001316.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001416.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001516.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001616.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001716.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001816.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001916.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000116.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' An UPDATE whose WHERE matches nothing is not an error. If no HENY09F21 row exists for
        ' this key with DIV 16, the row 16 boxes write nothing and no row is created.
        sql = sql & " AND DIV = 16;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001017.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001117.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001217.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001317.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001417.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001517.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001617.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001717.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001817.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001917.Text).ToString()
        ' H0001 is the second quoted text column of each row. Box H000117 pairs with DIV 17,
        ' following the same column-plus-row naming as H0010.
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000117.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 17;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001018.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001118.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001218.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001318.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001418.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001518.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001618.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001718.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001818.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001918.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000118.Text) + "'"
        ' The & operator converts gﾈﾝﾄﾞ to text whatever its type. The + joins rely on ToString
        ' and on the other pieces already being Strings.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 18;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001019.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001119.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001219.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001319.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001419.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001519.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001619.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001719.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001819.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001919.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000119.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' Each statement affects at most the rows with its own DIV. Reordering or dropping a block
        ' leaves the effect of the others unchanged; DIV 19 here matches only rows with that
        ' value.
        sql = sql & " AND DIV = 19;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001020.Text) + "'"
        ' Numbers beyond Decimal's range of about 7.9 × 10^28, such as a 30-digit entry, raise
        ' OverflowException rather than FormatException. Either exception ends the method.
        sql = sql & ",H0011 =  " + Decimal.Parse(H001120.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001220.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001320.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001420.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001520.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001620.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001720.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001820.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001920.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000120.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 20;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001021.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001121.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001221.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001321.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001421.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001521.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001621.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001721.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001821.Text).ToString()
        ' Every numeric assignment follows the same ",Hnnnn =  value" pattern. The two spaces
        ' after = come from the literal and make no difference to SQL.
        sql = sql & ",H0019 =  " + Decimal.Parse(H001921.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000121.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 21;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001022.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001122.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001222.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001322.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001422.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001522.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001622.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001722.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001822.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001922.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000122.Text) + "'"
        ' The range test is the same constant in every statement. With gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ equal to 0,
        ' all sixty statements match nothing, because 0 lies below the lower bound of 1.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 22;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001023.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001123.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001223.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001323.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001423.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001523.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001623.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001723.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001823.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001923.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000123.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The text of one statement ends with ';' and the next begins with UPDATE and no space
        ' between them, as in "DIV = 23;UPDATE HENY09F21 SET ", which SQL Server accepts as a
        ' statement boundary.
        sql = sql & " AND DIV = 23;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001024.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001124.Text).ToString()
        ' A currency symbol is not allowed by NumberStyles.Number, so a price typed together with
        ' its symbol raises FormatException; the box must hold the bare number.
        sql = sql & ",H0012 =  " + Decimal.Parse(H001224.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001324.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001424.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001524.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001624.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001724.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001824.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001924.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000124.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 24;"

        sql = sql & "UPDATE HENY09F21 SET "
        ' Each row contributes two quoted text literals and nine unquoted numbers. The quoting
        ' decides how the value arrives in SQL, so moving a column between the two groups means
        ' changing both the quotes and the Decimal.Parse wrapper.
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001025.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001125.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001225.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001325.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001425.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001525.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001625.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001725.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001825.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001925.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000125.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 25;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001026.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001126.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001226.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001326.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001426.Text).ToString()
        ' Two decimal points, as in "1.2.3", fail Decimal.Parse with FormatException, so malformed
        ' numbers never reach the statement text.
        sql = sql & ",H0015 =  " + Decimal.Parse(H001526.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001626.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001726.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001826.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001926.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000126.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 26;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001027.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001127.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001227.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001327.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001427.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001527.Text).ToString()
        ' A leading minus with a fraction, "-0.5", parses to -0.5 and prints back the same way, so
        ' negative fractions are written as typed.
        sql = sql & ",H0016 =  " + Decimal.Parse(H001627.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001727.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001827.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001927.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000127.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 27;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001028.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001128.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001228.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001328.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001428.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001528.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001628.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001728.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001828.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001928.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000128.Text) + "'"
        ' Every WHERE fragment begins with spaces, which keeps it apart from the closing quote of
        ' the H0001 literal before it.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 28;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001029.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001129.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001229.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001329.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001429.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001529.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001629.Text).ToString()
        ' Each numeric box is parsed once, when its fragment is appended. Exceptions therefore
        ' arise in the order of these lines: H0011 before H0019, and row 1 before row 60.
        sql = sql & ",H0017 =  " + Decimal.Parse(H001729.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001829.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001929.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000129.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 29;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001030.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001130.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001230.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001330.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001430.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001530.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001630.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001730.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001830.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001930.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000130.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The suffix 30 on these boxes and the literal DIV = 30 must stay in step; a mismatched
        ' pair would write one row's boxes into another DIV.
        sql = sql & " AND DIV = 30;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001031.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001131.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001231.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001331.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001431.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001531.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001631.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001731.Text).ToString()
        ' This is Decimal's ToString overload without parameters: general format in the current
        ' culture, with no group separators, even if the box used them.
        sql = sql & ",H0018 =  " + Decimal.Parse(H001831.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001931.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000131.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 31;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001032.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001132.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001232.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001332.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001432.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001532.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001632.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001732.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001832.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001932.Text).ToString()
        ' This literal closes the SET list, and only the WHERE text follows. A new column for row
        ' 32 would go before the WHERE text, with its own leading comma.
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000132.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 32;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001033.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001133.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001233.Text).ToString()
        ' Blanks inside a number are not skipped: "1 000" fails under an English culture, because
        ' only leading and trailing blanks are allowed.
        sql = sql & ",H0013 =  " + Decimal.Parse(H001333.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001433.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001533.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001633.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001733.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001833.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001933.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000133.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 33;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001034.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001134.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001234.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001334.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001434.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001534.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001634.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001734.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001834.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001934.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000134.Text) + "'"
        ' gﾈﾝﾄﾞ sits between the quotes with no processing of its own here, so its text becomes
        ' the NENDO literal character for character.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 34;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001035.Text) + "'"
        ' The value is sent as the text of the parsed number, so the column's own type and
        ' precision decide how it is stored. A box holding 12.345 is sent as 12.345, and the
        ' database handles it according to the definition of H0011.
        sql = sql & ",H0011 =  " + Decimal.Parse(H001135.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001235.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001335.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001435.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001535.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001635.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001735.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001835.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001935.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000135.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 35;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001036.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001136.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001236.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001336.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001436.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001536.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001636.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001736.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001836.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001936.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000136.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The method only builds text. Whether earlier statements stay applied if one of them,
        ' such as row 36, is rejected depends on how the returned string is executed, not on
        ' anything here.
        sql = sql & " AND DIV = 36;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001037.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001137.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001237.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001337.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001437.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001537.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001637.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001737.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001837.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001937.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000137.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 37;"

        ' The table name HENY09F21 is written into each block separately, so pointing this method
        ' at another table means editing all sixty UPDATE fragments.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001038.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001138.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001238.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001338.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001438.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001538.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001638.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001738.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001838.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001938.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000138.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 38;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001039.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001139.Text).ToString()
        ' A leading decimal point is accepted: ".5" parses to 0.5 and prints as 0.5, so the SQL
        ' literal always has a digit before the point.
        sql = sql & ",H0012 =  " + Decimal.Parse(H001239.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001339.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001439.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001539.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001639.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001739.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001839.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001939.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000139.Text) + "'"
        ' TCD and HCD receive the same text in all sixty statements. The method assigns none of
        ' the page-level values, so every block reads the same gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 39;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001040.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001140.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001240.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001340.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001440.Text).ToString()
        ' A trailing decimal point parses as well: "5." yields 5, and ToString prints 5 without
        ' the point.
        sql = sql & ",H0015 =  " + Decimal.Parse(H001540.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001640.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001740.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001840.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001940.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000140.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 40;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001041.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001141.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001241.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001341.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001441.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001541.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001641.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001741.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001841.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001941.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000141.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' Row 41's boxes reach only DIV 41; no statement in this method updates more than one DIV
        ' value.
        sql = sql & " AND DIV = 41;"

        ' The method reads boxes and page-level values but assigns to none of them, so two calls
        ' with the same page state return identical text.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001042.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001142.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001242.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001342.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001442.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001542.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001642.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001742.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001842.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001942.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000142.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 42;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001043.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001143.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001243.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001343.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001443.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001543.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001643.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001743.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001843.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001943.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000143.Text) + "'"
        ' In VB, + binds tighter than &, so the + pieces of this line are joined first and the &
        ' pieces after. The result is the same text because every operand is a String.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 43;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001044.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001144.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001244.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001344.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001444.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001544.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001644.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001744.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001844.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001944.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000144.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 44;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001045.Text) + "'"
        ' Hexadecimal is outside NumberStyles.Number, so a box holding "0x1F" raises
        ' FormatException rather than reading as 31.
        sql = sql & ",H0011 =  " + Decimal.Parse(H001145.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001245.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001345.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001445.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001545.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001645.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001745.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001845.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001945.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000145.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 45;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001046.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001146.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001246.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001346.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001446.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001546.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001646.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001746.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001846.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001946.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000146.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 46;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001047.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001147.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001247.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001347.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001447.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001547.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001647.Text).ToString()
        ' A sign with a bare fraction works too: "-.5" parses to -0.5 and is written as -0.5.
        sql = sql & ",H0017 =  " + Decimal.Parse(H001747.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001847.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001947.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000147.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 47;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001048.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001148.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001248.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001348.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001448.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001548.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001648.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001748.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001848.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001948.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000148.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 48;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001049.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001149.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001249.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001349.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001449.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001549.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001649.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001749.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001849.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001949.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000149.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The DIV literal is unquoted, so DIV is compared as a number: 49 here, not the text "49".
        sql = sql & " AND DIV = 49;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001050.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001150.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001250.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001350.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001450.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001550.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001650.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001750.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001850.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001950.Text).ToString()
        ' Both text columns of a row are quoted the same way. For row 50 they come from H001050
        ' and H000150.
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000150.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 50;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001051.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001151.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001251.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001351.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001451.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001551.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001651.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001751.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001851.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001951.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000151.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 51;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001052.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001152.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001252.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001352.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001452.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001552.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001652.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001752.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001852.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001952.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000152.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 52;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001053.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001153.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001253.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001353.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001453.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001553.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001653.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001753.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001853.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001953.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000153.Text) + "'"
        ' All sixty WHERE clauses are built from the same three page-level values, read as each
        ' fragment is appended. If those values point at a different key, the whole batch targets
        ' that key instead of failing.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 53;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001054.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001154.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001254.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001354.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001454.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001554.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001654.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001754.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001854.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001954.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000154.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 54;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001055.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001155.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001255.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001355.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001455.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001555.Text).ToString()
        ' A box holding only a sign, such as "-", raises FormatException, because a number needs
        ' at least one digit.
        sql = sql & ",H0016 =  " + Decimal.Parse(H001655.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001755.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001855.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001955.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000155.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 55;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001056.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001156.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001256.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001356.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001456.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001556.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001656.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001756.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001856.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001956.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000156.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 56;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001057.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001157.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001257.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001357.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001457.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001557.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001657.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001757.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001857.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001957.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000157.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The DIV values run from 1 to 60 with no gaps, one per block, so a DIV outside that range
        ' is never written by this batch.
        sql = sql & " AND DIV = 57;"

        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001058.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001158.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001258.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001358.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001458.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001558.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001658.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001758.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001858.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001958.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000158.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 58;"

        ' Block for row 59. Like every block after the first, its outcome does not depend on
        ' whether the DIV 1 statement matched.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001059.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001159.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001259.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001359.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001459.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001559.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001659.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001759.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001859.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001959.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000159.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        sql = sql & " AND DIV = 59;"

        ' Final block, row 60, reading the boxes with suffix 60; after it the text holds sixty
        ' complete statements.
        sql = sql & "UPDATE HENY09F21 SET "
        sql = sql & " H0010 = '" + cm.SanitizeSQL(H001060.Text) + "'"
        sql = sql & ",H0011 =  " + Decimal.Parse(H001160.Text).ToString()
        sql = sql & ",H0012 =  " + Decimal.Parse(H001260.Text).ToString()
        sql = sql & ",H0013 =  " + Decimal.Parse(H001360.Text).ToString()
        sql = sql & ",H0014 =  " + Decimal.Parse(H001460.Text).ToString()
        sql = sql & ",H0015 =  " + Decimal.Parse(H001560.Text).ToString()
        sql = sql & ",H0016 =  " + Decimal.Parse(H001660.Text).ToString()
        sql = sql & ",H0017 =  " + Decimal.Parse(H001760.Text).ToString()
        sql = sql & ",H0018 =  " + Decimal.Parse(H001860.Text).ToString()
        sql = sql & ",H0019 =  " + Decimal.Parse(H001960.Text).ToString()
        sql = sql & ",H0001 = '" + cm.SanitizeSQL(H000160.Text) + "'"
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() + "  and   HCD between 001 and 887"
        ' The last statement keeps its semicolon, so the returned text ends with ';'.
        sql = sql & " AND DIV = 60;"

        ' Returns the whole batch as one string. Nothing here opens a connection or runs the SQL,
        ' and a parsing exception anywhere above means this line is never reached.
        Return sql
    End Function


End Class
