Partial Public Class H081FZ画
    Inherits System.Web.UI.Page

#Region "更新処理SQL文"
    ''' <summary>
    ''' Builds one SQL batch of 60 UPDATE statements against HENY092F11 and returns it without
    ''' running it. There is one statement for each DIV value from 1 to 60, and all of them are
    ''' restricted to the NENDO, TCD and HCD given by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. Row n
    ''' is read from the controls whose names end in the two-digit number n, so DIV 7 uses H001007,
    ''' H001107 and so on. Text columns go through cm.SanitizeSQL and are quoted. Numeric columns go
    ''' through Decimal.Parse and are written unquoted. gupdchk and the three key fields must be set
    ''' before the call.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' The batch grows by appending to this one string, and the final value is returned as is.
        ' A statement therefore lands in the batch at the position where its block sits in the
        ' code.
        Dim sqlstr As String = ""

        ' Statement for DIV 1. Every block opens with "UPDATE HENY092F11 SET " ending in a space,
        ' so the first assignment can begin with its own space and no comma.
        sqlstr += "UPDATE HENY092F11 SET "
        ' H0010 is the one assignment in each block without a leading comma. If another column is
        ' moved ahead of it, the comma has to move with it or the SET list stops being valid. The
        ' value returned by cm.SanitizeSQL is wrapped in single quotes as a string literal.
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001001.Text) + "'"
        ' Decimal.Parse with no culture argument uses the current thread culture and the Number
        ' style. Surrounding spaces, a leading sign, group separators and a decimal point are
        ' accepted, so " 1,200 " becomes 1200 and "-3.50" stays -3.50, because Decimal keeps
        ' trailing zeros. Empty text or letters raise FormatException, Nothing raises
        ' ArgumentNullException, and a value beyond Decimal's range raises OverflowException. Any
        ' of these leaves the function without a return value.
        sqlstr += ",H0011 =  " + Decimal.Parse(H001101.Text).ToString()
        ' ToString on the parsed Decimal writes the value back as plain digits with no quotes, so
        ' the column receives a numeric literal. For example, "0012" typed in the box is written
        ' as 12.
        sqlstr += ",H0012 =  " + Decimal.Parse(H001201.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001301.Text).ToString()
        ' H0161 sits between H0013 and H0014 in every block. The order inside SET has no effect on
        ' the stored values, but all 60 blocks list the columns in this same order, which lets any
        ' two blocks be compared line by line.
        sqlstr += ",H0161 =  " + Decimal.Parse(H016101.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001401.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001501.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001601.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001701.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001801.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001901.Text).ToString()
        ' H0001 is the second and last quoted text column of the block; the other ten assignments
        ' are numeric literals produced by Decimal.Parse.
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000101.Text) + "'"
        ' Only the DIV 1 statement writes UPDCHK, and it sets it to gupdchk(0). gupdchk needs at
        ' least two elements, because index 1 is read a few lines later; a shorter array raises
        ' IndexOutOfRangeException.
        sqlstr += ",UPDCHK = '" + gupdchk(0) + "'"
        ' In Visual Basic, + binds more tightly than &, so the + pieces on the continuation lines
        ' are joined first and then attached with &. Because each of those pieces is a String and
        ' & converts gﾈﾝﾄﾞ to text, the grouping does not change the resulting text. NENDO is
        ' compared as a quoted string, while TCD and HCD are compared as bare values from
        ' ToString.
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        ' The DIV 1 row is changed only when its stored UPDCHK equals gupdchk(1). When it does
        ' match, the SET list above replaces the stored value with gupdchk(0). When it differs,
        ' this statement matches no row. The statements for DIV 2 to 60 carry no such condition
        ' and apply on the key columns alone.
        sqlstr += " AND UPDCHK = '" + gupdchk(1) + "'"
        ' DIV is compared with an unquoted number, and the statement ends with a semicolon that
        ' separates it from the next UPDATE. The returned text can only run as a whole where the
        ' command accepts several statements at once.
        sqlstr += " AND DIV = 1;"

        ' DIV 2, read from the controls ending in 02. From here on, no statement sets or tests
        ' UPDCHK, so rows for DIV 2 to 60 are overwritten whatever UPDCHK they hold. Each SET list
        ' here has twelve assignments, against thirteen in the DIV 1 statement.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001002.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001102.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001202.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001302.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016102.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001402.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001502.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001602.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001702.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001802.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001902.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000102.Text) + "'"
        ' The last key condition compares HCD with 001 and 299, which the database reads as the
        ' numbers 1 and 299, both ends included. With gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 150, both HCD tests hold and
        ' the row is updated. With 300, the equality and the range cannot both hold, so the
        ' statement changes no row and raises no error.
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        ' Every statement filters on a different DIV literal, so no two statements touch the same
        ' row. The order of the 60 statements in the batch therefore does not change the final
        ' data.
        sqlstr += " AND DIV = 2;"

        ' DIV 3, controls ending in 03. Decimal keeps the scale it was parsed with, so "12.0" in
        ' H001103 is written as 12.0 and "12" as 12. The database column decides how the value is
        ' finally stored.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001003.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001103.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001203.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001303.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016103.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001403.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001503.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001603.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001703.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001803.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001903.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000103.Text) + "'"
        ' All 60 WHERE clauses are identical except for the DIV literal that follows them. A
        ' change to the key columns or the HCD range has to be repeated in every block to keep the
        ' statements consistent.
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 3;"

        ' DIV 4, controls ending in 04. The Number style accepts a leading plus sign, so "+5" in
        ' any of the ten numeric boxes is parsed to 5 and written as 5, while "-5" keeps its minus
        ' sign in the SQL.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001004.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001104.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001204.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001304.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016104.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001404.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001504.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001604.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001704.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001804.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001904.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000104.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 4;"

        ' DIV 5, controls ending in 05. Parentheses are not part of the Number style, so an
        ' accounting-style "(5)" in a numeric box raises FormatException rather than becoming -5.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001005.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001105.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001205.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001305.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016105.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001405.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001505.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001605.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001705.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001805.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001905.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000105.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 5;"

        ' DIV 6, controls ending in 06. Currency symbols are also outside the Number style, so
        ' "¥500" or "$5" in a numeric box raises FormatException. The literal that reaches the SQL
        ' is always rebuilt from the parsed Decimal, not copied from the box.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001006.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001106.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001206.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001306.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016106.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001406.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001506.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001606.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001706.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001806.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001906.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000106.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 6;"

        ' DIV 7, controls ending in 07. Exponent notation is not accepted either: "1e3" raises
        ' FormatException, and only the written-out form 1000 parses.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001007.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001107.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001207.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001307.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016107.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001407.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001507.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001607.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001707.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001807.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001907.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000107.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 7;"

        ' DIV 8, controls ending in 08. Decimal.Parse accepts only the ASCII digits 0 to 9, so
        ' full-width input such as "１２" raises FormatException unless it has been converted before
        ' this function runs.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001008.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001108.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001208.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001308.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016108.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001408.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001508.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001608.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001708.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001808.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001908.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000108.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 8;"

        ' DIV 9, controls ending in 09. The Number style also allows a trailing sign, so "5-"
        ' parses to -5 and is written as -5, the same result as "-5".
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001009.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001109.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001209.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001309.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016109.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001409.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001509.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001609.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001709.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001809.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001909.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000109.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 9;"

        ' DIV 10, controls ending in 10, such as H001010 and H016110. The suffix is always two
        ' digits: DIV 1 uses 01 and DIV 10 uses 10.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001010.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001110.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001210.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001310.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016110.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001410.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001510.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001610.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001710.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001810.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001910.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000110.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 10;"

        ' DIV 11, controls ending in 11. A lone decimal point, or a box holding only spaces,
        ' contains no digits, so Decimal.Parse raises FormatException for both "." and "   ".
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001011.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001111.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001211.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001311.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016111.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001411.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001511.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001611.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001711.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001811.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001911.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000111.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 11;"

        ' DIV 12, controls ending in 12. A value with no integer part is accepted: ".5" parses to
        ' 0.5, and ToString writes "0.5", so the SQL receives the leading zero.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001012.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001112.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001212.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001312.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016112.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001412.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001512.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001612.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001712.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001812.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001912.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000112.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 12;"

        ' DIV 13, controls ending in 13. Decimal holds at most 79228162514264337593543950335, so a
        ' box with 29 nines raises OverflowException. Any value within that range is written in
        ' full, because Decimal's default ToString does not round.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001013.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001113.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001213.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001313.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016113.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001413.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001513.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001613.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001713.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001813.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001913.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000113.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 13;"

        ' DIV 14, controls ending in 14. Within a block, the boxes are parsed in SET order: H0011,
        ' H0012, H0013, H0161, then H0014 to H0019. When two boxes are invalid, the first one in
        ' that order is the one whose exception surfaces.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001014.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001114.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001214.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001314.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016114.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001414.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001514.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001614.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001714.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001814.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001914.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000114.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 14;"

        ' DIV 15, controls ending in 15. If a parse fails here, the statements for DIV 1 to 14 are
        ' already in sqlstr. The exception still ends the function, so the caller receives no
        ' partial batch.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001015.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001115.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001215.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001315.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016115.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001415.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001515.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001615.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001715.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001815.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001915.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000115.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 15;"

        ' DIV 16, controls ending in 16. UPDATE changes existing rows only. If HENY092F11 has no
        ' row for this NENDO, TCD, HCD and DIV 16, the statement affects nothing and no row is
        ' created.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001016.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001116.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001216.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001316.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016116.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001416.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001516.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001616.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001716.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001816.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001916.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000116.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 16;"

        ' DIV 17, controls ending in 17. If several rows share the key columns and DIV 17, each of
        ' them receives the same twelve values, since nothing else in the WHERE clause tells them
        ' apart.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001017.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001117.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001217.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001317.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016117.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001417.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001517.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001617.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001717.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001817.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001917.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000117.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 17;"

        ' DIV 18, controls ending in 18. Each block reads twelve controls: two through
        ' cm.SanitizeSQL and ten through Decimal.Parse. Across the function that makes 720 control
        ' reads, and the key fields are read again in every statement.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001018.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001118.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001218.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001318.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016118.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001418.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001518.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001618.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001718.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001818.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001918.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000118.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 18;"

        ' DIV 19, controls ending in 19. For the text columns H0010 and H0001, whatever
        ' cm.SanitizeSQL returns is placed between the two single quotes without further change.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001019.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001119.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001219.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001319.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016119.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001419.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001519.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001619.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001719.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001819.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001919.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000119.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 19;"

        ' DIV 20, controls ending in 20. Every block parses its ten numeric boxes unconditionally.
        ' A row the user never touched therefore still needs a parseable number in all ten boxes,
        ' zero included, or the whole batch fails.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001020.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001120.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001220.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001320.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016120.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001420.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001520.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001620.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001720.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001820.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001920.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000120.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 20;"

        ' DIV 21, controls ending in 21. The doubled spaces after = and around the WHERE keywords
        ' are padding the database ignores. The spaces that matter are the ones that keep a
        ' keyword apart from a preceding value, such as the one before AND DIV.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001021.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001121.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001221.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001321.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016121.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001421.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001521.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001621.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001721.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001821.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001921.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000121.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 21;"

        ' DIV 22, controls ending in 22. gﾈﾝﾄﾞ is joined with &, which converts it to its string
        ' form before it is placed between quotes. NENDO is therefore always compared as text,
        ' whatever type gﾈﾝﾄﾞ has.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001022.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001122.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001222.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001322.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016122.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001422.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001522.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001622.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001722.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001822.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001922.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000122.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 22;"

        ' DIV 23, controls ending in 23. TCD and HCD receive the ToString text of gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ with no quotes, so those values have to read as numbers to the
        ' database. For example, a value of 13 produces "TCD =  13".
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001023.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001123.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001223.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001323.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016123.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001423.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001523.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001623.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001723.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001823.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001923.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000123.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 23;"

        ' DIV 24, controls ending in 24. The key values are read again in every block. They are
        ' the same in all 60 statements because this function never assigns gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' or gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001024.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001124.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001224.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001324.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016124.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001424.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001524.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001624.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001724.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001824.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001924.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000124.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 24;"

        ' DIV 25. Every control name is the column name followed by the two-digit row, so H0161
        ' for this row is read from H016125 and H0011 from H001125.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001025.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001125.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001225.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001325.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016125.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001425.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001525.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001625.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001725.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001825.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001925.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000125.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 25;"

        ' DIV 26, controls ending in 26. Under a culture whose group separator is a comma, a box
        ' holding "1,000" parses to 1000. The SQL then receives 1000 with no separator, so
        ' grouping shown on screen never reaches the statement.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001026.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001126.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001226.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001326.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016126.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001426.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001526.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001626.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001726.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001826.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001926.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000126.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 26;"

        ' DIV 27, controls ending in 27. Each statement ends with ";" and the next block begins
        ' "UPDATE" right after it with no space. The semicolon alone separates the statements, so
        ' no newline is needed between them.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001027.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001127.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001227.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001327.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016127.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001427.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001527.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001627.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001727.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001827.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001927.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000127.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 27;"

        ' DIV 28, controls ending in 28. Adding a column to the batch means adding one line to
        ' each of the 60 blocks, with the matching control suffix. Any block left out would leave
        ' that DIV's row with its old value while the other rows change.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001028.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001128.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001228.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001328.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016128.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001428.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001528.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001628.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001728.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001828.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001928.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000128.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 28;"

        ' DIV 29, controls ending in 29. Decimal.Parse reads the whole box, so text after the
        ' number, as in "29kg" or "29 29", raises FormatException instead of keeping the leading
        ' digits.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001029.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001129.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001229.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001329.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016129.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001429.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001529.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001629.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001729.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001829.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001929.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000129.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 29;"

        ' DIV 30, controls ending in 30. Nothing here rejects a negative or very large value that
        ' fits in a Decimal: -30 in a numeric box is written as -30, exactly like 30.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001030.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001130.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001230.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001330.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016130.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001430.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001530.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001630.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001730.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001830.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001930.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000130.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 30;"

        ' DIV 31, controls ending in 31. The DIV literal and the control suffix are the only two
        ' things that change from block to block. They have to stay equal, or one row would be
        ' saved with another row's values.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001031.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001131.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001231.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001331.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016131.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001431.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001531.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001631.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001731.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001831.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001931.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000131.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 31;"

        ' DIV 32, controls ending in 32. A value with more decimals than the column may hold, such
        ' as 1.23456 in H001132, is still written here in full. How it is then stored depends on
        ' the column definition.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001032.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001132.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001232.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001332.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016132.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001432.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001532.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001632.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001732.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001832.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001932.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000132.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 32;"

        ' DIV 33, controls ending in 33. The text columns take the Text property as it stands, so
        ' spaces typed around the value in H001033 or H000133 reach cm.SanitizeSQL untrimmed.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001033.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001133.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001233.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001333.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016133.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001433.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001533.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001633.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001733.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001833.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001933.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000133.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 33;"

        ' DIV 34, controls ending in 34. The batch contains no statement for a DIV below 1 or
        ' above 60. Rows with the same key but a DIV outside that range keep their values.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001034.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001134.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001234.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001334.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016134.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001434.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001534.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001634.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001734.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001834.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001934.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000134.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 34;"

        ' DIV 35, controls ending in 35. Decimal.Parse is called without an IFormatProvider, so it
        ' expects the current culture's decimal point. Under ja-JP or en-US, "3.5" is read as 3.5.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001035.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001135.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001235.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001335.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016135.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001435.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001535.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001635.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001735.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001835.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001935.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000135.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 35;"

        ' DIV 36, controls ending in 36. The HCD range test follows the HCD equality. With
        ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0, the equality could hold but the range cannot, so this statement and
        ' the other 59 match no rows.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001036.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001136.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001236.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001336.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016136.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001436.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001536.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001636.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001736.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001836.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001936.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000136.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 36;"

        ' DIV 37, controls ending in 37. An UPDATE changes only the columns named in its SET list.
        ' Any other column of the row keeps its stored value, and so does UPDCHK in every row
        ' except the DIV 1 row.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001037.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001137.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001237.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001337.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016137.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001437.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001537.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001637.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001737.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001837.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001937.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000137.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 37;"

        ' DIV 38, controls ending in 38. Zero is written as parsed: "0" becomes 0 and "0.00"
        ' becomes 0.00, and both are valid numeric literals for the statement.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001038.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001138.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001238.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001338.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016138.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001438.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001538.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001638.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001738.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001838.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001938.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000138.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 38;"

        ' DIV 39, controls ending in 39. The key values appear as literals in all 60 statements,
        ' so one returned string covers exactly one NENDO, TCD and HCD combination. A different
        ' combination needs another call after those fields have changed.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001039.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001139.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001239.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001339.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016139.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001439.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001539.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001639.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001739.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001839.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001939.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000139.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 39;"

        ' DIV 40, controls ending in 40. Decimal's ToString prints no group separators and no plus
        ' sign, so "+12,345.6" is written as 12345.6 however it was typed.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001040.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001140.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001240.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001340.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016140.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001440.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001540.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001640.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001740.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001840.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001940.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000140.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 40;"

        ' DIV 41, controls ending in 41. If cm.SanitizeSQL throws for H001041 or H000141, the
        ' build stops the same way as after a failed parse, and the forty statements already
        ' appended are discarded with sqlstr.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001041.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001141.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001241.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001341.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016141.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001441.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001541.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001641.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001741.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001841.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001941.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000141.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 41;"

        ' DIV 42, controls ending in 42. The row is written in full each time: all ten numbers and
        ' both texts are set even if only one box changed, so the statement stores the screen's
        ' copy of every listed column.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001042.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001142.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001242.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001342.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016142.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001442.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001542.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001642.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001742.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001842.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001942.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000142.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 42;"

        ' DIV 43, controls ending in 43. The function keeps no count or list of the statements it
        ' has built, so the DIV literals themselves are the only record of which rows the batch
        ' covers.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001043.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001143.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001243.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001343.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016143.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001443.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001543.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001643.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001743.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001843.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001943.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000143.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 43;"

        ' DIV 44, controls ending in 44. The twelve assignments and the WHERE conditions match the
        ' DIV 2 statement, with 44 in place of 02 in every control name and in the DIV literal.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001044.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001144.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001244.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001344.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016144.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001444.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001544.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001644.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001744.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001844.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001944.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000144.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 44;"

        ' DIV 45, controls ending in 45. A single invalid numeric box in this row discards the
        ' whole batch, not just this statement, because the exception leaves the function before
        ' Return.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001045.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001145.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001245.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001345.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016145.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001445.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001545.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001645.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001745.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001845.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001945.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000145.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 45;"

        ' DIV 46, controls ending in 46. H0001 is the last assignment in every block and has no
        ' trailing comma. The WHERE text that follows starts with spaces, which keep the closing
        ' quote and where apart.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001046.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001146.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001246.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001346.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016146.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001446.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001546.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001646.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001746.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001846.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001946.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000146.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 46;"

        ' DIV 47, controls ending in 47. The function has no loop: each of the 60 rows is its own
        ' block, written in DIV order, so this block must read suffix 47 to match DIV 47.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001047.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001147.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001247.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001347.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016147.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001447.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001547.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001647.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001747.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001847.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001947.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000147.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 47;"

        ' DIV 48, controls ending in 48. The quoted columns accept any text, digits included, so
        ' "123" in H001048 is still written as a string literal after cm.SanitizeSQL.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001048.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001148.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001248.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001348.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016148.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001448.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001548.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001648.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001748.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001848.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001948.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000148.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 48;"

        ' DIV 49, controls ending in 49. The last twelve rows are appended and parsed last, so an
        ' invalid box among them surfaces only after every box in rows 1 to 48 has parsed.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001049.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001149.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001249.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001349.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016149.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001449.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001549.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001649.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001749.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001849.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001949.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000149.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 49;"

        ' DIV 50, controls ending in 50. H0161 is set from H016150 and is the fourth numeric
        ' assignment, the same position it holds in every other block.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001050.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001150.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001250.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001350.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016150.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001450.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001550.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001650.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001750.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001850.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001950.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000150.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 50;"

        ' DIV 51, controls ending in 51. The key lines use a lower-case "and" while the DIV and
        ' UPDCHK lines use upper-case AND. SQL keywords are not case-sensitive, so the mix has no
        ' effect.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001051.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001151.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001251.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001351.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016151.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001451.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001551.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001651.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001751.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001851.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001951.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000151.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 51;"

        ' DIV 52, controls ending in 52. Parsing happens while the string is built, so when the
        ' function returns, all 600 numeric boxes have parsed as Decimal. The returned text never
        ' holds a numeric value that failed to parse.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001052.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001152.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001252.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001352.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016152.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001452.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001552.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001652.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001752.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001852.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001952.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000152.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 52;"

        ' DIV 53, controls ending in 53. Text from H001053 and H000153 reaches the statement at
        ' whatever length cm.SanitizeSQL returns; this function sets no limit of its own.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001053.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001153.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001253.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001353.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016153.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001453.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001553.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001653.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001753.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001853.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001953.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000153.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 53;"

        ' DIV 54, controls ending in 54. Every statement names the same table, so changing
        ' HENY092F11 means editing each of the 60 UPDATE lines.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001054.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001154.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001254.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001354.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016154.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001454.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001554.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001654.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001754.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001854.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001954.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000154.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 54;"

        ' DIV 55, controls ending in 55. BETWEEN includes both bounds, so with gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 299
        ' or 1 the rows are updated, while with 0 or 300 no row matches.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001055.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001155.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001255.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001355.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016155.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001455.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001555.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001655.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001755.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001855.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001955.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000155.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 55;"

        ' DIV 56, controls ending in 56. Every control named in this block ends in 56, and its
        ' WHERE clause ends in DIV = 56, so no value from another screen row can enter this
        ' statement.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001056.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001156.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001256.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001356.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016156.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001456.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001556.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001656.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001756.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001856.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001956.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000156.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 56;"

        ' DIV 57, controls ending in 57. An apostrophe typed into a numeric box never reaches the
        ' SQL, because Decimal.Parse rejects it. Only the two quoted columns carry free text.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001057.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001157.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001257.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001357.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016157.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001457.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001557.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001657.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001757.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001857.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001957.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000157.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 57;"

        ' DIV 58, controls ending in 58. Each statement after the first holds three quoted
        ' literals: H0010, H0001 and NENDO. The DIV 1 statement adds two more, one for each use of
        ' UPDCHK.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001058.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001158.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001258.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001358.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016158.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001458.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001558.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001658.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001758.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001858.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001958.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000158.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 58;"

        ' DIV 59. The text controls for this row are H001059 and H000159. The numeric ones are
        ' H001159 through H001959, plus H016159.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001059.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001159.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001259.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001359.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016159.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001459.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001559.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001659.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001759.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001859.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001959.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000159.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 59;"

        ' DIV 60, the last statement, read from controls ending in 60. Like the others it ends
        ' with a semicolon, so the returned string ends in ";" right after DIV = 60.
        sqlstr += "UPDATE HENY092F11 SET "
        sqlstr += " H0010 = '" + cm.SanitizeSQL(H001060.Text) + "'"
        sqlstr += ",H0011 =  " + Decimal.Parse(H001160.Text).ToString()
        sqlstr += ",H0012 =  " + Decimal.Parse(H001260.Text).ToString()
        sqlstr += ",H0013 =  " + Decimal.Parse(H001360.Text).ToString()
        sqlstr += ",H0161 =  " + Decimal.Parse(H016160.Text).ToString()
        sqlstr += ",H0014 =  " + Decimal.Parse(H001460.Text).ToString()
        sqlstr += ",H0015 =  " + Decimal.Parse(H001560.Text).ToString()
        sqlstr += ",H0016 =  " + Decimal.Parse(H001660.Text).ToString()
        sqlstr += ",H0017 =  " + Decimal.Parse(H001760.Text).ToString()
        sqlstr += ",H0018 =  " + Decimal.Parse(H001860.Text).ToString()
        sqlstr += ",H0019 =  " + Decimal.Parse(H001960.Text).ToString()
        sqlstr += ",H0001 = '" + cm.SanitizeSQL(H000160.Text) + "'"
        sqlstr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                          + "   and   TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
                          + "   and   HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
                          + "  and   HCD between 001 and 299"
        sqlstr += " AND DIV = 60;"
        ' The returned batch holds exactly 60 statements in DIV order from 1 to 60, with nothing
        ' after the last semicolon. Running it, and checking how many rows each statement changed,
        ' is left to the caller.
        Return sqlstr
    End Function
#End Region

End Class
