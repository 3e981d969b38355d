Partial Public Class H081F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one command text holding sixty UPDATE statements against HENY09F11, for DIV 1 to 60
    ''' in ascending order, each closed by a semicolon. The function only returns the string;
    ''' running it, and any transaction around it, happens in the caller. Every statement uses the
    ''' same NENDO, TCD and HCD values plus its own DIV. No statement inserts, so a DIV row that
    ''' does not yet exist for the key is skipped without notice. Each row takes its values from the
    ''' controls whose names end in the two-digit DIV number. For example, DIV 37 reads H001037 for
    ''' H0010, H001137 for H0011, H016137 for H0161 and H000137 for H0001. Each row has ten numeric
    ''' columns and two text columns, so one call makes six hundred decimal.Parse calls and places
    ''' one hundred twenty text values.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' Visual Basic treats the function name as the return variable, so this line and every
        ' later assignment build the returned value in place. Starting from an empty string makes
        ' the batch begin directly with the first UPDATE keyword.
        Sql_Update_Set_01 = ""
        ' The literal ends in a space and the H0010 piece after it starts with one, so the
        ' statement reads "SET  H0010", which parses the same as a single space. The same literal
        ' opens all sixty statements, so the table name is spelled out sixty times and a rename
        ' has to reach every copy.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H0010 and H0001 are the only values written as quoted text in each statement. The single
        ' quotes are added here, outside the cm.SanitizeSQL call, so that call's result lands
        ' between them. Every other SET value goes in without quotes.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' decimal.Parse runs while the string is being built. An empty box, non-numeric text, or a
        ' value past the decimal range throws FormatException or OverflowException here, and the
        ' function returns nothing. Because the batch has not been sent yet, none of the sixty
        ' rows is written in that case, so a blank cell must hold 0 rather than be left empty. The
        ' default number style accepts surrounding white space, a leading sign, one decimal point
        ' and group separators. For example, " 1,234 " parses to 1234 where the comma is the group
        ' separator, and ToString writes it back as 1234 with no separator. Decimal keeps the
        ' scale of its input, so "2.50" goes into the SQL as 2.50, not 2.5. The value is placed in
        ' the statement unquoted.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001101.Text).ToString
        ' A leading minus is accepted, so "-5" in H001201 goes in as "H0012 =  -5", which SQL
        ' reads as a negative number. The default style also takes a trailing sign: "5-" parses to
        ' -5, and ToString writes it with the sign in front as "-5".
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001201.Text).ToString
        ' Pieces are built left to right and the statements in DIV order, so H001301 is read only
        ' after H001201 has parsed. The first box in that order that fails ends the call. The
        ' FormatException message does not name the control, so the exception alone does not show
        ' which of the six hundred boxes held the bad text.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001301.Text).ToString
        ' H0161 is read from the H0161nn box and sits between H0013 and H0014 in the list. The
        ' order of assignments in a SET list has no effect on the result, so it is kept in the
        ' same spot in all sixty blocks only to keep them comparable line by line.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016101.Text).ToString
        ' Exponent notation is outside the default number style. "1E3" throws FormatException even
        ' though it means 1000, while "1000" parses.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001401.Text).ToString
        ' A currency sign, parentheses or letters also fail: "$5", "(5)" and "12a" each throw
        ' FormatException. Text that carries display formatting has to be reduced to digits, a
        ' sign, a point and group separators before this function reads it.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001501.Text).ToString
        ' Leading zeros are dropped. "007" parses to 7 and the statement receives "H0016 =  7", so
        ' a zero-padded entry does not reach the SQL in its padded form.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001601.Text).ToString
        ' A bare fraction is accepted: ".5" parses to 0.5 and ToString writes "0.5", so the value
        ' enters the SQL with a leading zero however it was typed. A trailing point is accepted
        ' too, so "1." parses to 1 and is written as "1".
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001701.Text).ToString
        ' The largest decimal is 79228162514264337593543950335. That text parses, but one more,
        ' 79228162514264337593543950336, throws OverflowException, and the same bound holds with a
        ' minus sign at the low end. A value that passes here but that the database will not store
        ' fails only later, when the caller runs the batch.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001801.Text).ToString
        ' The numeric columns end here. A column added to the table has to be added to all sixty
        ' blocks, with the matching control suffix. A block that misses it leaves that column on
        ' that one DIV unchanged, and no error points to it.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001901.Text).ToString
        ' DIV 1's SET list holds thirteen assignments: the H0010 and H0001 texts, ten numbers, and
        ' the UPDCHK stamp that follows. The other thirty-five unflagged rows stop at H0001 with
        ' twelve. The twenty-four flag rows put 入力フラグ where DIV 1 puts UPDCHK. What follows H0001
        ' therefore differs by block, and it must start with a comma whenever it is another
        ' assignment.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' The new stamp is gupdchk(0), and only the DIV 1 row receives it; rows 2 to 60 never get
        ' an UPDCHK value from this batch. As an example, say the page holds gupdchk(1) = A and
        ' gupdchk(0) = B. A first save turns A into B on DIV 1. A second save from the same page
        ' state still compares against A, so it updates nothing on DIV 1 while still rewriting
        ' rows 2 to 60, unless both slots are refreshed in between. When the two slots hold the
        ' same value, the test still runs but the stamp never moves, so any later save carrying
        ' that value keeps matching.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",UPDCHK = '" & gupdchk(0) & "'"
        ' Every statement narrows to the same key: NENDO is compared as quoted text, and TCD and
        ' HCD as bare values, so those two must render through ToString as something SQL reads as
        ' a number. In Visual Basic, + binds tighter than &, so on these continued lines each
        ' ToString result is joined to the next literal before the & chain runs. The explicit
        ' ToString keeps that + a string join; a numeric operand without it would turn the + into
        ' an arithmetic attempt. SQL reads 001 as the number 1, so the last condition limits HCD
        ' to 1 through 887 inclusive. If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ falls outside that range, all sixty
        ' statements match nothing, and the batch completes without writing a row and without an
        ' error.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' This is the only guarded statement in the batch. It matches DIV 1 only while the stored
        ' UPDCHK still equals gupdchk(1). If another save has changed that stamp in the meantime,
        ' this statement affects zero rows and the database raises no error. The other fifty-nine
        ' statements carry no UPDCHK condition and are matched by NENDO, TCD, HCD and DIV alone,
        ' so rows 2 to 60 are still written. A conflict therefore shows only as a zero count on
        ' this one statement. Keep the UPDCHK test here and the UPDCHK assignment above on the
        ' same statement. Moving one without the other either changes the stamp without checking
        ' it, or checks it without ever changing it.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND UPDCHK = '" & gupdchk(1) & "'"
        ' DIV 1 closes the first statement. The semicolon is what separates it from the next
        ' UPDATE, which is appended with no space between them. Without it, the two statements
        ' would run together into text the database cannot parse.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 1;"

        ' From DIV 2 onward, statements neither set nor test UPDCHK. Otherwise each block follows
        ' the DIV 1 pattern: H0010 and H0001 as text, ten numeric columns, then the shared key and
        ' this DIV. DIV 2 to 6 write no 入力フラグ, so those rows keep whatever flag they already hold.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' From here on, every control in a block must carry the same two-digit suffix as the DIV
        ' at the block's end. A block copied with a stale suffix would write another row's screen
        ' values into this DIV, and nothing in the SQL would reject it.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        ' For DIV 2 the box names change only in their last two digits: H0011 followed by 02 gives
        ' H001102. Each text box name here is a five-character column code plus a two-digit row
        ' number, so the first five characters give the column and the last two give the DIV.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001102.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001202.Text).ToString
        ' The SQL receives the decimal's own text, not the typed text. "+12" and " 12 " both
        ' arrive as "12". A value pasted with a trailing tab or line break, as from a spreadsheet
        ' cell, parses the same way, because tab and line-break characters count as white space at
        ' either end.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001302.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016102.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001402.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001502.Text).ToString
        ' The leading comma belongs to this piece, not to the one before. H0010 is the one
        ' assignment in each block written without a comma. A column placed ahead of it must take
        ' the comma-free form and give H0010 a comma; otherwise the text reads "SET ,H0010" or
        ' runs two assignments together.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001602.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001702.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001802.Text).ToString
        ' When this line finishes, twenty parses have succeeded, ten for DIV 1 and ten for DIV 2.
        ' A bad value in H001103, the next numeric box, would still throw away both finished
        ' statements, because the function hands back its text only when it runs to the end.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001902.Text).ToString
        ' Nothing is set after H0001 in DIV 2, so this piece closes the SET list. The where piece
        ' after it brings its own two leading spaces, which keep the closing quote and the keyword
        ' apart.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' The key conditions are repeated word for word in every statement. A change to the key
        ' has to be made in all sixty copies. A statement left with the old text would update rows
        ' under a different key, or none.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' If no DIV 2 row exists for the key, this statement affects nothing and the following
        ' statements still run. The same holds for every DIV after it, since none of them is
        ' conditioned on the one before.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 2;"

        ' Strings in .NET are immutable, so each & here creates a new string that holds all the
        ' text so far. By this block the value already holds two full statements. Each later
        ' append copies a longer string than the one before it, and the last appends copy nearly
        ' the whole batch.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H001003 supplies H0010 for DIV 3. The opening quote is in the literal before the call
        ' and the closing quote is in the literal after it. Dropping either one would leave the
        ' quotes unbalanced, and the text that follows would be read as part of a text value.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001103.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001203.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001303.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016103.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001403.Text).ToString
        ' For DIV 3 the numeric boxes are read in the order H001103, H001203, H001303, H016103,
        ' then H001403 through H001903. The assignments appear in the statement in that same
        ' order.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001503.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001603.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001703.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001803.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001903.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        ' The where piece opens with two spaces to stay apart from what precedes it. Here that is
        ' the closing quote of H0001, giving "...'  where NENDO". On flag rows the character
        ' before it is the flag digit, and without the spaces the two would run together as
        ' "1where".
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' The leading space keeps the literal 887 from the piece before apart from AND. Without it
        ' the text would read "887AND DIV = 3;", which the parser cannot split into a number and a
        ' keyword.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 3;"

        ' No two statements share a DIV literal, so no row is matched by two of them and the end
        ' state does not depend on the order of the blocks. A block can be moved without changing
        ' the result, as long as it moves whole, from its UPDATE through its semicolon.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001104.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001204.Text).ToString
        ' The H0161 box for DIV 4 is H016104. Its name does not start with H001, so a search for
        ' "H001" meant to find a row's boxes finds ten of them, H001004 through H001904. It misses
        ' both H016104 and the H0001 box, H000104.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001304.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016104.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001404.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001504.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001604.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001704.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001804.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001904.Text).ToString
        ' H000104 supplies H0001 for DIV 4. Like H0010, it goes in as quoted text, so an entry of
        ' 12 arrives as the literal '12'. Unlike the ten boxes between the two text columns, it is
        ' not checked as a number at this stage.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        ' The where expression spans four physical lines. Each " _" at a line end continues the
        ' same assignment, so the four pieces form one statement. Dropping an underscore would end
        ' the assignment early and leave the next line as a stray expression, which does not
        ' compile.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' After this semicolon, four statements are complete and forty numeric boxes have been
        ' parsed. Blocks are appended in ascending DIV order from 1, so the number of finished
        ' statements equals the DIV just written.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 4;"

        ' From this block on, the statements differ only in their two-digit suffixes, their DIV
        ' literal, and whether a flag assignment is present. The table, the column list up to
        ' H0001 and the key text are the same in each.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001105.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001205.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001305.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016105.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001405.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001505.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001605.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001705.Text).ToString
        ' A box holding only a sign or only a point, such as "-" or ".", throws FormatException
        ' because there is no digit to read. The same happens with two points, as in "1.2.3", or
        ' with two signs, as in "--5".
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001805.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001905.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        ' The key values are read again for each statement rather than once. This function assigns
        ' none of them, so all sixty copies carry the same key text. A change to those fields
        ' between two calls changes every statement of the next batch together.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 5;"

        ' A save rewrites DIV 6 from its boxes even when none of them changed, because the only
        ' stored value any statement compares is UPDCHK on DIV 1. A row the user never touched on
        ' screen still receives its displayed values again.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001106.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001206.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001306.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016106.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001406.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001506.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001606.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001706.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001806.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001906.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 6;"

        ' DIV 7 is the first row that also writes 入力フラグ. The rows that do so come in runs of
        ' three: 7 to 9, 13 to 15, 22 to 24, 28 to 30, 37 to 39, 43 to 45, 52 to 54 and 58 to 60,
        ' twenty-four rows in all. In each of them, the checkbox 入力nn with the same two-digit
        ' number supplies the value. The other thirty-six rows do not name the column, so their
        ' stored flag is never changed by this batch.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' The first twelve assignments of DIV 7 match those of DIV 2 to 6 in order and spacing.
        ' The flag assignment after H0001 is the only addition, so this block is one line longer
        ' than its unflagged neighbours.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001107.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001207.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001307.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016107.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001407.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001507.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001607.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001707.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001807.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001907.Text).ToString
        ' Here H0001 is not the last SET item, because the flag assignment follows with its own
        ' leading comma. Removing that line would still leave a valid statement, but one that no
        ' longer updates the flag on DIV 7.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        ' If(..., 1, 0) yields an Integer, so the flag enters the SQL as the bare digit 1 for a
        ' ticked box and 0 for an unticked one. The flag is rewritten on every save: a row that
        ' held 1 gets 0 if the box is unticked when the user saves.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力07.Checked, 1, 0)
        ' In flag rows the where piece follows the flag digit directly. The text reads "入力フラグ = 1
        ' where NENDO" for a ticked 入力07 and "入力フラグ = 0  where NENDO" for a clear one.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 7;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001108.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001208.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001308.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016108.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001408.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001508.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001608.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001708.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001808.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001908.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        ' 入力08 supplies the flag for DIV 8. The checkbox follows the same suffix rule as the text
        ' boxes. A box named for another row here would set DIV 8's flag from that row's tick,
        ' while the text values would still come from row 08.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力08.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' The DIV literal is written as a plain number, 8, while the boxes above carry the padded
        ' suffix 08; both name the same row. From DIV 10 on, the two forms look alike, as in
        ' suffix 10 and DIV = 10.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 8;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001109.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001209.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001309.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016109.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001409.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001509.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001609.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001709.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001809.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001909.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        ' The flag column name is written without brackets or quotes and appears in twenty-four
        ' lines, one per flag row. Renaming the column means editing each of them. A copy that was
        ' missed would name a column that no longer exists, and its statement would fail when the
        ' batch runs.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力09.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 9;"

        ' DIV 10 to 12 do not name 入力フラグ, so their stored flag is kept through every save from
        ' this screen.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' In H001010 the column code is H0010 and the suffix is 10; the name is not H00101
        ' followed by 0. Reading the last two characters as the row number works for every box
        ' from 01 to 60.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001110.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001210.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001310.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016110.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001410.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001510.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001610.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001710.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001810.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001910.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        ' With TCD rendering as 13 and HCD as 5, this piece produces "  where NENDO =  '…'   and
        ' TCD =  13   and   HCD =  5  and   HCD between 001 and 887". The next line adds " AND DIV
        ' = 10;". The runs of spaces have no effect on how the statement runs.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' The where text alone does not name a DIV. The DIV piece both limits the statement to one
        ' row and supplies the semicolon. Without it, this block's text would run straight into
        ' the next UPDATE as "887UPDATE", and the batch would not parse.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 10;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001111.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001211.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001311.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016111.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001411.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001511.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001611.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001711.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001811.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001911.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' Suppose two blocks carried the same DIV literal, so that two statements both ended in
        ' "DIV = 11;". The later one would overwrite the earlier one's values on that row. The row
        ' meant for the other block would be left unchanged, with no error.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 11;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001112.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001212.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001312.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016112.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001412.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001512.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001612.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001712.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001812.Text).ToString
        ' White space counts only at the ends. " 12 " parses to 12, but "1 2" throws
        ' FormatException, so a space inside the digits stops the whole build.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001912.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 12 closes the three-row gap between the first two flag runs. The next statement, DIV
        ' 13, restarts the flag assignment.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 12;"

        ' DIV 13 to 15 write 入力フラグ from 入力13 to 入力15, so the flag on these rows follows the
        ' checkbox on each save.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001113.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001213.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001313.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016113.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001413.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001513.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001613.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001713.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001813.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001913.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        ' The gaps between flag runs alternate between three and six rows: 10–12, 16–21, 25–27,
        ' 31–36, 40–42, 46–51 and 55–57. Together with DIV 1 to 6 ahead of the first run, they
        ' make up the thirty-six rows that carry no flag assignment.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力13.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 13;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001114.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001214.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001314.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016114.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001414.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001514.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001614.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001714.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001814.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001914.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力14.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 14;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001115.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001215.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001315.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016115.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001415.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001515.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001615.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001715.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001815.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001915.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        ' Each flag assignment reads only its own box. With 入力13 and 入力15 ticked and 入力14 clear,
        ' DIV 13 to 15 receive 1, 0 and 1 in that order; a tick never carries over to a
        ' neighbouring row.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力15.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' After DIV 15, one hundred fifty numeric parses and six of the twenty-four flag
        ' assignments are in the text, a quarter of each total.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 15;"

        ' DIV 16 to 21, six rows, leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        ' Digits must be the ASCII characters 0 to 9. Full-width digits such as "１２" throw
        ' FormatException, so an entry typed in a full-width input mode stops the build until it
        ' is converted.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001116.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001216.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001316.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016116.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001416.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001516.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001616.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001716.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001816.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001916.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 16;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        ' decimal.Parse without a format provider takes its point and group characters from the
        ' current culture of the running thread. Which separators this box may contain therefore
        ' depends on the culture the request runs under.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001117.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001217.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001317.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016117.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001417.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001517.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001617.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001717.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001817.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001917.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 17;"

        ' With each numeric box of row 18 holding 0, the statement reads "UPDATE HENY09F11 SET
        ' H0010 = '…',H0011 =  0,H0012 =  0,H0013 =  0,H0161 =  0,H0014 =  0". It continues the
        ' same way through H0019 and H0001, then the key and " AND DIV = 18;". Each comma sits
        ' right after the value before it, with no space.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001118.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001218.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001318.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016118.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001418.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001518.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001618.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001718.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001818.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001918.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 18;"

        ' When this block starts, eighteen statements and one hundred eighty numeric parses are
        ' finished. None of that work survives an exception in the remaining forty-two blocks,
        ' because nothing is returned until the end.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001119.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001219.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001319.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016119.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001419.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001519.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001619.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001719.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001819.Text).ToString
        ' H001919 is the tenth and last number box for DIV 19. A value such as 3.14159 goes into
        ' the SQL with all five decimals, since this function does no rounding of its own.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001919.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 19;"

        ' The twentieth statement starts here. Whether it changes a row depends on the database
        ' holding DIV 20 under the key; the statement text is built the same way in either case.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001120.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001220.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001320.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016120.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001420.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001520.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001620.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001720.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001820.Text).ToString
        ' These boxes are read whether or not the user touched row 20. A screen row that was never
        ' filled in still needs a parsable number in each of its ten numeric boxes for the save to
        ' go ahead.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001920.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 20;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001121.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001221.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001321.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016121.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001421.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001521.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001621.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001721.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001821.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001921.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 21 closes the six-row gap. The next statement, DIV 22, starts the third flag run.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 21;"

        ' DIV 22 to 24 write 入力フラグ from 入力22 to 入力24.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H001022 supplies H0010 for DIV 22, the first row of the third run. The text boxes of
        ' flag rows are read in the same way as those of other rows; only the extra flag line sets
        ' these blocks apart.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001122.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001222.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001322.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016122.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001422.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001522.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001622.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001722.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001822.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001922.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        ' A DIV whose remainder after division by fifteen is 7, 8, 9, 13, 14 or 0 carries a flag
        ' assignment. For example, 45 leaves 0 and is flagged, while 40 leaves 10 and is not. The
        ' run starts therefore repeat every fifteen rows: 7, 22, 37 and 52, and 13, 28, 43 and 58.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力22.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 22;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001123.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001223.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001323.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016123.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001423.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001523.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001623.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001723.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001823.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001923.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        ' 入力23 feeds DIV 23 alone. The Checked value is turned into a single digit, so this row's
        ' statement differs from a clear-box save only in that one character before the where
        ' piece.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力23.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 23;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001124.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001224.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001324.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016124.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001424.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001524.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001624.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001724.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001824.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001924.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力24.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' After DIV 24, nine of the twenty-four flag assignments are in the text: 7 to 9, 13 to 15
        ' and 22 to 24.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 24;"

        ' DIV 25 to 27 leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001125.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001225.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001325.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016125.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001425.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001525.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001625.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001725.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001825.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001925.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 25;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001126.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001226.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001326.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016126.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001426.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001526.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001626.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001726.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001826.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001926.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 26;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' The two text columns bracket the numeric ones in every block. H0010 opens the SET list,
        ' and H0001 ends the part that all sixty statements share. The quotes for H001027 come
        ' from the literals on either side of the call.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001127.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001227.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001327.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016127.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001427.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001527.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001627.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001727.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001827.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001927.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 27;"

        ' DIV 28 to 30 write 入力フラグ from 入力28 to 入力30.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001128.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001228.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001328.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016128.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001428.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001528.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001628.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001728.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001828.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001928.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        ' 入力28 starts the fourth run. In the flag rows, the flag assignment comes after H0001 and
        ' before the where piece each time, so the two flagged layouts of a block differ only by
        ' this one line.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力28.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 28;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001129.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001229.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001329.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016129.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001429.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001529.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001629.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001729.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001829.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001929.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力29.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 29;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001130.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001230.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001330.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016130.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001430.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001530.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001630.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001730.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001830.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001930.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力30.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 30 ends the first half of the batch. Thirty statements, three hundred numeric parses
        ' and twelve flag assignments are done, exactly half of each total.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 30;"

        ' DIV 31 to 36, six rows, leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H001031 supplies H0010 for DIV 31, the first row of a six-row gap. As in DIV 16 to 21,
        ' the block ends at H0001 and the stored flag of these rows is not named.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001131.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001231.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001331.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016131.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001431.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001531.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001631.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001731.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001831.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001931.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 31;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        ' decimal is written in lower case. Visual Basic ignores case in keywords and type names,
        ' so this is the Decimal type. .ToString without parentheses is still the method call,
        ' since a method with no arguments may be called without them.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001132.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001232.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001332.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016132.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001432.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001532.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001632.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001732.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001832.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001932.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' At this point thirty-two of the sixty statements are complete. The text of each one
        ' depends only on the screen and the key fields, not on any statement before it.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 32;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001133.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001233.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001333.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016133.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001433.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001533.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001633.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001733.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001833.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001933.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 33 uses the same key text as the thirty-two statements before it. If the key fields
        ' render a value that matches no row, this statement and all the others change nothing,
        ' and the batch still completes.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 33;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001134.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001234.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001334.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016134.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001434.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001534.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001634.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001734.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001834.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001934.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' The DIV literal 34 and the suffix 34 on the boxes above must agree. A copy with a
        ' different DIV would write this row's screen values into another row of the same key.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 34;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001135.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001235.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001335.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016135.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001435.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001535.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001635.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001735.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001835.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001935.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' After this statement thirty-five rows are covered. Rows whose DIV exists under the key
        ' are overwritten in full for the listed columns, and none is skipped because its values
        ' are unchanged.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 35;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001136.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001236.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001336.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016136.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001436.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001536.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001636.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001736.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001836.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001936.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 36 closes the six-row gap. DIV 37 restarts the flag assignment for the fifth run.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 36;"

        ' DIV 37 to 39 write 入力フラグ from 入力37 to 入力39.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001037.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001137.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001237.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001337.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016137.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001437.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001537.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001637.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001737.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001837.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001937.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000137.Text) & "'"
        ' With 入力37 ticked, the DIV 37 statement ends "…,H0001 = '…',入力フラグ = 1  where NENDO …  AND
        ' DIV = 37;". The flag is the last value set before the key.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力37.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 37;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001038.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001138.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001238.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001338.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016138.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001438.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001538.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001638.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001738.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001838.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001938.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000138.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力38.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 38;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001039.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001139.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001239.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001339.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016139.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001439.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001539.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001639.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001739.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001839.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001939.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000139.Text) & "'"
        ' 入力39 ends the fifth run. Only the checkboxes of the eight runs are read by this
        ' function, twenty-four in all, against sixty rows of text boxes.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力39.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 39;"

        ' DIV 40 to 42 leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001040.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001140.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001240.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001340.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016140.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001440.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001540.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001640.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001740.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001840.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001940.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000140.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 40 sits in a three-row gap. By the remainder rule, 40, 41 and 42 leave 10, 11 and 12
        ' after division by fifteen, none of which is in the flagged set.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 40;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001041.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001141.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001241.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001341.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016141.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001441.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001541.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001641.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001741.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001841.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001941.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000141.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' After DIV 41 the text holds forty-one statements and four hundred ten successful parses.
        ' A failure anywhere in the last nineteen blocks would still return nothing.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 41;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001042.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001142.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001242.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001342.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016142.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001442.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001542.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001642.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001742.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001842.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001942.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000142.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 42;"

        ' DIV 43 to 45 write 入力フラグ from 入力43 to 入力45.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001043.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001143.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001243.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001343.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016143.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001443.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001543.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001643.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001743.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001843.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001943.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000143.Text) & "'"
        ' 入力43 starts the sixth run. Its remainder after division by fifteen is 13, the same as
        ' DIV 13 and DIV 28, which start the second and fourth runs.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力43.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 43;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001044.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001144.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001244.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001344.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016144.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001444.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001544.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001644.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001744.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001844.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001944.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000144.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力44.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 44;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001045.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001145.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001245.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001345.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016145.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001445.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001545.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001645.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001745.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001845.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001945.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000145.Text) & "'"
        ' After DIV 45, four hundred fifty parses and eighteen flag assignments are in the text,
        ' three quarters of each total. The last quarter still has to build without an exception
        ' for any of it to be returned.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力45.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 45;"

        ' DIV 46 to 51, six rows, leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H001046 supplies H0010 for DIV 46, the start of the last six-row gap. Its remainder
        ' after division by fifteen is 1, the same as DIV 1, 16 and 31, which also lack a flag.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001046.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001146.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001246.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001346.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016146.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001446.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001546.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001646.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001746.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001846.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001946.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000146.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 46;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001047.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001147.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001247.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001347.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016147.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001447.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001547.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001647.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001747.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001847.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001947.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000147.Text) & "'"
        ' For DIV 47 the key piece is identical to the one in DIV 2; only the DIV literal on the
        ' next line tells the two statements apart.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 47;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001048.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001148.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001248.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001348.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016148.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001448.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001548.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001648.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001748.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001848.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001948.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000148.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 48;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001049.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001149.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001249.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001349.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016149.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001449.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001549.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001649.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001749.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001849.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001949.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000149.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' If the database holds no DIV 49 row under the key, this statement affects nothing and
        ' the two statements around it run as usual.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 49;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001050.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001150.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001250.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001350.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016150.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001450.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001550.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001650.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001750.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001850.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001950.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000150.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 50;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001051.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001151.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001251.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001351.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016151.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001451.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001551.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001651.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001751.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001851.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001951.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000151.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 51 closes the last six-row gap. Only the seventh flag run, one three-row gap and the
        ' eighth run remain.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 51;"

        ' DIV 52 to 54 write 入力フラグ from 入力52 to 入力54.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001052.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001152.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001252.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001352.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016152.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001452.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001552.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001652.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001752.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001852.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001952.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000152.Text) & "'"
        ' 入力52 starts the seventh run. 52 leaves 7 after division by fifteen, the same as 7, 22
        ' and 37, which start the first, third and fifth runs.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力52.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 52;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001053.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001153.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001253.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001353.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016153.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001453.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001553.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001653.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001753.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001853.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001953.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000153.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力53.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 53;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001054.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001154.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001254.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001354.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016154.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001454.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001554.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001654.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001754.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001854.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001954.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000154.Text) & "'"
        ' 入力54 ends the seventh run. By now twenty-one of the twenty-four flag assignments are in
        ' the text, and only 58 to 60 remain.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力54.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 54;"

        ' DIV 55 to 57 leave 入力フラグ untouched.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001055.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001155.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001255.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001355.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016155.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001455.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001555.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001655.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001755.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001855.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001955.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000155.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 55 opens the last three-row gap, whose remainders after division by fifteen are 10,
        ' 11 and 12, the same as DIV 10 to 12, 25 to 27 and 40 to 42.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 55;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001056.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001156.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001256.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001356.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016156.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001456.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001556.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001656.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001756.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001856.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001956.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000156.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 56;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001057.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001157.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001257.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001357.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016157.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001457.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001557.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001657.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001757.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001857.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001957.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000157.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 57 ends the last gap. From here only the three flag rows of the final run remain to
        ' be appended.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 57;"

        ' DIV 58 to 60, the last run, write 入力フラグ from 入力58 to 入力60.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001058.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001158.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001258.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001358.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016158.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001458.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001558.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001658.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001758.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001858.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001958.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000158.Text) & "'"
        ' The last run sits at the very end of the batch. A build failure in any box of DIV 58 to
        ' 60 still discards the fifty-seven statements already built.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力58.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 58;"

        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001059.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001159.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001259.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001359.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016159.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001459.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001559.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001659.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001759.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001859.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001959.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000159.Text) & "'"
        ' 入力59 is the second-to-last checkbox read. As in the other flag rows, its value is fixed
        ' as a digit in the text, so changing the box after this function returns does not change
        ' the batch.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力59.Checked, 1, 0)
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 59;"

        ' In this last statement, as in each block, only the closing DIV piece limits the update
        ' to one row. If it were dropped here, no following UPDATE would collide with the text.
        ' The statement would then match every DIV row under the key and write row 60's values
        ' into all of them.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "UPDATE HENY09F11 SET "
        ' H001060 is the last H0010 box read. No box with a suffix above 60 is read, so rows with
        ' a DIV above 60, if the key has any, are left untouched by this batch.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " H0010 = '" & cm.SanitizeSQL(H001060.Text) & "'"
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0011 =  " & decimal.Parse(H001160.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0012 =  " & decimal.Parse(H001260.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0013 =  " & decimal.Parse(H001360.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0161 =  " & decimal.Parse(H016160.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0014 =  " & decimal.Parse(H001460.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0015 =  " & decimal.Parse(H001560.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0016 =  " & decimal.Parse(H001660.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0017 =  " & decimal.Parse(H001760.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0018 =  " & decimal.Parse(H001860.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0019 =  " & decimal.Parse(H001960.Text).ToString
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",H0001 = '" & cm.SanitizeSQL(H000160.Text) & "'"
        ' 入力60 is the last control this function reads. After it no screen control is read, so any
        ' exception caused by what the user typed has been raised by this point.
        Sql_Update_Set_01 = Sql_Update_Set_01 & ",入力フラグ = " & If(入力60.Checked, 1, 0)
        ' If all sixty rows exist and DIV 1's stored stamp still matches, the batch affects sixty
        ' rows. With a stale stamp it affects fifty-nine, and a combined count for the batch shows
        ' the conflict only as that one missing row. In that case DIV 1 keeps the other save's
        ' values, while DIV 2 to 60 take this one's.
        Sql_Update_Set_01 = Sql_Update_Set_01 & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                                + "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                                + "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                                + "  and   HCD between 001 and 887"
        ' DIV 60 closes the batch, and the returned string ends with this semicolon. Text appended
        ' after it by a caller therefore starts as a new statement.
        Sql_Update_Set_01 = Sql_Update_Set_01 & " AND DIV = 60;"
    End Function

End Class
