Option Explicit On
Imports SELNETIX.ClsComFnc
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    '********************************************************************************
    '機能：変換前入力データ移送処理(平成18年改正　再計算　事業所)
    '
    '引数：なし
    '
    '戻値：True=正常、False=異常
    '
    '********************************************************************************
    Public Function H094FS3() As Boolean

        ' drTMP is declared outside the Try and starts as Nothing. The Finally block can then test
        ' it and dispose it even when ExecuteSql2 fails before anything is assigned.
        Dim drTMP As OdbcDataReader = Nothing

        ' The return value starts as False and is set to True only after the loop finishes. Any
        ' exception raised inside the Try is rethrown by the Catch, so a caller sees either True
        ' or an exception for a failure there, never a plain False from that part.
        H094FS3 = False

        ' Builds one query that pairs each row of HENYFINP1 with its rows in HENY101F41 for the
        ' current NENDO and TCD. Each joined row then drives one UPDATE of the matching HENYFINP1
        ' row in the loop.
        Dim strSQLcmd As String = "select "
        ' Every selected column gets an alias prefixed with tb1_ or tb2_. NENDO, TCD and HCD exist
        ' in both tables, so the prefix keeps the reader's name lookups such as drTMP("tb1_NENDO")
        ' unambiguous.
        strSQLcmd += " tb1.NENDO as tb1_NENDO"
        strSQLcmd += ",tb1.TCD as tb1_TCD"
        strSQLcmd += ",tb1.HCD as tb1_HCD"
        ' The seven-digit H1 column names follow the same pattern the loop writes. H101 is
        ' followed by a field digit 0 to 9, then 0 and a slot digit 1 to 7. For example, H101405
        ' is field 4, slot 5.
        strSQLcmd += ",tb1.H101001 as tb1_H101001"
        strSQLcmd += ",tb1.H101002 as tb1_H101002"
        strSQLcmd += ",tb1.H101003 as tb1_H101003"
        strSQLcmd += ",tb1.H101004 as tb1_H101004"
        strSQLcmd += ",tb1.H101005 as tb1_H101005"
        strSQLcmd += ",tb1.H101006 as tb1_H101006"
        strSQLcmd += ",tb1.H101007 as tb1_H101007"
        strSQLcmd += ",tb1.H101101 as tb1_H101101"
        strSQLcmd += ",tb1.H101102 as tb1_H101102"
        strSQLcmd += ",tb1.H101103 as tb1_H101103"
        strSQLcmd += ",tb1.H101104 as tb1_H101104"
        strSQLcmd += ",tb1.H101105 as tb1_H101105"
        strSQLcmd += ",tb1.H101106 as tb1_H101106"
        strSQLcmd += ",tb1.H101107 as tb1_H101107"
        strSQLcmd += ",tb1.H101201 as tb1_H101201"
        strSQLcmd += ",tb1.H101202 as tb1_H101202"
        strSQLcmd += ",tb1.H101203 as tb1_H101203"
        strSQLcmd += ",tb1.H101204 as tb1_H101204"
        strSQLcmd += ",tb1.H101205 as tb1_H101205"
        strSQLcmd += ",tb1.H101206 as tb1_H101206"
        strSQLcmd += ",tb1.H101207 as tb1_H101207"
        strSQLcmd += ",tb1.H101301 as tb1_H101301"
        strSQLcmd += ",tb1.H101302 as tb1_H101302"
        strSQLcmd += ",tb1.H101303 as tb1_H101303"
        strSQLcmd += ",tb1.H101304 as tb1_H101304"
        strSQLcmd += ",tb1.H101305 as tb1_H101305"
        strSQLcmd += ",tb1.H101306 as tb1_H101306"
        strSQLcmd += ",tb1.H101307 as tb1_H101307"
        strSQLcmd += ",tb1.H101401 as tb1_H101401"
        strSQLcmd += ",tb1.H101402 as tb1_H101402"
        strSQLcmd += ",tb1.H101403 as tb1_H101403"
        strSQLcmd += ",tb1.H101404 as tb1_H101404"
        strSQLcmd += ",tb1.H101405 as tb1_H101405"
        strSQLcmd += ",tb1.H101406 as tb1_H101406"
        strSQLcmd += ",tb1.H101407 as tb1_H101407"
        strSQLcmd += ",tb1.H101501 as tb1_H101501"
        strSQLcmd += ",tb1.H101502 as tb1_H101502"
        strSQLcmd += ",tb1.H101503 as tb1_H101503"
        strSQLcmd += ",tb1.H101504 as tb1_H101504"
        strSQLcmd += ",tb1.H101505 as tb1_H101505"
        strSQLcmd += ",tb1.H101506 as tb1_H101506"
        strSQLcmd += ",tb1.H101507 as tb1_H101507"
        strSQLcmd += ",tb1.H101601 as tb1_H101601"
        strSQLcmd += ",tb1.H101602 as tb1_H101602"
        strSQLcmd += ",tb1.H101603 as tb1_H101603"
        strSQLcmd += ",tb1.H101604 as tb1_H101604"
        strSQLcmd += ",tb1.H101605 as tb1_H101605"
        strSQLcmd += ",tb1.H101606 as tb1_H101606"
        strSQLcmd += ",tb1.H101607 as tb1_H101607"
        strSQLcmd += ",tb1.H101701 as tb1_H101701"
        strSQLcmd += ",tb1.H101702 as tb1_H101702"
        strSQLcmd += ",tb1.H101703 as tb1_H101703"
        strSQLcmd += ",tb1.H101704 as tb1_H101704"
        strSQLcmd += ",tb1.H101705 as tb1_H101705"
        strSQLcmd += ",tb1.H101706 as tb1_H101706"
        strSQLcmd += ",tb1.H101707 as tb1_H101707"
        strSQLcmd += ",tb1.H101801 as tb1_H101801"
        strSQLcmd += ",tb1.H101802 as tb1_H101802"
        strSQLcmd += ",tb1.H101803 as tb1_H101803"
        strSQLcmd += ",tb1.H101804 as tb1_H101804"
        strSQLcmd += ",tb1.H101805 as tb1_H101805"
        strSQLcmd += ",tb1.H101806 as tb1_H101806"
        strSQLcmd += ",tb1.H101807 as tb1_H101807"
        strSQLcmd += ",tb1.H101901 as tb1_H101901"
        strSQLcmd += ",tb1.H101902 as tb1_H101902"
        strSQLcmd += ",tb1.H101903 as tb1_H101903"
        strSQLcmd += ",tb1.H101904 as tb1_H101904"
        strSQLcmd += ",tb1.H101905 as tb1_H101905"
        strSQLcmd += ",tb1.H101906 as tb1_H101906"
        strSQLcmd += ",tb1.H101907 as tb1_H101907"
        ' The H201 columns use the same field-and-slot layout as the H101 columns. The loop fills
        ' them from joined rows whose DIV is 10 to 16 instead of 1 to 7.
        strSQLcmd += ",tb1.H201001 as tb1_H201001"
        strSQLcmd += ",tb1.H201002 as tb1_H201002"
        strSQLcmd += ",tb1.H201003 as tb1_H201003"
        strSQLcmd += ",tb1.H201004 as tb1_H201004"
        strSQLcmd += ",tb1.H201005 as tb1_H201005"
        strSQLcmd += ",tb1.H201006 as tb1_H201006"
        strSQLcmd += ",tb1.H201007 as tb1_H201007"
        strSQLcmd += ",tb1.H201101 as tb1_H201101"
        strSQLcmd += ",tb1.H201102 as tb1_H201102"
        strSQLcmd += ",tb1.H201103 as tb1_H201103"
        strSQLcmd += ",tb1.H201104 as tb1_H201104"
        strSQLcmd += ",tb1.H201105 as tb1_H201105"
        strSQLcmd += ",tb1.H201106 as tb1_H201106"
        strSQLcmd += ",tb1.H201107 as tb1_H201107"
        strSQLcmd += ",tb1.H201201 as tb1_H201201"
        strSQLcmd += ",tb1.H201202 as tb1_H201202"
        strSQLcmd += ",tb1.H201203 as tb1_H201203"
        strSQLcmd += ",tb1.H201204 as tb1_H201204"
        strSQLcmd += ",tb1.H201205 as tb1_H201205"
        strSQLcmd += ",tb1.H201206 as tb1_H201206"
        strSQLcmd += ",tb1.H201207 as tb1_H201207"
        strSQLcmd += ",tb1.H201301 as tb1_H201301"
        strSQLcmd += ",tb1.H201302 as tb1_H201302"
        strSQLcmd += ",tb1.H201303 as tb1_H201303"
        strSQLcmd += ",tb1.H201304 as tb1_H201304"
        strSQLcmd += ",tb1.H201305 as tb1_H201305"
        strSQLcmd += ",tb1.H201306 as tb1_H201306"
        strSQLcmd += ",tb1.H201307 as tb1_H201307"
        strSQLcmd += ",tb1.H201401 as tb1_H201401"
        strSQLcmd += ",tb1.H201402 as tb1_H201402"
        strSQLcmd += ",tb1.H201403 as tb1_H201403"
        strSQLcmd += ",tb1.H201404 as tb1_H201404"
        strSQLcmd += ",tb1.H201405 as tb1_H201405"
        strSQLcmd += ",tb1.H201406 as tb1_H201406"
        strSQLcmd += ",tb1.H201407 as tb1_H201407"
        strSQLcmd += ",tb1.H201501 as tb1_H201501"
        strSQLcmd += ",tb1.H201502 as tb1_H201502"
        strSQLcmd += ",tb1.H201503 as tb1_H201503"
        strSQLcmd += ",tb1.H201504 as tb1_H201504"
        strSQLcmd += ",tb1.H201505 as tb1_H201505"
        strSQLcmd += ",tb1.H201506 as tb1_H201506"
        strSQLcmd += ",tb1.H201507 as tb1_H201507"
        strSQLcmd += ",tb1.H201601 as tb1_H201601"
        strSQLcmd += ",tb1.H201602 as tb1_H201602"
        strSQLcmd += ",tb1.H201603 as tb1_H201603"
        strSQLcmd += ",tb1.H201604 as tb1_H201604"
        strSQLcmd += ",tb1.H201605 as tb1_H201605"
        strSQLcmd += ",tb1.H201606 as tb1_H201606"
        strSQLcmd += ",tb1.H201607 as tb1_H201607"
        strSQLcmd += ",tb1.H201701 as tb1_H201701"
        strSQLcmd += ",tb1.H201702 as tb1_H201702"
        strSQLcmd += ",tb1.H201703 as tb1_H201703"
        strSQLcmd += ",tb1.H201704 as tb1_H201704"
        strSQLcmd += ",tb1.H201705 as tb1_H201705"
        strSQLcmd += ",tb1.H201706 as tb1_H201706"
        strSQLcmd += ",tb1.H201707 as tb1_H201707"
        strSQLcmd += ",tb1.H201801 as tb1_H201801"
        strSQLcmd += ",tb1.H201802 as tb1_H201802"
        strSQLcmd += ",tb1.H201803 as tb1_H201803"
        strSQLcmd += ",tb1.H201804 as tb1_H201804"
        strSQLcmd += ",tb1.H201805 as tb1_H201805"
        strSQLcmd += ",tb1.H201806 as tb1_H201806"
        strSQLcmd += ",tb1.H201807 as tb1_H201807"
        strSQLcmd += ",tb1.H201901 as tb1_H201901"
        strSQLcmd += ",tb1.H201902 as tb1_H201902"
        strSQLcmd += ",tb1.H201903 as tb1_H201903"
        strSQLcmd += ",tb1.H201904 as tb1_H201904"
        strSQLcmd += ",tb1.H201905 as tb1_H201905"
        strSQLcmd += ",tb1.H201906 as tb1_H201906"
        strSQLcmd += ",tb1.H201907 as tb1_H201907"
        ' DIV chooses which slot column a joined row writes into. H0010 to H0019 are the ten
        ' source fields, and the last digit of each name is the field digit of its target column.
        strSQLcmd += ",tb2.DIV as tb2_DIV"
        strSQLcmd += ",tb2.H0010 as tb2_H0010"
        strSQLcmd += ",tb2.H0011 as tb2_H0011"
        strSQLcmd += ",tb2.H0012 as tb2_H0012"
        strSQLcmd += ",tb2.H0013 as tb2_H0013"
        strSQLcmd += ",tb2.H0014 as tb2_H0014"
        strSQLcmd += ",tb2.H0015 as tb2_H0015"
        strSQLcmd += ",tb2.H0016 as tb2_H0016"
        strSQLcmd += ",tb2.H0017 as tb2_H0017"
        strSQLcmd += ",tb2.H0018 as tb2_H0018"
        strSQLcmd += ",tb2.H0019 as tb2_H0019"
        ' HENYFINP1 is both the table read here and the table the loop updates. The updates
        ' therefore overwrite values in the same rows this reader is walking.
        strSQLcmd += " from HENYFINP1 as tb1"
        ' The join needs all three key parts to match. One HENYFINP1 row can pair with several
        ' HENY101F41 rows, one per DIV, which yields several result rows and several UPDATEs that
        ' all land on that same HENYFINP1 row.
        strSQLcmd += " inner join HENY101F41 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' BETWEEN is inclusive, so DIV 1 through 18 pass. Only 1 to 7 and 10 to 16 have branches
        ' in the loop. Rows with DIV 8, 9, 17 or 18 still produce an UPDATE, but it only reassigns
        ' NENDO to its current value.
        strSQLcmd += " where tb2.DIV between 1 and 18"
        ' gﾈﾝﾄﾞ is written inside single quotes as text. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is written bare, so its
        ' ToString must already be a numeric literal. ORDER BY DIV makes the updates for lower DIV
        ' values run first within the whole result.
        strSQLcmd += " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try

            ' ExecuteSql2 returns an open reader over the joined result. That reader stays open
            ' while each UPDATE below is sent through db.ExecuteSql, so the connection behind db
            ' must accept a command while a reader is active.
            drTMP = db.ExecuteSql2(strSQLcmd, -1)

            ' When the join returns nothing, the loop is skipped. The method still reaches the
            ' True assignment, so an empty result counts as success.
            If drTMP.HasRows Then

                ' Each joined row is handled on its own. The UPDATE text is built from that row
                ' alone and executed before the next Read moves on.
                Do While drTMP.Read()

                    ' updateSQL is declared inside the loop. Each row therefore starts from a
                    ' fresh "UPDATE HENYFINP1 SET " with no fragments left over from the previous
                    ' row.
                    Dim updateSQL As String = "UPDATE HENYFINP1 SET "

                    ' NENDO is assigned first so every following fragment can begin with a comma.
                    ' The value equals the WHERE clause's NENDO, so this assignment changes
                    ' nothing. For a DIV with no branch, it is the only SET item and the statement
                    ' alters no data.
                    updateSQL += " NENDO =  " & "'" + drTMP("tb1_NENDO") + "'"

                    ' For DIV 1 to 7, the text field H0010 goes to H101001 through H101007, in the
                    ' slot equal to DIV. Single quotes inside the value are doubled before it is
                    ' wrapped in quotes. For example, ab'c becomes 'ab''c', so the quote stays
                    ' inside the literal.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101001 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101002 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101003 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101004 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101005 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101006 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101007 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' From here on the source fields are written without quotes, using only
                    ' ToString. Whatever text the value yields becomes the SQL literal as-is.
                    ' These fields must therefore already render as valid unquoted literals, such
                    ' as numbers.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101101 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101102 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101103 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101104 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101105 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101106 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101107 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    ' The same slot rule applies to field 2. A row with DIV 2 and H0012 = 350
                    ' appends ",H101202 =  350". Rows with other DIV values skip all seven tests
                    ' in this group.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101201 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101202 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101203 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101204 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101205 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101206 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101207 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    ' The target name is built as "H101", the last digit of the source field, "0",
                    ' then DIV. For example, DIV 6 with H0013 writes H101306.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101301 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101302 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101303 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101304 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101305 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101306 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101307 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    ' Every If in the loop body is tested separately rather than as ElseIf. A row
                    ' runs all 140 comparisons, and for DIV 1 to 7 exactly ten of them are true,
                    ' one per source field.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101401 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101402 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101403 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101404 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101405 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101406 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101407 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    ' Field 5 follows the same rule. DIV 3 with H0015 = 12 appends ",H101503 =
                    ' 12", and the other six slots of field 5 in that row stay as they were.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101501 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101502 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101503 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101504 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101505 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101506 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101507 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    ' Because each DIV writes only its own slot, the seven rows for DIV 1 to 7 of
                    ' one key fill disjoint columns. Their results combine in the same HENYFINP1
                    ' row rather than overwrite one another.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101601 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101602 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101603 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101604 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101605 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101606 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101607 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    ' Field 7 goes to H101701 through H101707. As with the other numeric fields,
                    ' the value's text is inserted without quotes or escaping.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101701 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101702 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101703 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101704 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101705 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101706 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101707 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    ' Field 8 goes to H101801 through H101807 by the same DIV-equals-slot rule. No
                    ' branch covers DIV 8 or 9 in this first block.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101801 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101802 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101803 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101804 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101805 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101806 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101807 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    ' Field 9 is the last field of the first block. After this group, a row with
                    ' DIV 1 to 7 carries exactly ten SET items after NENDO, one per source field.
                    If drTMP("tb2_DIV") = 1 Then
                        updateSQL += ",H101901 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 2 Then
                        updateSQL += ",H101902 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 3 Then
                        updateSQL += ",H101903 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 4 Then
                        updateSQL += ",H101904 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 5 Then
                        updateSQL += ",H101905 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 6 Then
                        updateSQL += ",H101906 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 7 Then
                        updateSQL += ",H101907 =  " + drTMP("tb2_H0019").ToString()
                    End If


                    ' The second block maps DIV 10 to 16 onto the H201 columns, using slot DIV
                    ' minus 9. For example, DIV 10 writes H201001 and DIV 16 writes H201007. The
                    ' text field H0010 is again quoted, with its single quotes doubled.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201001 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201002 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201003 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201004 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201005 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201006 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201007 =  " & "'" + drTMP("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' Field 1 of the second block is unquoted like its first-block counterpart.
                    ' DIV 13 with H0011 = 40 appends ",H201104 =  40", because 13 minus 9 gives
                    ' slot 4.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201101 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201102 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201103 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201104 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201105 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201106 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201107 =  " + drTMP("tb2_H0011").ToString()
                    End If

                    ' The tests for DIV 10 to 16 never overlap the tests for DIV 1 to 7. A single
                    ' row therefore writes into either the H101 columns or the H201 columns, never
                    ' both.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201201 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201202 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201203 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201204 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201205 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201206 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201207 =  " + drTMP("tb2_H0012").ToString()
                    End If

                    ' Field 3 goes to H201301 through H201307. For example, DIV 15 writes H201306.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201301 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201302 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201303 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201304 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201305 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201306 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201307 =  " + drTMP("tb2_H0013").ToString()
                    End If

                    ' Field 4 goes to H201401 through H201407. The name is built as "H201", the
                    ' source field digit, "0", then DIV minus 9.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201401 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201402 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201403 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201404 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201405 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201406 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201407 =  " + drTMP("tb2_H0014").ToString()
                    End If

                    ' Field 5 goes to H201501 through H201507. For example, DIV 11 with H0015 = 0
                    ' appends ",H201502 =  0".
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201501 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201502 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201503 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201504 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201505 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201506 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201507 =  " + drTMP("tb2_H0015").ToString()
                    End If

                    ' Field 6 goes to H201601 through H201607. Slots a row does not write keep
                    ' their current values, since only the listed columns appear in the SET
                    ' clause.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201601 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201602 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201603 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201604 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201605 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201606 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201607 =  " + drTMP("tb2_H0016").ToString()
                    End If

                    ' Field 7 goes to H201701 through H201707 under the same DIV minus 9 rule.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201701 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201702 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201703 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201704 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201705 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201706 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201707 =  " + drTMP("tb2_H0017").ToString()
                    End If

                    ' Field 8 goes to H201801 through H201807. No branch covers DIV 17 or 18, so
                    ' those rows fall back to the NENDO-only update.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201801 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201802 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201803 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201804 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201805 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201806 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201807 =  " + drTMP("tb2_H0018").ToString()
                    End If

                    ' Field 9 closes the second block. For DIV 10 to 16, a row ends with exactly
                    ' ten SET items after NENDO, one per source field, all in a single H201 slot.
                    If drTMP("tb2_DIV") = 10 Then
                        updateSQL += ",H201901 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 11 Then
                        updateSQL += ",H201902 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 12 Then
                        updateSQL += ",H201903 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 13 Then
                        updateSQL += ",H201904 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 14 Then
                        updateSQL += ",H201905 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 15 Then
                        updateSQL += ",H201906 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    If drTMP("tb2_DIV") = 16 Then
                        updateSQL += ",H201907 =  " + drTMP("tb2_H0019").ToString()
                    End If

                    ' The WHERE clause targets the HENYFINP1 row the joined row came from, using
                    ' its own NENDO, TCD and HCD. NENDO is quoted as text, while TCD and HCD are
                    ' written bare, so their values must read as numeric literals.
                    updateSQL += " where NENDO = " & "'" & drTMP("tb1_NENDO") & "'" & " and TCD = " & drTMP("tb1_TCD") & " and HCD = " & drTMP("tb1_HCD") & ";"

                    ' Each UPDATE runs as soon as it is built. If two joined rows share the same
                    ' key and the same DIV, both write the same columns and the one read last
                    ' wins. ORDER BY DIV does not fix the order between such rows.
                    db.ExecuteSql(updateSQL, -1)

                Loop

            End If

            ' True is set only after every joined row has been read and its UPDATE executed.
            H094FS3 = True

        Catch ex As Exception

            ' The exception is rethrown with the method name prefixed to its message, and the
            ' original is kept as InnerException. This method opens no transaction itself, so
            ' updates already sent stay as the connection's own state leaves them.
            Throw New Exception("H094FS3 " & ex.Message, ex)

        Finally

            ' The reader is disposed on success and on failure alike. It is Nothing only when
            ' ExecuteSql2 failed before returning.
            If drTMP IsNot Nothing Then
                drTMP.Dispose()
            End If

        End Try


    End Function


End Class
