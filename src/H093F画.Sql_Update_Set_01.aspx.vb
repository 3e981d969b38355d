' Builds the text of one SQL batch that writes an edited grid of values back to table HENY101F31
' for one NENDO, TCD and HCD key, taken from gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
' Sql_Update_Set_01 reads twenty-eight rows of page controls, suffixed 01 to 28, and turns each
' row into one UPDATE aimed at one DIV value. It joins those statements with semicolons into a
' single string. Text columns are quoted after cm.SanitizeSQL, numeric columns pass through
' Decimal.Parse, and twelve rows also write a 0 or 1 flag from a check box. Only the first
' statement reads and writes UPDCHK, so gupdchk(0) and gupdchk(1) must both be readable before the
' method runs, and the method returns the batch without executing it.
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class H093F画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Returns twenty-eight UPDATE statements, one for each DIV in 1–7, 10–16, 19–25 and 28–34; DIV
    ''' 8, 9, 17, 18, 26 and 27 are not touched. Control suffix n maps to DIV n plus two for each
    ''' complete group of seven rows before it. For example, suffix 15 is the first row of the third
    ''' group, so two groups precede it and DIV = 15 + 2×2 = 19. A Decimal.Parse failure anywhere
    ''' leaves the method through the exception, so no partly built batch is ever returned.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' Starting from an empty string lets every step append with +=. Each fragment carries its
        ' own leading space or comma, so the pieces join without extra separators: "SET " followed
        ' by " H0010 = 'x'" gives "SET  H0010 = 'x'".
        Dim sql As String = ""

        ' Suffix 01 controls feed the DIV = 1 row. This statement differs from the other
        ' twenty-seven only in that it also sets and checks UPDCHK.
        sql += "UPDATE HENY101F31 SET "
        ' H0010 and H0001 are written as text: the value returned by cm.SanitizeSQL is placed
        ' between single quotes that this code adds.
        sql += " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' Numeric columns are parsed and printed again rather than copied, so only text that
        ' Decimal.Parse accepts reaches the SQL. Surrounding spaces, a sign and group separators
        ' of the current culture are accepted. Under en-US, " 1,250.50 " becomes 1250.50 and is
        ' written as "1250.50", keeping the trailing zero because Decimal keeps its scale. Empty
        ' or non-numeric text throws FormatException, and a value beyond Decimal's range throws
        ' OverflowException; either one stops the whole method.
        sql += ",H0011 =  " & Decimal.Parse(H001101.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001201.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001301.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001401.Text).ToString
        ' H0011 through H0019 follow one pattern: the control name is the column name followed by
        ' the row suffix, so H001501 supplies column H0015 of row 01.
        sql += ",H0015 =  " & Decimal.Parse(H001501.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001601.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001701.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001801.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001901.Text).ToString
        ' H0001 is the last text column in each SET list and is quoted in the same way as H0010.
        sql += ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' UPDCHK is set to gupdchk(0) only in this DIV = 1 statement; no other statement in the
        ' batch changes it.
        sql += ",UPDCHK = '" & gupdchk(0) & "'"
        ' The key condition puts NENDO in quotes and inserts TCD and HCD without quotes, so SQL
        ' reads those two values as number literals. Because HCD must equal gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and also
        ' lie between 300 and 887 inclusive, a value of 299 or 888 matches no rows, while 300 or
        ' 887 can match.
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
              "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
              "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
             "  and   HCD between 300 and 887"
        ' The DIV = 1 row changes only if its stored UPDCHK equals gupdchk(1). On a mismatch this
        ' UPDATE affects zero rows without raising an error, and the later statements in the batch
        ' still run because nothing in them depends on this one.
        sql += " AND UPDCHK = '" & gupdchk(1) & "'"
        ' The semicolon ends the statement so the next UPDATE can follow directly. Without it, two
        ' statements would run together into one command.
        sql += " AND DIV = 1;"

        ' Suffix 02 targets DIV 2. From here on, no statement mentions UPDCHK in SET or WHERE, so
        ' these rows are written whatever UPDCHK currently holds.
        sql += "UPDATE HENY101F31 SET "
        ' Every block sets the same eleven columns in the same order, H0010, H0011 to H0019, then
        ' H0001. Only the control suffix, the DIV literal and the optional flag differ between
        ' blocks.
        sql += " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001102.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001202.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001302.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001402.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001502.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001602.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001702.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001802.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001902.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' The key condition text is the same in all twenty-eight statements, so each one addresses
        ' the same NENDO, TCD and HCD and differs only by DIV. A change to the key condition has
        ' to be repeated in every block.
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        ' DIV 2, like DIV 1, 3 and 4, writes no 入力フラグ, so that column keeps its stored value for
        ' these rows.
        sql += " AND DIV = 2;"


        ' Suffix 03 targets DIV 3 with the same eleven SET columns as DIV 2 and no flag.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001103.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001203.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001303.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001403.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001503.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001603.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001703.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001803.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001903.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 3;"

        ' Suffix 04 targets DIV 4, the last row of the first group that has no check box.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001104.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001204.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001304.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001404.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001504.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001604.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001704.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001804.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001904.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 4;"

        ' Suffix 05 targets DIV 5, the first row that also writes 入力フラグ. In each group of seven
        ' DIV values the last three rows carry the flag: DIV 5–7, 14–16, 23–25 and 32–34, twelve
        ' statements in all.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001105.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001205.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001305.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001405.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001505.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001605.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001705.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001805.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001905.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        ' A checked box writes 1 and an unchecked one writes 0, as a bare number. The flag is
        ' written on every save of this row, so clearing the box turns a stored 1 back to 0.
        sql += ",入力フラグ = " & If(入力05.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 5;"

        ' Suffix 06 targets DIV 6, with its flag taken from 入力06.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001106.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001206.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001306.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001406.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001506.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001606.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001706.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001806.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001906.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        sql += ",入力フラグ = " & If(入力06.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 6;"

        ' Suffix 07 targets DIV 7, with its flag from 入力07; this row closes the first group of
        ' seven.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001107.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001207.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001307.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001407.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001507.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001607.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001707.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001807.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001907.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        sql += ",入力フラグ = " & If(入力07.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 7;"

        ' Suffix 08 jumps to DIV 10. The control suffixes stay consecutive while DIV 8 and 9 are
        ' skipped, so rows 08 to 14 use DIV = suffix + 2.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001108.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001208.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001308.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001408.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001508.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001608.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001708.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001808.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001908.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        ' The DIV literal is typed by hand in each block. Sending a row to another DIV means
        ' editing this number, not renaming the controls.
        sql += " AND DIV = 10;"

        ' Suffix 09 targets DIV 11, which is 9 + 2.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001109.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001209.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001309.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001409.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001509.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001609.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001709.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001809.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001909.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 11;"

        ' Suffix 10 targets DIV 12. H001010 is column H0010 of row 10; the last two digits of each
        ' control name are always the row suffix.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001110.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001210.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001310.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001410.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001510.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001610.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001710.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001810.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001910.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 12;"

        ' Suffix 11 targets DIV 13, the last row without a flag in the second group.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001111.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001211.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001311.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001411.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001511.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001611.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001711.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001811.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001911.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 13;"

        ' Suffix 12 targets DIV 14, the first flagged row of the second group, reading 入力12.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001112.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001212.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001312.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001412.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001512.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001612.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001712.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001812.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001912.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        sql += ",入力フラグ = " & If(入力12.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        ' The semicolon alone separates this statement from the next UPDATE, which is appended
        ' straight after it.
        sql += " AND DIV = 14;"
        ' Suffix 13 targets DIV 15, with its flag from 入力13.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001113.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001213.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001313.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001413.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001513.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001613.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001713.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001813.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001913.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        sql += ",入力フラグ = " & If(入力13.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 15;"
        ' Suffix 14 targets DIV 16, with its flag from 入力14; this row closes the second group.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001114.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001214.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001314.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001414.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001514.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001614.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001714.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001814.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001914.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        sql += ",入力フラグ = " & If(入力14.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 16;"
        ' Suffix 15 targets DIV 19. DIV 17 and 18 are skipped as well, so the offset grows to
        ' suffix + 4 for rows 15 to 21.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001115.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001215.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001315.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001415.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001515.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001615.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001715.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001815.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001915.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        ' This confirms the offset: 15 + 4 = 19.
        sql += " AND DIV = 19;"

        ' Suffix 16 targets DIV 20, with no flag.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001116.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001216.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001316.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001416.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001516.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001616.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001716.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001816.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001916.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 20;"

        ' Suffix 17 targets DIV 21, with no flag.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001117.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001217.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001317.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001417.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001517.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001617.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001717.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001817.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001917.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 21;"

        ' Suffix 18 targets DIV 22, the last unflagged row of the third group.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001118.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001218.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001318.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001418.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001518.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001618.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001718.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001818.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001918.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 22;"

        ' Suffix 19 targets DIV 23, the first flagged row of the third group, reading 入力19.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001119.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001219.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001319.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001419.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001519.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001619.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001719.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001819.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001919.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        sql += ",入力フラグ = " & If(入力19.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 23;"
        ' Suffix 20 targets DIV 24, with its flag from 入力20.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001120.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001220.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001320.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001420.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001520.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001620.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001720.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001820.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001920.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        sql += ",入力フラグ = " & If(入力20.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 24;"
        ' Suffix 21 targets DIV 25, with its flag from 入力21; this row closes the third group.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001121.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001221.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001321.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001421.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001521.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001621.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001721.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001821.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001921.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        sql += ",入力フラグ = " & If(入力21.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 25;"
        ' Suffix 22 targets DIV 28. DIV 26 and 27 are skipped, so rows 22 to 28 use suffix + 6.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001122.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001222.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001322.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001422.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001522.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001622.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001722.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001822.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001922.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 28;"


        ' Suffix 23 targets DIV 29, which is 23 + 6.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001123.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001223.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001323.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001423.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001523.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001623.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001723.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001823.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001923.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 29;"

        ' Suffix 24 targets DIV 30, with no flag.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001124.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001224.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001324.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001424.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001524.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001624.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001724.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001824.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001924.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 30;"

        ' Suffix 25 targets DIV 31, the last unflagged row.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001125.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001225.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001325.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001425.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001525.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001625.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001725.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001825.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001925.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 31;"

        ' Suffix 26 targets DIV 32, with its flag from 入力26.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001126.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001226.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001326.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001426.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001526.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001626.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001726.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001826.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001926.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        sql += ",入力フラグ = " & If(入力26.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 32;"

        ' Suffix 27 targets DIV 33, with its flag from 入力27.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001127.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001227.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001327.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001427.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001527.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001627.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001727.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001827.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001927.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        sql += ",入力フラグ = " & If(入力27.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 33;"

        ' Suffix 28 targets DIV 34 and is the final statement, with its flag from 入力28. Its
        ' semicolon also ends the batch.
        sql += "UPDATE HENY101F31 SET "
        sql += " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        sql += ",H0011 =  " & Decimal.Parse(H001128.Text).ToString
        sql += ",H0012 =  " & Decimal.Parse(H001228.Text).ToString
        sql += ",H0013 =  " & Decimal.Parse(H001328.Text).ToString
        sql += ",H0014 =  " & Decimal.Parse(H001428.Text).ToString
        sql += ",H0015 =  " & Decimal.Parse(H001528.Text).ToString
        sql += ",H0016 =  " & Decimal.Parse(H001628.Text).ToString
        sql += ",H0017 =  " & Decimal.Parse(H001728.Text).ToString
        sql += ",H0018 =  " & Decimal.Parse(H001828.Text).ToString
        sql += ",H0019 =  " & Decimal.Parse(H001928.Text).ToString
        sql += ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        sql += ",入力フラグ = " & If(入力28.Checked = False, 0, 1)
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
             "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
             "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
            "  and   HCD between 300 and 887"
        sql += " AND DIV = 34;"

        ' The string holds all twenty-eight statements in DIV order, beginning "UPDATE HENY101F31
        ' SET  H0010 = '". Nothing has been sent to the database. Whether the statements share one
        ' transaction depends on how this text is executed.
        Return sql
    End Function


End Class
