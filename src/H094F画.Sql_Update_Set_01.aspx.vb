Partial Public Class H094F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds, but does not run, a batch of 28 UPDATE statements against HENY101F41, one per DIV
    ''' row, each ending in a semicolon so that all of them form a single string. Each statement
    ''' takes its values from the controls whose two-digit suffix picks the row (01 through 28). All
    ''' of them are keyed by the same NENDO, TCD and HCD values, read from page-level fields. Every
    ''' numeric field goes through Decimal.Parse before anything is returned, so one bad entry
    ''' throws and the caller receives no SQL at all rather than a partial batch.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim w_sql As String = ""

        'UPDATE文の作成　*** DIV = 1：従業者数 　平文(表形式)
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001001.Text) & "'"
        ' H0011 through H0019 are written without quotes, as SQL numbers. Decimal keeps the scale
        ' of its input, so under a culture that uses a period as the decimal separator, text
        ' "12.50" is written as 12.50 and "7" as 7.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001101.Text).ToString
        ' Decimal.Parse throws FormatException on blank or non-numeric text such as "abc", so
        ' every one of these boxes must hold a number before this method is called. A blank box
        ' cannot reach the table as NULL through this path.
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001201.Text).ToString
        ' The value is re-formatted through Decimal rather than copied as text, so digit grouping
        ' is dropped. With a culture whose group separator is a comma, "1,234" parses to 1234 and
        ' is written as 1234, so a comma never splits the value into two SQL items.
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001301.Text).ToString
        ' Decimal.Parse also accepts surrounding spaces and a leading minus sign, so " -3 " is
        ' written as -3. No range check is applied to any of these numbers here.
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001401.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001501.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001601.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001701.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001801.Text).ToString
        ' H0019 is the last of the nine numeric columns. H0010 before them and H0001 after them
        ' are the only quoted text columns in each SET list.
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001901.Text).ToString
        ' H0001 is listed last, but its place in the SET list does not change the result, because
        ' SQL applies all assignments of one UPDATE together.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000101.Text) & "'"
        'UPDCHK　編集チェック
        w_sql = w_sql & ",UPDCHK = '" & gupdchk(0) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' TCD and HCD are appended without quotes, so both page fields are expected to format as
        ' plain integers. NENDO, by contrast, is compared as quoted text.
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' HCD must equal gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and also fall inside the range on the next line, so both
        ' conditions must hold for a row to change.
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' The range check narrows the key match. With gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 250 or 900, no row can match
        ' and every statement in the batch updates nothing. The values 300 and 887 themselves
        ' still match, because BETWEEN is inclusive.
        w_sql = w_sql & "  and   HCD between 300 and 887"
        'UPDCHK　追加
        w_sql = w_sql & " AND UPDCHK = '" & gupdchk(1) & "'"
        ' Only this first statement both sets UPDCHK to gupdchk(0) and requires the stored UPDCHK
        ' to equal gupdchk(1). If the stored value differs, the DIV 1 row is left unchanged, while
        ' the later statements, which have no UPDCHK condition, still update their rows. The
        ' semicolon closes the statement so the next UPDATE can follow directly in the same
        ' string.
        w_sql = w_sql & " AND DIV = 1;"  '　DIV = 1：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001002.Text) & "'"
        ' Controls ending in 02 feed the DIV 2 row. The suffix counts rows on the page, not DIV
        ' values, and the two stop matching from suffix 08 onward.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001102.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001202.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001302.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001402.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001502.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001602.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001702.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001802.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001902.Text).ToString
        ' From here on no statement touches UPDCHK, so the stored UPDCHK of DIV 2 and every later
        ' row is neither checked nor changed by this batch.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000102.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' The WHERE clause is rebuilt from the same three page fields for every statement, so all
        ' 28 updates target one NENDO, TCD and HCD combination and differ only in DIV.
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 2 has no 入力フラグ assignment, so whatever flag the row already holds stays as it is.
        w_sql = w_sql & " AND DIV = 2;" 'DIV = 2：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001003.Text) & "'"
        ' Suffix 03 maps to DIV 3. Each block repeats the same nine parses in the same column
        ' order, H0011 to H0019.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001103.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001203.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001303.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001403.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001503.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001603.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001703.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001803.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001903.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000103.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 3 closes a statement with no 入力フラグ assignment. Within DIV 1 to 7, only DIV 5, 6 and
        ' 7 set that flag.
        w_sql = w_sql & " AND DIV = 3;" 'DIV = 3：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001004.Text) & "'"
        ' Suffix 04 feeds DIV 4, still a one-to-one match between suffix and DIV value.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001104.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001204.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001304.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001404.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001504.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001604.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001704.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001804.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001904.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000104.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 4 is the last row of this first group that never writes 入力フラグ.
        w_sql = w_sql & " AND DIV = 4;" 'DIV = 4：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001005.Text) & "'"
        ' Suffix 05 feeds DIV 5, the first statement whose SET list also includes 入力フラグ.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001105.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001205.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001305.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001405.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001505.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001605.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001705.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001805.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001905.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000105.Text) & "'"
        ' 入力フラグ is written as a bare 0 or 1 taken from the checkbox: unchecked gives 0 and checked
        ' gives 1, so the column receives an integer, not a string or boolean literal. Only DIV 5,
        ' 6, 7, 14, 15, 16, 23, 24, 25, 32, 33 and 34 have such an assignment, each driven by the
        ' 入力 checkbox with the matching page suffix.
        w_sql = w_sql & ",入力フラグ = " & If(入力05.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' The WHERE fragment begins with two spaces, which keeps it separated from the last SET
        ' item, whether that item ends in a quote or a digit.
        w_sql = w_sql & " AND DIV = 5;" 'DIV = 5：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001006.Text) & "'"
        ' Suffix 06 maps to DIV 6 and pairs with checkbox 入力06 for its flag.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001106.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001206.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001306.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001406.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001506.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001606.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001706.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001806.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001906.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000106.Text) & "'"
        ' The same checkbox-to-integer rule as DIV 5 applies here. 入力06 must be a control with a
        ' Checked property on this page.
        w_sql = w_sql & ",入力フラグ = " & If(入力06.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 6;" 'DIV = 6：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001007.Text) & "'"
        ' Suffix 07 feeds DIV 7, the last row whose suffix equals its DIV value.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001107.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001207.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001307.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001407.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001507.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001607.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001707.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001807.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001907.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000107.Text) & "'"
        ' 入力07 sets the flag for DIV 7, the third flagged row in a row.
        w_sql = w_sql & ",入力フラグ = " & If(入力07.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' After DIV 7 the numbering jumps. No statement here addresses DIV 8 or 9, so those rows
        ' are left untouched by this method.
        w_sql = w_sql & " AND DIV = 7;" 'DIV = 7：従業者数

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001008.Text) & "'"
        ' Suffix 08 feeds DIV 10, the first place where the page index and the DIV diverge. From
        ' here up to suffix 14, the DIV equals the suffix plus 2.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001108.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001208.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001308.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001408.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001508.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001608.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001708.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001808.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001908.Text).ToString
        ' DIV 10 takes no 入力フラグ value, unlike DIV 7 before it.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000108.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' The trailing semicolon here and in every block is what lets the 28 statements sit in one
        ' string. Without it, two UPDATE clauses would run together as one malformed statement.
        w_sql = w_sql & " AND DIV = 10;"  '　DIV = 10：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001009.Text) & "'"
        ' Suffix 09 feeds DIV 11 under the plus-two offset.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001109.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001209.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001309.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001409.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001509.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001609.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001709.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001809.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001909.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000109.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 11 ends without a flag assignment, like DIV 10 and 12.
        w_sql = w_sql & " AND DIV = 11;" 'DIV = 11：従業者数

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001010.Text) & "'"
        ' Suffix 10 feeds DIV 12. Reading the suffix 10 as the DIV would point at a different row.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001110.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001210.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001310.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001410.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001510.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001610.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001710.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001810.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001910.Text).ToString
        ' H0001 for DIV 12 comes from H000110, keeping the same suffix-to-row pairing as the
        ' numeric fields above.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000110.Text) & "'"
        ' The leading spaces on this fragment separate it from the closing quote of the H0001
        ' value just appended.
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 12 is among the middle group's rows that carry values only.
        w_sql = w_sql & " AND DIV = 12;" '　10項目目（食中毒）程度 

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001011.Text) & "'"
        ' Suffix 11 feeds DIV 13, still two above the suffix.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001111.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001211.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001311.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001411.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001511.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001611.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001711.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001811.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001911.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000111.Text) & "'"
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 13 is written without 入力フラグ, so its flag column keeps the stored value.
        w_sql = w_sql & " AND DIV = 13;"

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001012.Text) & "'"
        ' Suffix 12 feeds DIV 14 and pairs with checkbox 入力12, not a checkbox numbered 14.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001112.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001212.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001312.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001412.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001512.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001612.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001712.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001812.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001912.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000112.Text) & "'"
        ' The checkbox keeps the page suffix, not the DIV: 入力12 decides the flag of the DIV 14
        ' row.
        w_sql = w_sql & ",入力フラグ = " & If(入力12.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 14;" 'DIV = 14：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001013.Text) & "'"
        ' Suffix 13 feeds DIV 15.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001113.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001213.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001313.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001413.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001513.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001613.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001713.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001813.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001913.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000113.Text) & "'"
        ' 入力13 sets the flag for DIV 15; a checked box gives 入力フラグ = 1.
        w_sql = w_sql & ",入力フラグ = " & If(入力13.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 15;" 'DIV = 15：従業者数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001014.Text) & "'"
        ' Suffix 14 feeds DIV 16, the last row under the plus-two offset.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001114.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001214.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001314.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001414.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001514.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001614.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001714.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001814.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001914.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000114.Text) & "'"
        ' 入力14 drives the flag for DIV 16, ending the second run of three flagged rows.
        w_sql = w_sql & ",入力フラグ = " & If(入力14.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 17 and 18 are skipped next, so the offset between suffix and DIV grows from 2 to 4.
        w_sql = w_sql & " AND DIV = 16;" 'DIV = 16：従業者数

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001015.Text) & "'"
        ' Suffix 15 feeds DIV 19. From here to suffix 21, the DIV is the suffix plus 4.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001115.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001215.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001315.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001415.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001515.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001615.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001715.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001815.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001915.Text).ToString
        ' DIV 19 carries values only, with no flag.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000115.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 19;" 'DIV = 19：食品添加物（完成品）
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001016.Text) & "'"
        ' Suffix 16 feeds DIV 20.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001116.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001216.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001316.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001416.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001516.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001616.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001716.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001816.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001916.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000116.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 20 has no flag assignment, like DIV 19 and 21.
        w_sql = w_sql & " AND DIV = 20;" 'DIV = 20：食品添加物（原体）
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001017.Text) & "'"
        ' Suffix 17 feeds DIV 21.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001117.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001217.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001317.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001417.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001517.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001617.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001717.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001817.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001917.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000117.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 21;" 'DIV = 21：食品添加物（その他）
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001018.Text) & "'"
        ' Suffix 18 feeds DIV 22, still four above the suffix.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001118.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001218.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001318.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001418.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001518.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001618.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001718.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001818.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001918.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000118.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 22 is the last values-only row of this group. DIV 23 to 25, which follow, each write
        ' 入力フラグ.
        w_sql = w_sql & " AND DIV = 22;" 'DIV = 22：調理施設
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001019.Text) & "'"
        ' Suffix 19 feeds DIV 23 and pairs with checkbox 入力19.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001119.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001219.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001319.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001419.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001519.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001619.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001719.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001819.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001919.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000119.Text) & "'"
        ' For example, with 入力19 checked this appends ",入力フラグ = 1" to the DIV 23 statement;
        ' unchecked, it appends ",入力フラグ = 0".
        w_sql = w_sql & ",入力フラグ = " & If(入力19.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 23;" 'DIV = 23：右記以外の仕込 調味加工 簡易加工　　品目数
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001020.Text) & "'"
        ' Suffix 20 feeds DIV 24.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001120.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001220.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001320.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001420.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001520.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001620.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001720.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001820.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001920.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000120.Text) & "'"
        ' 入力20 sets the flag for DIV 24.
        w_sql = w_sql & ",入力フラグ = " & If(入力20.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 24;" 'DIV = 24：精密機械組立
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001021.Text) & "'"
        ' Suffix 21 feeds DIV 25, the last row under the plus-four offset.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001121.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001221.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001321.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001421.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001521.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001621.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001721.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001821.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001921.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000121.Text) & "'"
        ' 入力21 sets the flag for DIV 25, closing the third run of flagged rows.
        w_sql = w_sql & ",入力フラグ = " & If(入力21.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 26 and 27 are not updated by this method, and the offset grows again, to 6.
        w_sql = w_sql & " AND DIV = 25;" 'DIV = 25：自動車整備関連
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001022.Text) & "'"
        ' Suffix 22 feeds DIV 28. From here to suffix 28, the DIV is the suffix plus 6.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001122.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001222.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001322.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001422.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001522.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001622.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001722.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001822.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001922.Text).ToString
        ' DIV 28 carries values only.
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000122.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 28;" 'DIV = 28：農集排（処理施設）
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001023.Text) & "'"
        ' Suffix 23 feeds DIV 29.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001123.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001223.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001323.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001423.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001523.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001623.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001723.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001823.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001923.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000123.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' DIV 29 ends without a flag, as do DIV 28, 30 and 31.
        w_sql = w_sql & " AND DIV = 29;" 'DIV = 29：農集排（汚泥再生処理センター）
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001024.Text) & "'"
        ' Suffix 24 feeds DIV 30.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001124.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001224.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001324.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001424.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001524.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001624.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001724.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001824.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001924.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000124.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 30;" 'DIV = 30：共同汚水
        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001025.Text) & "'"
        ' Suffix 25 feeds DIV 31, the last values-only row in the batch.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001125.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001225.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001325.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001425.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001525.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001625.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001725.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001825.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001925.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000125.Text) & "'"
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 31;" 'DIV = 31：農業集落 種類

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001026.Text) & "'"
        ' Suffix 26 feeds DIV 32 and pairs with checkbox 入力26.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001126.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001226.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001326.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001426.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001526.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001626.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001726.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001826.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001926.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000126.Text) & "'"
        ' 入力26 sets the flag for DIV 32, the first of the last three flagged rows.
        w_sql = w_sql & ",入力フラグ = " & If(入力26.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 32;" 'DIV = 32：農業集落 集落数

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001027.Text) & "'"
        ' Suffix 27 feeds DIV 33.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001127.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001227.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001327.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001427.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001527.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001627.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001727.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001827.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001927.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000127.Text) & "'"
        ' 入力27 drives the flag for DIV 33.
        w_sql = w_sql & ",入力フラグ = " & If(入力27.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        w_sql = w_sql & " AND DIV = 33;" 'DIV = 33：農業集落世帯数

        'Update
        w_sql = w_sql & "UPDATE HENY101F41 SET "
        'H0019　新設設備 土地　事務所用地
        w_sql = w_sql & " H0010 = '" & cm.SanitizeSQL(H001028.Text) & "'"
        ' Suffix 28 feeds DIV 34, the final row, six above its suffix.
        w_sql = w_sql & ",H0011 =  " & Decimal.Parse(H001128.Text).ToString
        w_sql = w_sql & ",H0012 =  " & Decimal.Parse(H001228.Text).ToString
        w_sql = w_sql & ",H0013 =  " & Decimal.Parse(H001328.Text).ToString
        w_sql = w_sql & ",H0014 =  " & Decimal.Parse(H001428.Text).ToString
        w_sql = w_sql & ",H0015 =  " & Decimal.Parse(H001528.Text).ToString
        w_sql = w_sql & ",H0016 =  " & Decimal.Parse(H001628.Text).ToString
        w_sql = w_sql & ",H0017 =  " & Decimal.Parse(H001728.Text).ToString
        w_sql = w_sql & ",H0018 =  " & Decimal.Parse(H001828.Text).ToString
        w_sql = w_sql & ",H0019 =  " & Decimal.Parse(H001928.Text).ToString
        w_sql = w_sql & ",H0001 = '" & cm.SanitizeSQL(H000128.Text) & "'"
        ' 入力28 sets the flag for DIV 34, the last statement in the batch.
        w_sql = w_sql & ",入力フラグ = " & If(入力28.Checked = False, 0, 1)
        'WHERE条件
        w_sql = w_sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        w_sql = w_sql & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        w_sql = w_sql & "  and   HCD between 300 and 887"
        ' The final statement also ends with a semicolon, so the returned string ends in ";" with
        ' no further text after it.
        w_sql = w_sql & " AND DIV = 34;" 'DIV = 34：農業集落 人口

        ' The returned text holds 28 UPDATE statements in DIV order: 1 to 7, 10 to 16, 19 to 25
        ' and 28 to 34. Nothing in this method opens a connection or executes them.
        Return w_sql
    End Function

End Class
