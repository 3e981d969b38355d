Imports System.Data.Odbc

Partial Public Class ClsPrtput
#Region "H082FZS5 HENY092F21?f?[?^?̈ړ?"
    ''' <summary>
    ''' Copies the HENY092F21 figures for divisions 1 to 15 into the matching division columns of
    ''' HENYFINP12, with one UPDATE per joined row. Returns True when the query and every UPDATE
    ''' complete, including when nothing matches. Any error is rethrown with the method name in
    ''' front, so the method either returns True or throws and never returns False.
    ''' </summary>
    Public Function H082FZS5() As Boolean
        ' dr holds the one reader this method opens. Every per-row value in the loop is read from
        ' it by alias name, so each alias in strSQL must match the string used in dr(...) exactly.
        ' A mismatched name fails at run time when the indexer is used and ends the loop through
        ' the Catch.
        Dim dr As OdbcDataReader = Nothing
        ' ret changes from False only in the last step of the Try. Every other exit from the Try
        ' passes through the Catch, which throws.
        Dim ret As Boolean = False
        ' strSQL is built once and run once. Its select list has 164 items: three tb1 keys, 150
        ' tb1 value columns, DIV, and ten source values.
        Dim strSQL As String
        ' strUPDATE is rebuilt for each result row from the fixed prefix at the top of the loop,
        ' so no SET item carries over from one row to the next.
        Dim strUPDATE As String

        ' Every selected column gets a tb1_ or tb2_ prefix so that key columns with the same name
        ' in both tables stay distinct in the reader.
        strSQL = "select "
        ' Every result row has the same NENDO, because the query pins tb1.NENDO to the global
        ' filter value. The alias is read back for the self-assignment at the start of the SET
        ' list and for the WHERE clause of each UPDATE.
        strSQL &= " tb1.NENDO as tb1_NENDO"
        ' Every result row has the same TCD, because the query's WHERE clause pins tb1.TCD to the
        ' global filter value. The alias is read back only to address the row in each UPDATE.
        strSQL &= ",tb1.TCD as tb1_TCD"
        ' HCD is the only key part the query does not pin, so within one run the rows differ by
        ' HCD and, through the join, by DIV.
        strSQL &= ",tb1.HCD as tb1_HCD"
        ' The tb1 value columns all follow one pattern: H101, then a group digit 0 to 9, then a
        ' two-digit division 01 to 15. This first run of fifteen, H101001 to H101015, is group 0,
        ' the group that receives H0010.
        strSQL &= ",tb1.H101001 as tb1_H101001"
        strSQL &= ",tb1.H101002 as tb1_H101002"
        strSQL &= ",tb1.H101003 as tb1_H101003"
        strSQL &= ",tb1.H101004 as tb1_H101004"
        strSQL &= ",tb1.H101005 as tb1_H101005"
        strSQL &= ",tb1.H101006 as tb1_H101006"
        strSQL &= ",tb1.H101007 as tb1_H101007"
        strSQL &= ",tb1.H101008 as tb1_H101008"
        strSQL &= ",tb1.H101009 as tb1_H101009"
        strSQL &= ",tb1.H101010 as tb1_H101010"
        strSQL &= ",tb1.H101011 as tb1_H101011"
        strSQL &= ",tb1.H101012 as tb1_H101012"
        strSQL &= ",tb1.H101013 as tb1_H101013"
        strSQL &= ",tb1.H101014 as tb1_H101014"
        strSQL &= ",tb1.H101015 as tb1_H101015"
        ' Group 1, H101101 to H101115, is the set filled from H0011. It is also the first group
        ' whose values go into the UPDATE without quotes.
        strSQL &= ",tb1.H101101 as tb1_H101101"
        strSQL &= ",tb1.H101102 as tb1_H101102"
        strSQL &= ",tb1.H101103 as tb1_H101103"
        strSQL &= ",tb1.H101104 as tb1_H101104"
        strSQL &= ",tb1.H101105 as tb1_H101105"
        strSQL &= ",tb1.H101106 as tb1_H101106"
        strSQL &= ",tb1.H101107 as tb1_H101107"
        strSQL &= ",tb1.H101108 as tb1_H101108"
        strSQL &= ",tb1.H101109 as tb1_H101109"
        strSQL &= ",tb1.H101110 as tb1_H101110"
        strSQL &= ",tb1.H101111 as tb1_H101111"
        strSQL &= ",tb1.H101112 as tb1_H101112"
        strSQL &= ",tb1.H101113 as tb1_H101113"
        strSQL &= ",tb1.H101114 as tb1_H101114"
        strSQL &= ",tb1.H101115 as tb1_H101115"
        ' Group 2, H101201 to H101215, pairs with H0012. The same run of fifteen repeats for each
        ' group digit through group 9.
        strSQL &= ",tb1.H101201 as tb1_H101201"
        strSQL &= ",tb1.H101202 as tb1_H101202"
        strSQL &= ",tb1.H101203 as tb1_H101203"
        strSQL &= ",tb1.H101204 as tb1_H101204"
        strSQL &= ",tb1.H101205 as tb1_H101205"
        strSQL &= ",tb1.H101206 as tb1_H101206"
        strSQL &= ",tb1.H101207 as tb1_H101207"
        strSQL &= ",tb1.H101208 as tb1_H101208"
        strSQL &= ",tb1.H101209 as tb1_H101209"
        strSQL &= ",tb1.H101210 as tb1_H101210"
        strSQL &= ",tb1.H101211 as tb1_H101211"
        strSQL &= ",tb1.H101212 as tb1_H101212"
        strSQL &= ",tb1.H101213 as tb1_H101213"
        strSQL &= ",tb1.H101214 as tb1_H101214"
        strSQL &= ",tb1.H101215 as tb1_H101215"
        ' Group 3, H101301 to H101315, pairs with H0013.
        strSQL &= ",tb1.H101301 as tb1_H101301"
        strSQL &= ",tb1.H101302 as tb1_H101302"
        strSQL &= ",tb1.H101303 as tb1_H101303"
        strSQL &= ",tb1.H101304 as tb1_H101304"
        strSQL &= ",tb1.H101305 as tb1_H101305"
        strSQL &= ",tb1.H101306 as tb1_H101306"
        strSQL &= ",tb1.H101307 as tb1_H101307"
        strSQL &= ",tb1.H101308 as tb1_H101308"
        strSQL &= ",tb1.H101309 as tb1_H101309"
        strSQL &= ",tb1.H101310 as tb1_H101310"
        strSQL &= ",tb1.H101311 as tb1_H101311"
        strSQL &= ",tb1.H101312 as tb1_H101312"
        strSQL &= ",tb1.H101313 as tb1_H101313"
        strSQL &= ",tb1.H101314 as tb1_H101314"
        strSQL &= ",tb1.H101315 as tb1_H101315"
        ' Group 4, H101401 to H101415, pairs with H0014.
        strSQL &= ",tb1.H101401 as tb1_H101401"
        strSQL &= ",tb1.H101402 as tb1_H101402"
        strSQL &= ",tb1.H101403 as tb1_H101403"
        strSQL &= ",tb1.H101404 as tb1_H101404"
        strSQL &= ",tb1.H101405 as tb1_H101405"
        strSQL &= ",tb1.H101406 as tb1_H101406"
        strSQL &= ",tb1.H101407 as tb1_H101407"
        strSQL &= ",tb1.H101408 as tb1_H101408"
        strSQL &= ",tb1.H101409 as tb1_H101409"
        strSQL &= ",tb1.H101410 as tb1_H101410"
        strSQL &= ",tb1.H101411 as tb1_H101411"
        strSQL &= ",tb1.H101412 as tb1_H101412"
        strSQL &= ",tb1.H101413 as tb1_H101413"
        strSQL &= ",tb1.H101414 as tb1_H101414"
        strSQL &= ",tb1.H101415 as tb1_H101415"
        ' Group 5, H101501 to H101515, pairs with H0015.
        strSQL &= ",tb1.H101501 as tb1_H101501"
        strSQL &= ",tb1.H101502 as tb1_H101502"
        strSQL &= ",tb1.H101503 as tb1_H101503"
        strSQL &= ",tb1.H101504 as tb1_H101504"
        strSQL &= ",tb1.H101505 as tb1_H101505"
        strSQL &= ",tb1.H101506 as tb1_H101506"
        strSQL &= ",tb1.H101507 as tb1_H101507"
        strSQL &= ",tb1.H101508 as tb1_H101508"
        strSQL &= ",tb1.H101509 as tb1_H101509"
        strSQL &= ",tb1.H101510 as tb1_H101510"
        strSQL &= ",tb1.H101511 as tb1_H101511"
        strSQL &= ",tb1.H101512 as tb1_H101512"
        strSQL &= ",tb1.H101513 as tb1_H101513"
        strSQL &= ",tb1.H101514 as tb1_H101514"
        strSQL &= ",tb1.H101515 as tb1_H101515"
        ' Group 6, H101601 to H101615, pairs with H0016.
        strSQL &= ",tb1.H101601 as tb1_H101601"
        strSQL &= ",tb1.H101602 as tb1_H101602"
        strSQL &= ",tb1.H101603 as tb1_H101603"
        strSQL &= ",tb1.H101604 as tb1_H101604"
        strSQL &= ",tb1.H101605 as tb1_H101605"
        strSQL &= ",tb1.H101606 as tb1_H101606"
        strSQL &= ",tb1.H101607 as tb1_H101607"
        strSQL &= ",tb1.H101608 as tb1_H101608"
        strSQL &= ",tb1.H101609 as tb1_H101609"
        strSQL &= ",tb1.H101610 as tb1_H101610"
        strSQL &= ",tb1.H101611 as tb1_H101611"
        strSQL &= ",tb1.H101612 as tb1_H101612"
        strSQL &= ",tb1.H101613 as tb1_H101613"
        strSQL &= ",tb1.H101614 as tb1_H101614"
        strSQL &= ",tb1.H101615 as tb1_H101615"
        ' Group 7, H101701 to H101715, pairs with H0017.
        strSQL &= ",tb1.H101701 as tb1_H101701"
        strSQL &= ",tb1.H101702 as tb1_H101702"
        strSQL &= ",tb1.H101703 as tb1_H101703"
        strSQL &= ",tb1.H101704 as tb1_H101704"
        strSQL &= ",tb1.H101705 as tb1_H101705"
        strSQL &= ",tb1.H101706 as tb1_H101706"
        strSQL &= ",tb1.H101707 as tb1_H101707"
        strSQL &= ",tb1.H101708 as tb1_H101708"
        strSQL &= ",tb1.H101709 as tb1_H101709"
        strSQL &= ",tb1.H101710 as tb1_H101710"
        strSQL &= ",tb1.H101711 as tb1_H101711"
        strSQL &= ",tb1.H101712 as tb1_H101712"
        strSQL &= ",tb1.H101713 as tb1_H101713"
        strSQL &= ",tb1.H101714 as tb1_H101714"
        strSQL &= ",tb1.H101715 as tb1_H101715"
        ' Group 8, H101801 to H101815, pairs with H0018.
        strSQL &= ",tb1.H101801 as tb1_H101801"
        strSQL &= ",tb1.H101802 as tb1_H101802"
        strSQL &= ",tb1.H101803 as tb1_H101803"
        strSQL &= ",tb1.H101804 as tb1_H101804"
        strSQL &= ",tb1.H101805 as tb1_H101805"
        strSQL &= ",tb1.H101806 as tb1_H101806"
        strSQL &= ",tb1.H101807 as tb1_H101807"
        strSQL &= ",tb1.H101808 as tb1_H101808"
        strSQL &= ",tb1.H101809 as tb1_H101809"
        strSQL &= ",tb1.H101810 as tb1_H101810"
        strSQL &= ",tb1.H101811 as tb1_H101811"
        strSQL &= ",tb1.H101812 as tb1_H101812"
        strSQL &= ",tb1.H101813 as tb1_H101813"
        strSQL &= ",tb1.H101814 as tb1_H101814"
        strSQL &= ",tb1.H101815 as tb1_H101815"
        ' Group 9, H101901 to H101915, pairs with H0019, the last source column.
        strSQL &= ",tb1.H101901 as tb1_H101901"
        strSQL &= ",tb1.H101902 as tb1_H101902"
        strSQL &= ",tb1.H101903 as tb1_H101903"
        strSQL &= ",tb1.H101904 as tb1_H101904"
        strSQL &= ",tb1.H101905 as tb1_H101905"
        strSQL &= ",tb1.H101906 as tb1_H101906"
        strSQL &= ",tb1.H101907 as tb1_H101907"
        strSQL &= ",tb1.H101908 as tb1_H101908"
        strSQL &= ",tb1.H101909 as tb1_H101909"
        strSQL &= ",tb1.H101910 as tb1_H101910"
        strSQL &= ",tb1.H101911 as tb1_H101911"
        strSQL &= ",tb1.H101912 as tb1_H101912"
        strSQL &= ",tb1.H101913 as tb1_H101913"
        strSQL &= ",tb1.H101914 as tb1_H101914"
        ' H101915 is group 9 for division 15, the highest pair of group and division any UPDATE
        ' can write.
        strSQL &= ",tb1.H101915 as tb1_H101915"
        ' tb2 supplies the division number and the ten source values H0010 to H0019. Each value
        ' lands in the tb1 column whose last two digits equal DIV.
        strSQL &= ",tb2.DIV as tb2_DIV"
        ' The ten source columns are in the order of the group they feed. H0010 feeds group 0,
        ' H0011 feeds group 1, and so on to H0019, which feeds group 9. The source name's last
        ' digit picks the group, and DIV picks the two-digit suffix.
        strSQL &= ",tb2.H0010 as tb2_H0010"
        strSQL &= ",tb2.H0011 as tb2_H0011"
        strSQL &= ",tb2.H0012 as tb2_H0012"
        strSQL &= ",tb2.H0013 as tb2_H0013"
        strSQL &= ",tb2.H0014 as tb2_H0014"
        strSQL &= ",tb2.H0015 as tb2_H0015"
        strSQL &= ",tb2.H0016 as tb2_H0016"
        strSQL &= ",tb2.H0017 as tb2_H0017"
        strSQL &= ",tb2.H0018 as tb2_H0018"
        ' H0019 is the last select item, so the FROM clause follows it directly with no comma.
        strSQL &= ",tb2.H0019 as tb2_H0019"
        ' The target table is aliased tb1 only inside this query. Each UPDATE names HENYFINP12
        ' directly because it runs as a separate statement.
        strSQL &= " from HENYFINP12 as tb1"
        ' This is an inner join on all three of NENDO, TCD and HCD. A HENYFINP12 row with no
        ' matching HENY092F21 row is left unchanged. A HENY092F21 row with no matching target row
        ' is ignored.
        strSQL &= " inner join HENY092F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Divisions outside 1 to 15, and a null DIV, are filtered out here. That is why every row
        ' reaching the loop matches exactly one If in each block. Rows for other divisions are
        ' never copied.
        strSQL &= " where tb2.DIV between 1 and 15"
        ' Only rows for the two global filter values are read. NENDO is compared as a text literal
        ' with apostrophes doubled. The TCD value is inserted unquoted, so its string form must be
        ' a valid SQL value by itself.
        strSQL &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"
        ' A single Try covers the query and every UPDATE. A failure in any of them goes through
        ' the same Catch and gets the same message prefix.
        Try
            ' The reader is forward-only. Each joined row is seen once, in the order ORDER BY
            ' gives, and its values must be used before the next Read moves on.
            dr = db.ExecuteSql2(strSQL, -1)
            ' With no matching rows, nothing is updated and the method still returns True.
            If dr.HasRows = True Then
                ' A key with several divisions in HENY092F21 produces several result rows, and so
                ' several UPDATEs of the same HENYFINP12 row, each filling a different set of
                ' columns. ORDER BY DIV runs them in ascending division order. Two rows with the
                ' same key and DIV write the same columns, and the query does not fix their order,
                ' so whichever is read last wins.
                While dr.Read()
                    ' The statement is assigned here, not appended to. This throws away the
                    ' previous row's text, so every UPDATE holds the SET items of its own row
                    ' only.
                    strUPDATE = "UPDATE HENYFINP12 SET "
                    ' The SET list starts by setting NENDO to the value it already holds, so that
                    ' every column added below can begin with a comma. This assignment changes
                    ' nothing, because the WHERE clause matches on the same NENDO. Without it the
                    ' statement would read "SET ,H10..." and be rejected.
                    strUPDATE += " NENDO =  " & "'" + Replace(dr("tb1_NENDO").ToString, "'", "''") + "'"
                    ' Each result row writes exactly one division's ten columns. The target name
                    ' is H10, then the source digit 0 to 9, then DIV as two digits. For DIV 7,
                    ' H0010 goes to H101007, H0011 to H101107, and so on up to H0019 into H101907.
                    ' DIV has one value per row, so in each block of fifteen Ifs at most one
                    ' matches. Adding a division means adding an If to all ten blocks and widening
                    ' the range in the query.
                    If dr("tb2_DIV") = 1 Then
                        ' H0010 is the only source value written as a quoted text literal, with
                        ' apostrophes doubled. A null there is stored as an empty string, not as
                        ' NULL.
                        strUPDATE += ",H101001 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' dr("tb2_DIV") returns an Object. Comparing it with an integer literal uses
                    ' Visual Basic's late-bound comparison, so a numeric DIV of 2 matches this If.
                    ' Each If reads the column from the reader again, so one row makes 150 such
                    ' lookups across the ten blocks.
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101002 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' Example for DIV 3: only this If in the block is true, and ",H101003 =  "
                    ' followed by the quoted H0010 text is appended.
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101003 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101004 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101005 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101006 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' For DIV 7 the target is H101007. That is H101, then group digit 0, then 07.
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101007 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101008 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101009 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' For DIV 10 the target is H101010, which is H101, then group digit 0, then
                    ' 10. It looks like a repeated pattern but follows the same rule.
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101010 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' DIV 11 here gives H101011, while DIV 11 in the next block gives H101111.
                    ' Between blocks, only the fifth character, the group digit, differs.
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101011 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101012 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101013 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101014 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' H101015 is the last column of group 0. After this If the statement holds
                    ' NENDO and at most one group 0 item.
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101015 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' From H0011 on, values are written into the SQL without quotes, so their text
                    ' must be a valid SQL value by itself. DBNull.ToString gives an empty string,
                    ' so a null leaves nothing after the equals sign. The database then rejects
                    ' the statement, and the loop ends through the Catch below.
                    If dr("tb2_DIV") = 1 Then
                        ' Example with H0011 holding 3 for DIV 1: the SET list gains ",H101101 =
                        ' 3". The value reaches the SQL exactly as ToString renders it.
                        strUPDATE += ",H101101 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101102 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101103 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101104 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101105 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101106 =  " & dr("tb2_H0011").ToString
                    End If
                    ' For DIV 7 this block adds H101107, next to the H101007 added by the H0010
                    ' block for the same row.
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101107 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101108 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101109 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101110 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101111 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101112 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101113 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101114 =  " & dr("tb2_H0011").ToString
                    End If
                    ' H101115 closes group 1. A DIV 15 row has now added H101015 and H101115.
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101115 =  " & dr("tb2_H0011").ToString
                    End If
                    ' The H0012 block fills group 2. For DIV 4 the row gains ",H101204 =  "
                    ' followed by H0012's text, and the other fourteen Ifs of this block add
                    ' nothing.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101201 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101202 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101203 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101204 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101205 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101206 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101207 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101208 =  " & dr("tb2_H0012").ToString
                    End If
                    ' For DIV 9 the item is H101209, unquoted like every item from group 1 onward.
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101209 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101210 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101211 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101212 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101213 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101214 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101215 =  " & dr("tb2_H0012").ToString
                    End If
                    ' H0013 feeds group 3. For DIV 9 the item added is H101309, and the same row
                    ' has already gained H101009, H101109 and H101209 from the earlier blocks. One
                    ' statement collects one column per block.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101301 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101302 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101303 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101304 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101305 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101306 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101307 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101308 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101309 =  " & dr("tb2_H0013").ToString
                    End If
                    ' For DIV 10 the target is H101310: H101, group digit 3, then 10.
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101310 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101311 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101312 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101313 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101314 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101315 =  " & dr("tb2_H0013").ToString
                    End If
                    ' H0014 feeds group 4, H101401 to H101415. By this point a DIV 1 row has four
                    ' SET items after NENDO, one from each earlier block.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101401 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101402 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101403 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101404 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101405 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101406 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101407 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101408 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101409 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101410 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101411 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101412 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101413 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101414 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101415 =  " & dr("tb2_H0014").ToString
                    End If
                    ' H0015 feeds group 5. Blocks append their items in group order, so the
                    ' finished SET list is NENDO, then groups 0 to 9 for the row's one division.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101501 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101502 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101503 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101504 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101505 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101506 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101507 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101508 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101509 =  " & dr("tb2_H0015").ToString
                    End If
                    ' For DIV 10 this block writes H101510.
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101510 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101511 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101512 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101513 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101514 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101515 =  " & dr("tb2_H0015").ToString
                    End If
                    ' H0016 feeds group 6. For DIV 12 the column is H101612, made of H101, group
                    ' digit 6, then 12.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101601 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101602 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101603 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101604 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101605 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101606 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101607 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101608 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101609 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101610 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101611 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101612 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101613 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101614 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101615 =  " & dr("tb2_H0016").ToString
                    End If
                    ' H0017 feeds group 7, H101701 to H101715, with the same one-match-per-block
                    ' rule as the blocks before it.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101701 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101702 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101703 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101704 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101705 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101706 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101707 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101708 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101709 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101710 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101711 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101712 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101713 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101714 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101715 =  " & dr("tb2_H0017").ToString
                    End If
                    ' H0018 feeds group 8. For DIV 3 the item is ",H101803 =  " followed by
                    ' H0018's text.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101801 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101802 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101803 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101804 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101805 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101806 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101807 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101808 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101809 =  " & dr("tb2_H0018").ToString
                    End If
                    ' For DIV 10 this block writes H101810.
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101810 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101811 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101812 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101813 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101814 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        strUPDATE += ",H101815 =  " & dr("tb2_H0018").ToString
                    End If
                    ' H0019 feeds group 9, the last block. A complete statement for DIV 5 sets
                    ' NENDO and then H101005, H101105 and so on to H101905, eleven assignments in
                    ' all.
                    If dr("tb2_DIV") = 1 Then
                        strUPDATE += ",H101901 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        strUPDATE += ",H101902 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        strUPDATE += ",H101903 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        strUPDATE += ",H101904 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        strUPDATE += ",H101905 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        strUPDATE += ",H101906 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        strUPDATE += ",H101907 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        strUPDATE += ",H101908 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        strUPDATE += ",H101909 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        strUPDATE += ",H101910 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        strUPDATE += ",H101911 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        strUPDATE += ",H101912 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        strUPDATE += ",H101913 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        strUPDATE += ",H101914 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        ' H101915 is the last column any block can write. After this block only
                        ' the WHERE clause is added, and then the statement runs.
                        strUPDATE += ",H101915 =  " & dr("tb2_H0019").ToString
                    End If
                    ' The row is addressed by the full join key read back from the result, so each
                    ' UPDATE touches only the HENYFINP12 row that produced this result row. NENDO
                    ' is quoted with apostrophes doubled. TCD and HCD are placed unquoted, the
                    ' same way the query filters TCD.
                    strUPDATE += " where NENDO = " & "'" & Replace(dr("tb1_NENDO").ToString, "'", "''") & "'" & " and TCD = " & dr("tb1_TCD") & " and HCD = " & dr("tb1_HCD") & ";"
                    ' Each UPDATE is sent as soon as its row is read, while the reader is still
                    ' open on the query. A failure stops the loop at that row. UPDATEs for earlier
                    ' rows have already been issued and are not undone here.
                    Call db.ExecuteSql(strUPDATE, -1)
                End While
            End If
            ' Reached only after every row has been read and its UPDATE has completed without an
            ' exception.
            ret = True
        Catch ex As Exception
            ' The original exception is kept as InnerException. The method name is placed in front
            ' of the message so the failing operation can be identified.
            Throw New Exception("H082FZS5 " & ex.Message, ex)
        Finally
            ' dr is still Nothing if ExecuteSql2 itself threw, so it is checked before Dispose.
            ' The reader is released on success and on failure alike.
            If dr IsNot Nothing Then
                ' Finally runs after the Catch has built its new exception. The reader is
                ' therefore disposed before that exception reaches the caller, and also on the
                ' normal path before Return.
                dr.Dispose()
            End If
        End Try
        ' This line is reached only after the Try has finished without an exception, so the value
        ' returned is the True set as the last step of the Try.
        Return ret
    End Function
#End Region
End Class
