Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class H091F画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Builds one string holding 36 UPDATE statements on HENY101F11 and returns it without running
    ''' it. Each statement writes one row, chosen by its DIV value, from controls that share a
    ''' two-digit suffix NN: column H0011 is read from H0011NN, H0161 from H0161NN, and so on. The
    ''' DIV values come in four runs of nine (1–9, 16–24, 31–39, 46–54). For run b from 0 to 3 and
    ''' position p from 1 to 9, suffix 9·b + p maps to DIV 15·b + p. For example, suffix 20 is b =
    ''' 2, p = 2, which gives DIV 32.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' The statements are simply concatenated, and each one ends with its own semicolon. The
        ' result is therefore a single batch text in which statement order follows DIV order, from
        ' 1 up to 54.
        Dim strSQL As String = ""
        ' First statement, for DIV 1, filled from the controls ending in 01. It differs from the
        ' other 35 because it both writes UPDCHK and requires a matching UPDCHK in its WHERE
        ' clause.
        strSQL &= "UPDATE HENY101F11 SET "
        ' H0010 is the first assignment and carries no leading comma, so every later assignment
        ' starts with a comma. Reordering must keep exactly one assignment without it. The text
        ' goes through cm.SanitizeSQL and is then wrapped in single quotes as a string literal.
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' Numeric columns are written unquoted. Decimal.Parse with default number styles accepts
        ' surrounding blanks, a leading sign, group separators and a decimal point. So " 1,200.50
        ' " becomes 1200.50 and is written as 1200.50, keeping its trailing zero. Blank or
        ' non-numeric text throws FormatException, and an out-of-range value throws
        ' OverflowException. Either exception leaves the method before it returns, so the caller
        ' gets no partial SQL.
        strSQL &= ",H0011 =  " & decimal.Parse(H001101.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001201.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001301.Text).ToString
        ' H0161 sits between H0013 and H0014 in every SET list, and its control name follows the
        ' same pattern (H0161 plus the suffix). The order inside SET does not change the result,
        ' but keeping it identical across all 36 blocks makes them easy to compare line by line.
        strSQL &= ",H0161 =  " & decimal.Parse(H016101.Text).ToString
        ' H0014 through H0019 follow, each parsed the same way, so a single bad value in any of
        ' them aborts the whole build.
        strSQL &= ",H0014 =  " & decimal.Parse(H001401.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001501.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001601.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001701.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001801.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001901.Text).ToString
        ' H0001 is the second quoted text column, handled like H0010 with the value between single
        ' quotes.
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' Only the DIV 1 row gets a new UPDCHK value, taken from element 0 of gupdchk. Element 1
        ' is used as the expected current value in the WHERE clause below.
        strSQL &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' The WHERE clause quotes NENDO as a string but writes TCD and HCD as bare numbers via
        ' ToString. HCD is also bounded to 300–887 inclusive, so if gﾎｹﾝｼｬﾊﾞﾝｼﾞｳ is outside that
        ' range (for example 250), this statement matches no row. This line and its continuation
        ' lines are repeated verbatim in every block, so a change to the filter has to be made in
        ' all 36 places.
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
        "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' This condition exists only for DIV 1. The row is changed only if its stored UPDCHK still
        ' equals gupdchk(1). If it does not, this statement updates zero rows, while the 35
        ' statements after it carry no such condition.
        strSQL &= " AND UPDCHK = '" & gupdchk(1) & "'"
        ' The trailing semicolon ends the statement so that the next "UPDATE" starts a new one in
        ' the same string.
        strSQL &= " AND DIV = 1;"

        ' DIV 2, from the controls ending in 02. From here on no block reads or writes UPDCHK; a
        ' row is selected only by NENDO, TCD, HCD and DIV.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001102.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001202.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001302.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016102.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001402.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001502.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001602.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001702.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001802.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001902.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' Same shared filter as in the DIV 1 block, only without the UPDCHK test.
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' DIV 2 is the second row of the first run of nine.
        strSQL &= " AND DIV = 2;"

        ' DIV 3, from the controls ending in 03. It has the same shape as DIV 2: eleven data
        ' columns and no flag column.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001103.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001203.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001303.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016103.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001403.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001503.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001603.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001703.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001803.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001903.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Position 3 of the first run, so suffix and DIV are equal here.
        strSQL &= " AND DIV = 3;"

        ' DIV 4, from the suffix 04 controls. In the first run the suffix always equals the DIV
        ' value, which stops holding from suffix 10.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001104.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001204.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001304.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016104.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001404.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001504.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001604.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001704.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001804.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001904.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 4;"

        ' DIV 5, from the suffix 05 controls.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001105.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001205.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001305.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016105.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001405.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001505.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001605.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001705.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001805.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001905.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 5;"

        ' DIV 6, from the suffix 06 controls. This is the last position in the run before the flag
        ' column appears.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001106.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001206.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001306.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016106.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001406.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001506.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001606.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001706.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001806.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001906.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 6;"

        ' DIV 7, from the suffix 07 controls. Positions 7, 8 and 9 of every run also write 入力フラグ.
        ' Across the four runs that gives twelve statements: suffixes 07–09, 16–18, 25–27 and
        ' 34–36.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001107.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001207.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001307.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016107.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001407.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001507.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001607.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001707.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001807.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001907.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        ' The checkbox 入力07 becomes the number 1 when checked and 0 otherwise. The flag column is
        ' never sent for positions 1–6, so those rows keep whatever 入力フラグ they already hold.
        strSQL &= ",入力フラグ = " & If(入力07.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 7;"

        ' DIV 8, from the suffix 08 controls, again with the flag column.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001108.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001208.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001308.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016108.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001408.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001508.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001608.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001708.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001808.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001908.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        ' The flag comes from 入力08, following the same suffix as the other controls in this block.
        strSQL &= ",入力フラグ = " & If(入力08.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 8;"

        ' DIV 9, from the suffix 09 controls. This is the last row of the first run.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001109.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001209.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001309.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016109.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001409.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001509.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001609.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001709.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001809.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001909.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        ' Checkbox 入力09 gives 1 or 0 for the flag of the DIV 9 row.
        strSQL &= ",入力フラグ = " & If(入力09.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 9;"

        ' Suffix 10 starts the second run and maps to DIV 16, not 10: b = 1, p = 1 gives 15·1 + 1.
        ' DIV values 10–15 are never written by this method.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001110.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001210.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001310.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016110.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001410.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001510.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001610.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001710.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001810.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001910.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' DIV 16 pairs with suffix 10. In this run DIV = suffix + 6.
        strSQL &= " AND DIV = 16;"

        ' Suffix 11 maps to DIV 17 (11 + 6).
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001111.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001211.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001311.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016111.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001411.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001511.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001611.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001711.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001811.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001911.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Position 2 of the second run.
        strSQL &= " AND DIV = 17;"

        ' Suffix 12 maps to DIV 18.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001112.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001212.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001312.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016112.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001412.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001512.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001612.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001712.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001812.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001912.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 18;"

        ' Suffix 13 maps to DIV 19.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001113.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001213.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001313.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016113.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001413.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001513.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001613.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001713.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001813.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001913.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 19;"

        ' Suffix 14 maps to DIV 20.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001114.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001214.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001314.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016114.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001414.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001514.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001614.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001714.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001814.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001914.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 20;"

        ' Suffix 15 maps to DIV 21, the last row of this run without a flag.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001115.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001215.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001315.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016115.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001415.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001515.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001615.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001715.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001815.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001915.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 21;"

        ' Suffix 16 maps to DIV 22, position 7 of the second run, so the flag column returns.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001116.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001216.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001316.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016116.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001416.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001516.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001616.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001716.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001816.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001916.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        ' The checkbox number follows the control suffix (16), not the DIV value (22).
        strSQL &= ",入力フラグ = " & If(入力16.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' This is the DIV 22 row. It was filled from controls ending in 16.
        strSQL &= " AND DIV = 22;"

        ' Suffix 17 maps to DIV 23, with a flag.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001117.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001217.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001317.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016117.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001417.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001517.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001617.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001717.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001817.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001917.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        ' Checkbox 入力17 sets 入力フラグ on the DIV 23 row.
        strSQL &= ",入力フラグ = " & If(入力17.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 23;"

        ' Suffix 18 maps to DIV 24, the last row of the second run, with a flag.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001118.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001218.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001318.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016118.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001418.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001518.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001618.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001718.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001818.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001918.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        ' Checkbox 入力18 sets the flag for DIV 24.
        strSQL &= ",入力フラグ = " & If(入力18.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 24;"

        ' Suffix 19 starts the third run and maps to DIV 31: b = 2, p = 1 gives 30 + 1. DIV values
        ' 25–30 are skipped. In this run DIV = suffix + 12.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001119.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001219.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001319.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016119.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001419.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001519.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001619.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001719.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001819.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001919.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' DIV 31 is the first row of the third run.
        strSQL &= " AND DIV = 31;"

        ' Suffix 20 maps to DIV 32.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001120.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001220.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001320.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016120.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001420.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001520.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001620.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001720.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001820.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001920.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 32;"

        ' Suffix 21 maps to DIV 33.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001121.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001221.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001321.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016121.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001421.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001521.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001621.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001721.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001821.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001921.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 33;"

        ' Suffix 22 maps to DIV 34.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001122.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001222.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001322.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016122.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001422.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001522.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001622.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001722.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001822.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001922.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 34;"

        ' Suffix 23 maps to DIV 35.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001123.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001223.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001323.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016123.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001423.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001523.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001623.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001723.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001823.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001923.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 35;"

        ' Suffix 24 maps to DIV 36, the last position in this run without a flag.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001124.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001224.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001324.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016124.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001424.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001524.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001624.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001724.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001824.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001924.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 36;"

        ' Suffix 25 maps to DIV 37, position 7 of the third run, so the flag column is written
        ' again.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001125.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001225.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001325.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016125.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001425.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001525.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001625.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001725.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001825.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001925.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        ' The flag comes from checkbox 入力25 and is written as 1 or 0.
        strSQL &= ",入力フラグ = " & If(入力25.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 37;"

        ' Suffix 26 maps to DIV 38, with a flag from 入力26.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001126.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001226.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001326.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016126.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001426.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001526.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001626.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001726.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001826.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001926.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        strSQL &= ",入力フラグ = " & If(入力26.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 38;"

        ' Suffix 27 maps to DIV 39, the last row of the third run, with a flag from 入力27.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001127.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001227.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001327.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016127.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001427.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001527.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001627.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001727.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001827.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001927.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        strSQL &= ",入力フラグ = " & If(入力27.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' DIV 39 closes the third run.
        strSQL &= " AND DIV = 39;"

        ' Suffix 28 starts the fourth run and maps to DIV 46: b = 3, p = 1 gives 45 + 1. DIV
        ' values 40–45 are skipped. In this run DIV = suffix + 18.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001128.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001228.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001328.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016128.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001428.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001528.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001628.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001728.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001828.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001928.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' DIV 46 is the first row of the last run.
        strSQL &= " AND DIV = 46;"

        ' Suffix 29 maps to DIV 47.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001129.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001229.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001329.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016129.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001429.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001529.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001629.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001729.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001829.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001929.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 47;"

        ' Suffix 30 maps to DIV 48.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001130.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001230.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001330.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016130.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001430.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001530.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001630.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001730.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001830.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001930.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 48;"

        ' Suffix 31 maps to DIV 49.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001131.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001231.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001331.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016131.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001431.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001531.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001631.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001731.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001831.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001931.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 49;"

        ' Suffix 32 maps to DIV 50.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001132.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001232.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001332.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016132.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001432.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001532.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001632.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001732.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001832.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001932.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 50;"

        ' Suffix 33 maps to DIV 51, the last row in the method without a flag.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001133.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001233.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001333.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016133.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001433.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001533.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001633.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001733.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001833.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001933.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 51;"

        ' Suffix 34 maps to DIV 52, position 7 of the last run, with a flag from 入力34.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001134.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001234.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001334.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016134.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001434.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001534.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001634.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001734.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001834.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001934.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"
        strSQL &= ",入力フラグ = " & If(入力34.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 52;"

        ' Suffix 35 maps to DIV 53, with a flag from 入力35.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001135.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001235.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001335.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016135.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001435.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001535.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001635.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001735.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001835.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001935.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"
        strSQL &= ",入力フラグ = " & If(入力35.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        strSQL &= " AND DIV = 53;"

        ' Suffix 36 maps to DIV 54, the final statement, with a flag from 入力36. It uses the
        ' highest control suffix and the highest DIV value.
        strSQL &= "UPDATE HENY101F11 SET "
        strSQL &= " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        strSQL &= ",H0011 =  " & decimal.Parse(H001136.Text).ToString
        strSQL &= ",H0012 =  " & decimal.Parse(H001236.Text).ToString
        strSQL &= ",H0013 =  " & decimal.Parse(H001336.Text).ToString
        strSQL &= ",H0161 =  " & decimal.Parse(H016136.Text).ToString
        strSQL &= ",H0014 =  " & decimal.Parse(H001436.Text).ToString
        strSQL &= ",H0015 =  " & decimal.Parse(H001536.Text).ToString
        strSQL &= ",H0016 =  " & decimal.Parse(H001636.Text).ToString
        strSQL &= ",H0017 =  " & decimal.Parse(H001736.Text).ToString
        strSQL &= ",H0018 =  " & decimal.Parse(H001836.Text).ToString
        strSQL &= ",H0019 =  " & decimal.Parse(H001936.Text).ToString
        strSQL &= ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"
        strSQL &= ",入力フラグ = " & If(入力36.Checked, 1, 0)
        strSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
         "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & _
                 gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' The final statement ends with a semicolon like every other one, so the returned text
        ' ends in ";".
        strSQL &= " AND DIV = 54;"

        ' The string is returned unexecuted. Running it, handling transactions and checking how
        ' many rows each statement changed are left to the caller.
        Return strSQL
    End Function

End Class
