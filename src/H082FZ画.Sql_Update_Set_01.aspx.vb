Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Partial Public Class H082FZ画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one batch of sixty UPDATE statements for HENY092F21, one per sheet row, with DIV 1 to
    ''' 60 naming the row. Every statement is keyed by the same gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
    ''' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ values. The statements are appended in DIV order and each ends with a
    ''' semicolon. If any amount fails to parse, the exception leaves before Return, so the caller
    ''' never receives a partly built string.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' s is local and starts empty, so each call builds the batch afresh and nothing from an
        ' earlier call carries over. Every &= below makes a new string from the old text plus one
        ' piece, and the caller sees s only at Return.
        Dim s As String = ""

        ' Row 1 is the only statement that both writes and checks UPDCHK. Rows 2 to 60 follow the
        ' same shape without it.
        s &= "UPDATE HENY092F21 SET "

        ' Each control name is the column name followed by the two-digit row number. For example,
        ' H001001 feeds column H0010 of DIV 1, and H001523 feeds column H0015 of DIV 23. A new
        ' column therefore needs a matching control in all sixty rows. Text goes through
        ' cm.SanitizeSQL first, and the single quotes are added around its result afterwards.
        s &= " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' The nine amounts H0011 to H0019 go into the SQL unquoted. Decimal.Parse uses the current
        ' culture and the default Number style, which accepts surrounding spaces, a leading sign
        ' and group separators. For example "1,234" becomes 1234, "0012" becomes 12, "-5" stays
        ' -5, and "1.50" keeps its scale as 1.50. An empty or non-numeric box throws
        ' FormatException, and a value beyond the Decimal range throws OverflowException.
        s &= ",H0011 =  " & Decimal.Parse(H001101.Text).ToString
        ' H0012 of DIV 1 comes from H001201. The Number style also accepts a trailing sign, so
        ' "5-" parses to -5 and the SQL receives -5.
        s &= ",H0012 =  " & Decimal.Parse(H001201.Text).ToString
        ' A leading plus sign is dropped on the way back out: "+40" parses to 40 and ToString
        ' writes 40.
        s &= ",H0013 =  " & Decimal.Parse(H001301.Text).ToString
        ' The parse skips leading and trailing white space, tabs included, so " 250 " is written
        ' as 250 and no typed spaces reach the SQL.
        s &= ",H0014 =  " & Decimal.Parse(H001401.Text).ToString
        ' The Number style has no currency-symbol or parentheses flag, so input such as "(300)",
        ' or a value with a currency sign, throws FormatException here and never reaches the
        ' database.
        s &= ",H0015 =  " & Decimal.Parse(H001501.Text).ToString
        ' Exponent notation is not allowed either: "1E3" throws FormatException, while "1000" is
        ' written unchanged as 1000.
        s &= ",H0016 =  " & Decimal.Parse(H001601.Text).ToString
        ' Decimal keeps its scale through the round trip, so "2.500" is written as 2.500 rather
        ' than 2.5, and the database receives a literal with three decimal places.
        s &= ",H0017 =  " & Decimal.Parse(H001701.Text).ToString
        ' Group separators vanish in the round trip. In a culture that groups with commas,
        ' "12,345,678" becomes 12345678, so no comma typed into the box can split the assignment
        ' list.
        s &= ",H0018 =  " & Decimal.Parse(H001801.Text).ToString
        ' H0019 closes the amounts of DIV 1. Each Parse runs when its own line runs, so a bad
        ' H001901 throws only after H001101 to H001801 have been parsed and appended.
        s &= ",H0019 =  " & Decimal.Parse(H001901.Text).ToString
        ' H0001 is written after the amounts, but the order of assignments within SET has no
        ' effect on the stored result.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' gupdchk(0) is the value stored, while the WHERE clause below compares against
        ' gupdchk(1). The row changes only if UPDCHK still equals gupdchk(1). After that it holds
        ' gupdchk(0), so another save still carrying the old value finds no matching row for DIV
        ' 1.
        s &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' A checked box maps to 1 and an unchecked one to 0. Only rows 1 to 3, 16 to 18, 31 to 33
        ' and 46 to 48 set 入力フラグ. Every other statement leaves that column as the table already
        ' holds it.
        s &= ",入力フラグ = " & If(入力01.Checked = False, 0, 1)

        ' The leading spaces keep "where" apart from the closing quote of the value before it.
        ' NENDO is compared as quoted text, but TCD and HCD go in unquoted, so their ToString
        ' output must read as a number. The range test means an HCD outside 1 to 887 matches no
        ' row in any of the sixty statements, and nothing is updated. 001 is a numeric literal and
        ' equals 1.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' The concurrency check sits on this first statement only. When UPDCHK no longer equals
        ' gupdchk(1), this statement affects zero rows. The other fifty-nine statements have no
        ' UPDCHK condition, so whether they match does not depend on it.
        s &= " AND UPDCHK = '" & gupdchk(1) & "'"
        ' DIV selects the sheet row. Its number must agree with the two-digit suffix of every
        ' control used in this statement, or one row's inputs land in another row.
        s &= " AND DIV = 1;"
        ' The semicolon at the end of the previous statement ends it, so this UPDATE can follow
        ' directly with no separating space.
        s &= "UPDATE HENY092F21 SET "

        ' The SET list of DIV 2 opens with a space instead of a comma before H0010, because a
        ' comma may only sit between assignments. Every later assignment starts with its own
        ' comma.
        s &= " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001102.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001202.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001302.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001402.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001502.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001602.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001702.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001802.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001902.Text).ToString
        ' The quotes around H0001's value are the literal pieces on either side of the
        ' cm.SanitizeSQL call, so the call's result is inserted without any further quoting.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' Rows 2 and 3 also write the entry flag, but neither writes nor checks UPDCHK.
        s &= ",入力フラグ = " & If(入力02.Checked = False, 0, 1)

        ' These are the key tests of DIV 1 without the UPDCHK comparison. If gupdchk(1) is out of
        ' date, DIV 1 keeps its stored values, while this statement and every later one still
        ' write the screen values.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Statement order and DIV value rise together, so the n-th UPDATE in the batch targets DIV
        ' n, from 1 up to 60.
        s &= " AND DIV = 2;"
        ' Each following statement is put together from the same pieces in the same order: the SET
        ' list, then the three key tests with the HCD range, then the DIV test with its semicolon.
        s &= "UPDATE HENY092F21 SET "

        ' Row 3 is the last of the three leading rows that carry 入力フラグ, and all of its controls
        ' end in 03.
        s &= " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001103.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001203.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001303.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001403.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001503.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001603.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001703.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001803.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001903.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        ' If returns the Integer 0 or 1, and the & operator turns it into a single digit. The flag
        ' of DIV 3 therefore goes into the SQL unquoted, for example 入力フラグ = 1 when 入力03 is
        ' ticked.
        s &= ",入力フラグ = " & If(入力03.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Once DIV 3 is appended, 27 amounts have been parsed, nine for each of rows 1 to 3.
        s &= " AND DIV = 3;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 4 reads suffix 04 throughout, for example H001004 for H0010 and H000104 for H0001.
        ' Only the last two digits of each control name change from row to row.
        s &= " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001104.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001204.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001304.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001404.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001504.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001604.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001704.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001804.Text).ToString
        ' H001904 is the last amount of DIV 4, which brings the count of parsed boxes to 36.
        s &= ",H0019 =  " & Decimal.Parse(H001904.Text).ToString
        ' From row 4 the statement has no 入力フラグ assignment, so DIV 4 to 15 keep whatever flag
        ' value the table already holds.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 4;"
        s &= "UPDATE HENY092F21 SET "

        ' Text goes between quotes, as in H0010 and H0001, while the nine amounts and the DIV
        ' number stay bare. A new column in this row, and in the other fifty-nine, has to follow
        ' the same split.
        s &= " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001105.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001205.Text).ToString
        ' Worked failure: if H001305 is empty, the 36 amounts of rows 1 to 4 parse first, then
        ' H001105 and H001205. The 39th Parse call, this one, throws FormatException.
        s &= ",H0013 =  " & Decimal.Parse(H001305.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001405.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001505.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001605.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001705.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001805.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001905.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' After DIV 5, s holds five statements, and the text for row 6 is appended straight after
        ' this semicolon.
        s &= " AND DIV = 5;"
        s &= "UPDATE HENY092F21 SET "

        ' H001006 feeds H0010 of DIV 6. The first five characters of each control name give the
        ' column, and the last two give the row.
        s &= " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001106.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001206.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001306.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001406.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001506.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001606.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001706.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001806.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001906.Text).ToString
        ' H000106 is read after the nine amounts, so a parse failure anywhere in row 6 stops the
        ' build before this text box is even read.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' DIV 6 marks 54 parsed amounts, six rows of nine.
        s &= " AND DIV = 6;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 7, like every row from 4 to 15, reads no checkbox. This method consults only 入力01 to
        ' 03, 16 to 18, 31 to 33 and 46 to 48.
        s &= " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001107.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001207.Text).ToString
        ' The Number style allows a leading decimal point, so ".5" parses and is written as 0.5.
        s &= ",H0013 =  " & Decimal.Parse(H001307.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001407.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001507.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001607.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001707.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001807.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001907.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"

        ' If no row in HENY092F21 meets all of these conditions together with DIV 7, the UPDATE
        ' affects nothing, raises no error for that, and the batch carries on with DIV 8.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' DIV 7 is a bare integer literal, unquoted like TCD and HCD.
        s &= " AND DIV = 7;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 8 is the midpoint of the first group of fifteen, and its controls run from H001008
        ' to H000108.
        s &= " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001108.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001208.Text).ToString
        ' A box that holds only spaces counts as empty: "   " throws FormatException, because
        ' white space alone is no number.
        s &= ",H0013 =  " & Decimal.Parse(H001308.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001408.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001508.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001608.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001708.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001808.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001908.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"

        ' If several table rows match the keys and DIV 8 at once, the UPDATE gives every one of
        ' them the same values from row 8 of the sheet.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 8;"
        s &= "UPDATE HENY092F21 SET "

        ' H001009 and the other row-9 boxes are read through their Text property, so the statement
        ' carries whatever the controls hold at the moment of the call.
        s &= " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001109.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001209.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001309.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001409.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001509.Text).ToString
        ' Two signs are rejected: "--5" and "+-5" both throw FormatException, while "-5" and "5-"
        ' both give -5.
        s &= ",H0016 =  " & Decimal.Parse(H001609.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001709.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001809.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001909.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' With DIV 9 done, 81 amounts have been parsed.
        s &= " AND DIV = 9;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 10 is the first row whose number has two digits of its own, so its controls end in
        ' 10 with no leading zero, as in H001010.
        s &= " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001110.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001210.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001310.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001410.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001510.Text).ToString
        ' A zero keeps the scale it was typed with: "0" is written as 0, and "0.00" as 0.00.
        s &= ",H0016 =  " & Decimal.Parse(H001610.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001710.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001810.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001910.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 10;"
        s &= "UPDATE HENY092F21 SET "

        ' The key conditions are the same text for every row. Only the DIV value and the two-digit
        ' suffix of the controls set the DIV 11 statement apart from its neighbours.
        s &= " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001111.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001211.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001311.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001411.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001511.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001611.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001711.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001811.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001911.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"

        ' The HCD range test is inclusive at both ends, so an HCD of exactly 1 or exactly 887
        ' still lets this DIV 11 statement match.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 11;"
        s &= "UPDATE HENY092F21 SET "

        ' The H0010 value for DIV 12 goes through cm.SanitizeSQL before its quotes are added, and
        ' so does the H0001 value at the end of the list. The nine amounts in between never pass
        ' through it.
        s &= " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001112.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001212.Text).ToString
        ' Zeros after the decimal point are kept: "0.05" is written as 0.05.
        s &= ",H0013 =  " & Decimal.Parse(H001312.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001412.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001512.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001612.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001712.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001812.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001912.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' After DIV 12, 108 amounts have been parsed.
        s &= " AND DIV = 12;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 13 is the third-to-last row of the first group of fifteen. Rows 13 to 15 have no
        ' flag, and the flag returns at DIV 16.
        s &= " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001113.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001213.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001313.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001413.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001513.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001613.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001713.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001813.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001913.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"

        ' TCD and HCD take their text from ToString each time this method runs, so a change to
        ' those fields between two calls shows up in the next batch built.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 13;"
        s &= "UPDATE HENY092F21 SET "

        ' In DIV 14, as in every row, H0010 is the first assignment of the SET list and H0001 the
        ' last of the text and amount columns.
        s &= " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001114.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001214.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001314.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001414.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001514.Text).ToString
        ' A trailing decimal point is accepted: "6." parses and is written as 6.
        s &= ",H0016 =  " & Decimal.Parse(H001614.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001714.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001814.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001914.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 14;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 15 is the last row of the first group of fifteen and the last one before the flag
        ' assignment appears again.
        s &= " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001115.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001215.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001315.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001415.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001515.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001615.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001715.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001815.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001915.Text).ToString
        ' H000115 closes the SET list of DIV 15, so the WHERE text comes next with no 入力フラグ
        ' between them.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' With DIV 15 appended, a quarter of the batch is built: 15 statements and 135 parsed
        ' amounts.
        s &= " AND DIV = 15;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 16 opens the second group of fifteen. Its controls end in 16, and it is the first
        ' row since DIV 3 to read a checkbox.
        s &= " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001116.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001216.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001316.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001416.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001516.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001616.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001716.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001816.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001916.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        ' Rows 16 to 18, the first three rows of the second block of fifteen, again write 入力フラグ
        ' from their checkboxes.
        s &= ",入力フラグ = " & If(入力16.Checked = False, 0, 1)

        ' These key tests are the same as those of DIV 3, the previous flag row. Flag rows and
        ' non-flag rows differ only in the SET list and the DIV value.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 16;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 17 is the middle of the three flag rows in the second group, with controls from
        ' H001017 to H000117.
        s &= " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001117.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001217.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001317.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001417.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001517.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001617.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001717.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001817.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001917.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        ' 入力17 gives the flag of DIV 17. An unticked box writes 0, not an empty value, so in these
        ' rows the column is always set to a number.
        s &= ",入力フラグ = " & If(入力17.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 17;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 18 is the last of the three flag rows in the second group of fifteen.
        s &= " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001118.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001218.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001318.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001418.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001518.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001618.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001718.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001818.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001918.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        ' 入力18 is the last checkbox read before DIV 31, so rows 19 to 30 take no flag from the
        ' screen.
        s &= ",入力フラグ = " & If(入力18.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 18, 162 amounts have been parsed and six checkboxes read.
        s &= " AND DIV = 18;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 19 returns to the shape without 入力フラグ, which continues through row 30.
        s &= " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        ' H0011 of DIV 19 comes from H001119. It is the first amount of row 19 and is parsed after
        ' 162 earlier ones.
        s &= ",H0011 =  " & Decimal.Parse(H001119.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001219.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001319.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001419.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001519.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001619.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001719.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001819.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001919.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 19;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 20 follows the no-flag shape, so its SET list holds eleven assignments: H0010, the
        ' nine amounts and H0001. Flag rows have twelve, and DIV 1 has thirteen with UPDCHK.
        s &= " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001120.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001220.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001320.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001420.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001520.Text).ToString
        ' Negative amounts keep their sign, so "-1,200" in a comma-grouping culture is written as
        ' -1200.
        s &= ",H0016 =  " & Decimal.Parse(H001620.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001720.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001820.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001920.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 20;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 21's boxes are read even when their values match what the table already holds,
        ' because each statement overwrites every column in its SET list.
        s &= " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001121.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001221.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001321.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001421.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001521.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001621.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001721.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001821.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001921.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 21;"
        s &= "UPDATE HENY092F21 SET "

        ' Unlike the amounts, the two text boxes of DIV 22 pass through no Decimal.Parse, so they
        ' cannot raise FormatException here.
        s &= " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001122.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001222.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001322.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001422.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001522.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001622.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001722.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001822.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001922.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 22;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001123.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001223.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001323.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001423.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001523.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001623.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001723.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001823.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001923.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 23, 207 amounts have been parsed.
        s &= " AND DIV = 23;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001124.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001224.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001324.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001424.Text).ToString
        ' Signs and white space may combine: " -45 " parses and is written as -45.
        s &= ",H0015 =  " & Decimal.Parse(H001524.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001624.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001724.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001824.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001924.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 24;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 25 is the tenth row of the second group of fifteen, and like rows 19 to 30 it has no
        ' checkbox.
        s &= " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001125.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001225.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001325.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001425.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001525.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001625.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001725.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001825.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001925.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 25;"
        s &= "UPDATE HENY092F21 SET "

        ' H001026 supplies H0010 of DIV 26, the eleventh row of the second group.
        s &= " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001126.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001226.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001326.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001426.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001526.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001626.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001726.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001826.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001926.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 26;"
        s &= "UPDATE HENY092F21 SET "

        ' Rows 27 to 30 finish the second group, and the checkbox rows begin again at DIV 31.
        s &= " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001127.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001227.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001327.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001427.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001527.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001627.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001727.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001827.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001927.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 27, 243 amounts have been parsed.
        s &= " AND DIV = 27;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001128.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001228.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001328.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001428.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001528.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001628.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001728.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001828.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001928.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"

        ' Each key value appears as text in all sixty statements, so the finished batch repeats
        ' the same NENDO, TCD and HCD text sixty times.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 28;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001129.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001229.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001329.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001429.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001529.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001629.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001729.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001829.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001929.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' After DIV 29, the batch holds 29 statements built from 261 parsed amounts, one statement
        ' short of half the batch.
        s &= " AND DIV = 29;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 30 closes the second group of fifteen and is the last row without a checkbox before
        ' DIV 31.
        s &= " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001130.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001230.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001330.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001430.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001530.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001630.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001730.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001830.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001930.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' DIV 30 is the halfway point: thirty of sixty statements, with 270 amounts parsed.
        s &= " AND DIV = 30;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 31 begins the third group of fifteen, and its H0010 comes from H001031.
        s &= " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001131.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001231.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001331.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001431.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001531.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001631.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001731.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001831.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001931.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        ' Rows 31 to 33, the first three rows of the third block of fifteen, write 入力フラグ.
        s &= ",入力フラグ = " & If(入力31.Checked = False, 0, 1)

        ' Flag rows share the WHERE text of every other row, and the UPDCHK test stays on DIV 1
        ' alone.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 31;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001132.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001232.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001332.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001432.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001532.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001632.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001732.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001832.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001932.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        ' 入力32 sets the flag of DIV 32: ticked gives 入力フラグ = 1, unticked gives 入力フラグ = 0.
        s &= ",入力フラグ = " & If(入力32.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 32;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 33 is the last flag row of the third group.
        s &= " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001133.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001233.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001333.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001433.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001533.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001633.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001733.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001833.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001933.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        ' 入力33 is the ninth checkbox read in this method. The last three, 入力46 to 入力48, follow in
        ' the fourth group, for twelve in all.
        s &= ",入力フラグ = " & If(入力33.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 33, 297 amounts and nine checkboxes have been read.
        s &= " AND DIV = 33;"
        s &= "UPDATE HENY092F21 SET "

        ' Rows 34 to 45 return to the eleven-assignment shape without 入力フラグ.
        s &= " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001134.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001234.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001334.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001434.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001534.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001634.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001734.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001834.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001934.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 34;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001135.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001235.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001335.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001435.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001535.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001635.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001735.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001835.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001935.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"

        ' The key tests use lower-case where and and, while the UPDCHK and DIV tests use
        ' upper-case AND. SQL keywords ignore case, so the mix has no effect on the statement.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 35;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001136.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001236.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001336.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001436.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001536.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001636.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001736.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001836.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001936.Text).ToString
        ' H000136 feeds H0001 and H001036 feeds H0010. The two column names differ only in digit
        ' order, so each box must stay paired with its own column.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 36, 324 amounts have been parsed, nine for each of the first 36 rows.
        s &= " AND DIV = 36;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001037.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001137.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001237.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001337.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001437.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001537.Text).ToString
        ' Spaces inside a number are not allowed: "1 000" throws FormatException in a culture
        ' whose group separator is a comma.
        s &= ",H0016 =  " & Decimal.Parse(H001637.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001737.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001837.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001937.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000137.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 37;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 38 sits in the third group with rows 34 to 45, none of which touch 入力フラグ.
        s &= " H0010 = '" & cm.SanitizeSQL(H001038.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001138.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001238.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001338.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001438.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001538.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001638.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001738.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001838.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001938.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000138.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 38;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001039.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001139.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001239.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001339.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001439.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001539.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001639.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001739.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001839.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001939.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000139.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Thirty-nine statements are now complete, with 351 amounts parsed.
        s &= " AND DIV = 39;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 40 reads H001040 through H001940 and H000140, and all nine of its amount boxes must
        ' parse before the build moves on to DIV 41.
        s &= " H0010 = '" & cm.SanitizeSQL(H001040.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001140.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001240.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001340.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001440.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001540.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001640.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001740.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001840.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001940.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000140.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 40;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001041.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001141.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001241.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001341.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001441.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001541.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001641.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001741.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001841.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001941.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000141.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 41;"
        s &= "UPDATE HENY092F21 SET "

        ' The text and amounts of DIV 42 are independent of DIV 41's, and no value is carried from
        ' one statement to the next.
        s &= " H0010 = '" & cm.SanitizeSQL(H001042.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001142.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001242.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001342.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001442.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001542.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001642.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001742.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001842.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001942.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000142.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 42;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001043.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001143.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001243.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001343.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001443.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001543.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001643.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001743.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001843.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001943.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000143.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 43, 387 amounts have been parsed.
        s &= " AND DIV = 43;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001044.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001144.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001244.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001344.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001444.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001544.Text).ToString
        ' Only one decimal point is allowed: "1.2.3" throws FormatException.
        s &= ",H0016 =  " & Decimal.Parse(H001644.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001744.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001844.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001944.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000144.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 44;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 45 closes the third group of fifteen, and the next statement, DIV 46, reads a
        ' checkbox again.
        s &= " H0010 = '" & cm.SanitizeSQL(H001045.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001145.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001245.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001345.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001445.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001545.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001645.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001745.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001845.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001945.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000145.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Three quarters of the batch are built at DIV 45: 45 statements and 405 parsed amounts.
        s &= " AND DIV = 45;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 46 opens the fourth and last group of fifteen.
        s &= " H0010 = '" & cm.SanitizeSQL(H001046.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001146.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001246.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001346.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001446.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001546.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001646.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001746.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001846.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001946.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000146.Text) & "'"
        ' Rows 46 to 48 are the last rows that write 入力フラグ. Rows 49 to 60 leave it untouched.
        s &= ",入力フラグ = " & If(入力46.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 46;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001047.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001147.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001247.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001347.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001447.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001547.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001647.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001747.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001847.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001947.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000147.Text) & "'"
        ' 入力47 is the eleventh of the twelve checkboxes this method reads.
        s &= ",入力フラグ = " & If(入力47.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 47;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001048.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001148.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001248.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001348.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001448.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001548.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001648.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001748.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001848.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001948.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000148.Text) & "'"
        ' 入力48 is the last checkbox read, and every statement after this one has eleven
        ' assignments.
        s &= ",入力フラグ = " & If(入力48.Checked = False, 0, 1)

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' After DIV 48, 432 amounts and all twelve checkboxes have been read.
        s &= " AND DIV = 48;"
        s &= "UPDATE HENY092F21 SET "

        ' Rows 49 to 60 are the last twelve rows, and all of them follow the no-flag shape.
        s &= " H0010 = '" & cm.SanitizeSQL(H001049.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001149.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001249.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001349.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001449.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001549.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001649.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001749.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001849.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001949.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000149.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 49;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001050.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001150.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001250.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001350.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001450.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001550.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001650.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001750.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001850.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001950.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000150.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Fifty statements are complete, and ten remain, with 90 amounts still to parse.
        s &= " AND DIV = 50;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001051.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001151.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001251.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001351.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001451.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001551.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001651.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001751.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001851.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001951.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000151.Text) & "'"

        ' Like every WHERE part, this one ends without a semicolon. Only the DIV piece that
        ' follows closes the statement.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 51;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001052.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001152.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001252.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001352.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001452.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001552.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001652.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001752.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001852.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001952.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000152.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 52;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001053.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001153.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001253.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001353.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001453.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001553.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001653.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001753.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001853.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001953.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000153.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 53, 477 amounts have been parsed.
        s &= " AND DIV = 53;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001054.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001154.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001254.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001354.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001454.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001554.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001654.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001754.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001854.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001954.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000154.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 54;"
        s &= "UPDATE HENY092F21 SET "

        ' DIV 55 is the tenth row of the last group of fifteen, which began at DIV 46.
        s &= " H0010 = '" & cm.SanitizeSQL(H001055.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001155.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001255.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001355.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001455.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001555.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001655.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001755.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001855.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001955.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000155.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 55;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001056.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001156.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001256.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001356.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001456.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001556.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001656.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001756.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001856.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001956.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000156.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 56;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001057.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001157.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001257.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001357.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001457.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001557.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001657.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001757.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001857.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001957.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000157.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' Three statements remain after DIV 57, for DIV 58, 59 and 60.
        s &= " AND DIV = 57;"
        s &= "UPDATE HENY092F21 SET "

        s &= " H0010 = '" & cm.SanitizeSQL(H001058.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001158.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001258.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001358.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001458.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001558.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001658.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001758.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001858.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001958.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000158.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' At DIV 58, 522 amounts have been parsed, and the last eighteen belong to rows 59 and 60.
        s &= " AND DIV = 58;"
        s &= "UPDATE HENY092F21 SET "

        ' Row 59 is the second-to-last row, with controls ending in 59.
        s &= " H0010 = '" & cm.SanitizeSQL(H001059.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001159.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001259.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001359.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001459.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001559.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001659.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001759.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001859.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001959.Text).ToString
        s &= ",H0001 = '" & cm.SanitizeSQL(H000159.Text) & "'"

        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        s &= " AND DIV = 59;"
        s &= "UPDATE HENY092F21 SET "

        ' The boxes of DIV 60 end in 60, the highest suffix used, and H001960 below is the 540th
        ' and last amount parsed.
        s &= " H0010 = '" & cm.SanitizeSQL(H001060.Text) & "'"
        s &= ",H0011 =  " & Decimal.Parse(H001160.Text).ToString
        s &= ",H0012 =  " & Decimal.Parse(H001260.Text).ToString
        s &= ",H0013 =  " & Decimal.Parse(H001360.Text).ToString
        s &= ",H0014 =  " & Decimal.Parse(H001460.Text).ToString
        s &= ",H0015 =  " & Decimal.Parse(H001560.Text).ToString
        s &= ",H0016 =  " & Decimal.Parse(H001660.Text).ToString
        s &= ",H0017 =  " & Decimal.Parse(H001760.Text).ToString
        s &= ",H0018 =  " & Decimal.Parse(H001860.Text).ToString
        s &= ",H0019 =  " & Decimal.Parse(H001960.Text).ToString
        ' H000160 is the last text box read. After it, only the key values and the DIV number are
        ' appended.
        s &= ",H0001 = '" & cm.SanitizeSQL(H000160.Text) & "'"

        ' This WHERE part is the last in the batch, and only DIV 60 with the final semicolon
        ' follows it.
        s &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 001 and 887"
        ' DIV 60 is the last row of the sheet. A further row would need its own complete statement
        ' after this one, with controls numbered 61.
        s &= " AND DIV = 60;"

        ' A full save parses 540 amount boxes (60 rows times 9 columns), and any single failure
        ' stops the whole build. On success the string holds sixty semicolon-terminated statements
        ' with DIV 1 first.
        Return s
    End Function

End Class
