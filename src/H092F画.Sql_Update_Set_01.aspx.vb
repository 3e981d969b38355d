Imports System.Data.SqlClient
Imports System.Web.UI.WebControls

Partial Public Class H092F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one SQL batch of 36 UPDATE statements against HENY101F21 and returns it as text
    ''' without running it. Each statement fills one row, picked by its DIV value, from the set of
    ''' form controls whose names end in a two-digit suffix from 01 to 36. All statements share the
    ''' same WHERE keys, taken from the page-level values gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, so
    ''' those must be set before the call. Text columns pass through cm.SanitizeSQL and are quoted,
    ''' and numeric columns pass through Decimal.Parse. Only the DIV 1 statement reads and writes
    ''' UPDCHK, through gupdchk(1) and gupdchk(0).
    ''' </summary>
    Private Function Sql_Update_Set_01() As String

        ' The string grows by concatenation into 36 statements, each ending in a semicolon.
        ' Because the last one also ends in ';', more statements can be appended after the call
        ' without adding a separator.
        Dim StrSQL As String = ""

        ' This first statement targets DIV 1 and reads the controls ending in 01. The same
        ' eleven-column SET list repeats in every later block, and only the control suffix and the
        ' DIV value change.
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        ' H0010 is written as a quoted string literal. The control text goes through
        ' cm.SanitizeSQL and is then wrapped in single quotes here, so whatever that call returns
        ' lands between the quotes unchanged.
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' H0011 to H0019 are written as unquoted numbers. Decimal.Parse reads the text using the
        ' current culture, and ToString writes it back. In an English culture, "1,200" parses to
        ' 1200 and is written as 1200, while "12.50" keeps its scale and is written as 12.50.
        ' Empty or non-numeric text throws FormatException, and a value beyond the decimal range
        ' throws OverflowException. Either exception ends the method before any string is
        ' returned.
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001101.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001201.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001301.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001401.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001501.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001601.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001701.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001801.Text).ToString()
        ' The parses run in SET-list order and block by block. When several boxes are invalid, the
        ' exception comes from the first bad box in the earliest block, for example H001501 before
        ' H001702.
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001901.Text).ToString()
        ' H0001 is the second text column of the row and is handled the same way as H0010: it is
        ' sanitized and then single-quoted.
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        ' Only the DIV 1 statement writes UPDCHK, setting it to gupdchk(0). The statements for
        ' every other DIV leave their stored UPDCHK value as it is.
        StrSQL = StrSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' This is the row key used by all 36 statements. NENDO is compared as a quoted string,
        ' while TCD and HCD are compared as bare numbers built with ToString. Because of the fixed
        ' range test, a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 150 or 900 makes every statement match zero rows. The
        ' boundary values 300 and 887 still pass, since BETWEEN is inclusive.
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' The DIV 1 row is updated only while its stored UPDCHK equals gupdchk(1). If the values
        ' differ, this statement matches zero rows, but the other 35 statements still run because
        ' none of them carries this condition.
        StrSQL = StrSQL & " AND UPDCHK = '" & gupdchk(1) & "'"
        ' DIV is compared as a bare number. If more than one row shares the same NENDO, TCD, HCD
        ' and DIV, an UPDATE changes all of them at once.
        StrSQL = StrSQL & " AND DIV = 1;"
        ' The controls with suffix n update the row whose DIV is 15*((n-1)\9) + ((n-1) Mod 9) + 1.
        ' For suffix 02 this gives 15*0 + 1 + 1 = 2. Suffixes 01–09, 10–18, 19–27 and 28–36
        ' therefore map to DIV 1–9, 16–24, 31–39 and 46–54.
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001102.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001202.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001302.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001402.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001502.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001602.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001702.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001802.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001902.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        ' This uses the same key as the first block but has no UPDCHK filter, so the DIV 2 row is
        ' matched whatever its stored UPDCHK holds.
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 02 maps to DIV 2. If no row with this key exists, the UPDATE simply affects zero
        ' rows, because nothing in the batch inserts a missing row.
        StrSQL = StrSQL & " AND DIV = 2;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001103.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001203.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001303.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001403.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001503.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001603.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001703.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001803.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001903.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 03 maps to DIV 3: (3-1)\9 = 0, and (2 Mod 9) + 1 = 3.
        StrSQL = StrSQL & " AND DIV = 3;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001104.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001204.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001304.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001404.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001504.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001604.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001704.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001804.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001904.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 04 maps to DIV 4. This block reads only the controls that end in 04, so a control
        ' left on its initial text still has to parse as a decimal.
        StrSQL = StrSQL & " AND DIV = 4;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001105.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001205.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001305.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001405.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001505.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001605.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001705.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001805.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001905.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 05 maps to DIV 5, which is the middle row of the first group of nine.
        StrSQL = StrSQL & " AND DIV = 5;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001106.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001206.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001306.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001406.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001506.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001606.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001706.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001806.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001906.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 06 maps to DIV 6: (6-1) Mod 9 + 1 = 6, with group offset 0.
        StrSQL = StrSQL & " AND DIV = 6;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001107.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001207.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001307.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001407.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001507.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001607.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001707.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001807.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001907.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 07 maps to DIV 7. Like the other statements from DIV 2 onward, it relies only on
        ' NENDO, TCD, HCD and DIV to find its row.
        StrSQL = StrSQL & " AND DIV = 7;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001108.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001208.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001308.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001408.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001508.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001608.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001708.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001808.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001908.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 08 maps to DIV 8, the second-to-last row of the first group.
        StrSQL = StrSQL & " AND DIV = 8;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001109.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001209.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001309.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001409.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001509.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001609.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001709.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001809.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001909.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 09 maps to DIV 9, the last value in the first group. The next block jumps to DIV
        ' 16, so rows with DIV 10 to 15 are never touched by this batch.
        StrSQL = StrSQL & " AND DIV = 9;"
        ' The second group starts here. The control suffix keeps counting from 10, but the DIV
        ' value restarts at 16.
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001110.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001210.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001310.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001410.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001510.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001610.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001710.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001810.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001910.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 10 maps to DIV 16: (10-1)\9 = 1 gives an offset of 15, and (9 Mod 9) + 1 = 1, so
        ' 15 + 1 = 16.
        StrSQL = StrSQL & " AND DIV = 16;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001111.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001211.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001311.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001411.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001511.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001611.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001711.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001811.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001911.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 11 maps to DIV 17: the offset is 15 and (10 Mod 9) + 1 = 2.
        StrSQL = StrSQL & " AND DIV = 17;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001112.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001212.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001312.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001412.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001512.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001612.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001712.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001812.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001912.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 12 maps to DIV 18. Mixing up the suffix and the DIV in this range, for example
        ' writing DIV 12, would send this row's values to a DIV that no other block updates.
        StrSQL = StrSQL & " AND DIV = 18;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001113.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001213.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001313.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001413.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001513.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001613.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001713.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001813.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001913.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 13 maps to DIV 19: 15 + (12 Mod 9) + 1 = 19.
        StrSQL = StrSQL & " AND DIV = 19;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001114.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001214.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001314.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001414.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001514.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001614.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001714.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001814.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001914.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 14 maps to DIV 20, the middle row of the second group.
        StrSQL = StrSQL & " AND DIV = 20;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001115.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001215.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001315.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001415.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001515.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001615.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001715.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001815.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001915.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 15 maps to DIV 21: 15 + (14 Mod 9) + 1 = 21.
        StrSQL = StrSQL & " AND DIV = 21;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001116.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001216.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001316.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001416.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001516.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001616.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001716.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001816.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001916.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 16 maps to DIV 22. H000116 and H001016 supply the two quoted text columns for
        ' this row.
        StrSQL = StrSQL & " AND DIV = 22;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001117.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001217.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001317.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001417.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001517.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001617.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001717.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001817.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001917.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 17 maps to DIV 23: 15 + (16 Mod 9) + 1 = 23.
        StrSQL = StrSQL & " AND DIV = 23;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001118.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001218.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001318.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001418.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001518.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001618.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001718.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001818.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001918.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 18 maps to DIV 24, the last value in the second group. DIV 25 to 30 are skipped
        ' before the next block.
        StrSQL = StrSQL & " AND DIV = 24;"
        ' The third group starts here, with the control suffix at 19 and the DIV value at 31.
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001119.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001219.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001319.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001419.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001519.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001619.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001719.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001819.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001919.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 19 maps to DIV 31: (19-1)\9 = 2 gives an offset of 30, and (18 Mod 9) + 1 = 1.
        StrSQL = StrSQL & " AND DIV = 31;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001120.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001220.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001320.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001420.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001520.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001620.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001720.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001820.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001920.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 20 maps to DIV 32: 30 + (19 Mod 9) + 1 = 32.
        StrSQL = StrSQL & " AND DIV = 32;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001121.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001221.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001321.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001421.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001521.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001621.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001721.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001821.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001921.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 21 maps to DIV 33. The nine numeric boxes H001121 through H001921 must all parse,
        ' or the whole method throws before returning.
        StrSQL = StrSQL & " AND DIV = 33;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001122.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001222.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001322.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001422.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001522.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001622.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001722.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001822.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001922.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 22 maps to DIV 34: 30 + (21 Mod 9) + 1 = 34.
        StrSQL = StrSQL & " AND DIV = 34;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001123.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001223.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001323.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001423.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001523.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001623.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001723.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001823.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001923.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 23 maps to DIV 35, the middle row of the third group.
        StrSQL = StrSQL & " AND DIV = 35;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001124.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001224.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001324.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001424.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001524.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001624.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001724.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001824.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001924.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 24 maps to DIV 36: 30 + (23 Mod 9) + 1 = 36.
        StrSQL = StrSQL & " AND DIV = 36;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001125.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001225.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001325.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001425.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001525.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001625.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001725.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001825.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001925.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 25 maps to DIV 37: 30 + (24 Mod 9) + 1 = 37.
        StrSQL = StrSQL & " AND DIV = 37;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001126.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001226.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001326.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001426.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001526.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001626.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001726.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001826.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001926.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 26 maps to DIV 38. As in every block, TCD and HCD are written as bare numbers
        ' from the same global values used above.
        StrSQL = StrSQL & " AND DIV = 38;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001127.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001227.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001327.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001427.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001527.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001627.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001727.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001827.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001927.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 27 maps to DIV 39, the last value in the third group. DIV 40 to 45 are skipped
        ' before the next block.
        StrSQL = StrSQL & " AND DIV = 39;"
        ' The fourth and last group starts here, with the control suffix at 28 and the DIV value
        ' at 46.
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001128.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001228.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001328.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001428.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001528.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001628.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001728.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001828.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001928.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 28 maps to DIV 46: (28-1)\9 = 3 gives an offset of 45, and (27 Mod 9) + 1 = 1.
        StrSQL = StrSQL & " AND DIV = 46;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001029.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001129.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001229.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001329.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001429.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001529.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001629.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001729.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001829.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001929.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000129.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 29 maps to DIV 47: 45 + (28 Mod 9) + 1 = 47.
        StrSQL = StrSQL & " AND DIV = 47;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001030.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001130.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001230.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001330.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001430.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001530.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001630.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001730.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001830.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001930.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000130.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 30 maps to DIV 48: 45 + (29 Mod 9) + 1 = 48.
        StrSQL = StrSQL & " AND DIV = 48;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001031.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001131.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001231.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001331.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001431.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001531.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001631.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001731.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001831.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001931.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000131.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 31 maps to DIV 49, the middle row of the fourth group.
        StrSQL = StrSQL & " AND DIV = 49;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001032.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001132.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001232.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001332.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001432.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001532.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001632.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001732.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001832.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001932.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000132.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 32 maps to DIV 50: 45 + (31 Mod 9) + 1 = 50.
        StrSQL = StrSQL & " AND DIV = 50;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001033.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001133.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001233.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001333.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001433.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001533.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001633.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001733.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001833.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001933.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000133.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 33 maps to DIV 51: 45 + (32 Mod 9) + 1 = 51.
        StrSQL = StrSQL & " AND DIV = 51;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001034.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001134.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001234.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001334.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001434.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001534.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001634.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001734.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001834.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001934.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000134.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 34 maps to DIV 52. H001034 and H000134 supply the quoted text columns for this
        ' row.
        StrSQL = StrSQL & " AND DIV = 52;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001035.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001135.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001235.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001335.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001435.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001535.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001635.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001735.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001835.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001935.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000135.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 35 maps to DIV 53: 45 + (34 Mod 9) + 1 = 53.
        StrSQL = StrSQL & " AND DIV = 53;"
        StrSQL = StrSQL & "UPDATE HENY101F21 SET "
        StrSQL = StrSQL & " H0010 = '" & cm.SanitizeSQL(H001036.Text) & "'"
        StrSQL = StrSQL & ",H0011 =  " & Decimal.Parse(H001136.Text).ToString()
        StrSQL = StrSQL & ",H0012 =  " & Decimal.Parse(H001236.Text).ToString()
        StrSQL = StrSQL & ",H0013 =  " & Decimal.Parse(H001336.Text).ToString()
        StrSQL = StrSQL & ",H0014 =  " & Decimal.Parse(H001436.Text).ToString()
        StrSQL = StrSQL & ",H0015 =  " & Decimal.Parse(H001536.Text).ToString()
        StrSQL = StrSQL & ",H0016 =  " & Decimal.Parse(H001636.Text).ToString()
        StrSQL = StrSQL & ",H0017 =  " & Decimal.Parse(H001736.Text).ToString()
        StrSQL = StrSQL & ",H0018 =  " & Decimal.Parse(H001836.Text).ToString()
        StrSQL = StrSQL & ",H0019 =  " & Decimal.Parse(H001936.Text).ToString()
        StrSQL = StrSQL & ",H0001 = '" & cm.SanitizeSQL(H000136.Text) & "'"
        StrSQL = StrSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   HCD between 300 and 887"
        ' Suffix 36 maps to DIV 54: (36-1)\9 = 3 and (35 Mod 9) + 1 = 9, so 45 + 9 = 54. This is
        ' the highest DIV in the batch and closes the 36th statement.
        StrSQL = StrSQL & " AND DIV = 54;"
        ' Returns the finished batch as a string and nothing else. No database work happens in
        ' this method, so the rows change only when a caller executes the text. If any
        ' Decimal.Parse above threw, the caller receives no string at all.
        Return StrSQL

    End Function


End Class
