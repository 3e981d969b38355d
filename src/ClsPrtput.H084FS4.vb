' Copies values from rows of HENY09F41 into matching rows of HENYFINP2, for the NENDO held in
' gﾈﾝﾄﾞ and the TCD held in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H084FS4 first reads an inner join of the two tables on
' NENDO, TCD and HCD, limited to DIV 19 to 36 and ordered by DIV, through an OdbcDataReader
' returned by db.ExecuteSql2. For each joined row it builds one UPDATE and runs it through
' db.ExecuteSql before reading the next row. DIV chooses a slot: 19 to 27 fill slot DIV minus 18
' of the H301 column group, and 28 to 36 fill slot DIV minus 27 of the H401 group. The method
' returns True when the loop ends and otherwise rethrows with its name added to the message.
Imports System.Data.OleDb
Imports System.Data.Odbc

Imports System.Web

Partial Public Class ClsPrtput
    ''' <summary>
    ''' Runs the query and all its updates, then returns True. Every exception is rethrown from the
    ''' Catch, so a caller either gets True or an exception and never sees False from this method.
    ''' </summary>
    Public Function H084FS4() As Boolean
        ' Declared before the Try so the Finally block can reach it. It stays Nothing if
        ' ExecuteSql2 throws before assigning, which is why the Finally checks for Nothing before
        ' disposing.
        Dim myReader As OdbcDataReader = Nothing
        ' Starts False and is set True only after the read loop. Because the Catch always
        ' rethrows, the Return at the end can only be reached once this has become True.
        Dim flag As Boolean = False

        ' Every selected column gets an alias with a tb1_ or tb2_ prefix. Both tables have NENDO,
        ' TCD and HCD, so the prefix keeps the names apart. The loop reads fields by these alias
        ' strings, so renaming an alias here needs the same change in the loop.
        Dim strSQL As String = "select "
        ' NENDO, TCD and HCD from tb1 are the key that each generated UPDATE later puts in its
        ' WHERE clause to find the row to write back to.
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        ' The H3 columns follow one layout: H301, then a digit equal to the last digit of the tb2
        ' source column (0 for H0010, 1 for H0011, up to 9 for H0019), then a two-digit slot 01 to
        ' 09. For example, H301203 is slot 03 of the group fed from H0012. Digit 6 is not in this
        ' list, matching the tb2 columns selected below.
        strSQL &= ",tb1.H301001 as tb1_H301001"
        strSQL &= ",tb1.H301002 as tb1_H301002"
        strSQL &= ",tb1.H301003 as tb1_H301003"
        strSQL &= ",tb1.H301004 as tb1_H301004"
        strSQL &= ",tb1.H301005 as tb1_H301005"
        strSQL &= ",tb1.H301006 as tb1_H301006"
        strSQL &= ",tb1.H301007 as tb1_H301007"
        strSQL &= ",tb1.H301008 as tb1_H301008"
        strSQL &= ",tb1.H301009 as tb1_H301009"
        strSQL &= ",tb1.H301101 as tb1_H301101"
        strSQL &= ",tb1.H301102 as tb1_H301102"
        strSQL &= ",tb1.H301103 as tb1_H301103"
        strSQL &= ",tb1.H301104 as tb1_H301104"
        strSQL &= ",tb1.H301105 as tb1_H301105"
        strSQL &= ",tb1.H301106 as tb1_H301106"
        strSQL &= ",tb1.H301107 as tb1_H301107"
        strSQL &= ",tb1.H301108 as tb1_H301108"
        strSQL &= ",tb1.H301109 as tb1_H301109"
        strSQL &= ",tb1.H301201 as tb1_H301201"
        strSQL &= ",tb1.H301202 as tb1_H301202"
        strSQL &= ",tb1.H301203 as tb1_H301203"
        strSQL &= ",tb1.H301204 as tb1_H301204"
        strSQL &= ",tb1.H301205 as tb1_H301205"
        strSQL &= ",tb1.H301206 as tb1_H301206"
        strSQL &= ",tb1.H301207 as tb1_H301207"
        strSQL &= ",tb1.H301208 as tb1_H301208"
        strSQL &= ",tb1.H301209 as tb1_H301209"
        strSQL &= ",tb1.H301301 as tb1_H301301"
        strSQL &= ",tb1.H301302 as tb1_H301302"
        strSQL &= ",tb1.H301303 as tb1_H301303"
        strSQL &= ",tb1.H301304 as tb1_H301304"
        strSQL &= ",tb1.H301305 as tb1_H301305"
        strSQL &= ",tb1.H301306 as tb1_H301306"
        strSQL &= ",tb1.H301307 as tb1_H301307"
        strSQL &= ",tb1.H301308 as tb1_H301308"
        strSQL &= ",tb1.H301309 as tb1_H301309"
        strSQL &= ",tb1.H301401 as tb1_H301401"
        strSQL &= ",tb1.H301402 as tb1_H301402"
        strSQL &= ",tb1.H301403 as tb1_H301403"
        strSQL &= ",tb1.H301404 as tb1_H301404"
        strSQL &= ",tb1.H301405 as tb1_H301405"
        strSQL &= ",tb1.H301406 as tb1_H301406"
        strSQL &= ",tb1.H301407 as tb1_H301407"
        strSQL &= ",tb1.H301408 as tb1_H301408"
        strSQL &= ",tb1.H301409 as tb1_H301409"
        strSQL &= ",tb1.H301501 as tb1_H301501"
        strSQL &= ",tb1.H301502 as tb1_H301502"
        strSQL &= ",tb1.H301503 as tb1_H301503"
        strSQL &= ",tb1.H301504 as tb1_H301504"
        strSQL &= ",tb1.H301505 as tb1_H301505"
        strSQL &= ",tb1.H301506 as tb1_H301506"
        strSQL &= ",tb1.H301507 as tb1_H301507"
        strSQL &= ",tb1.H301508 as tb1_H301508"
        strSQL &= ",tb1.H301509 as tb1_H301509"
        strSQL &= ",tb1.H301701 as tb1_H301701"
        strSQL &= ",tb1.H301702 as tb1_H301702"
        strSQL &= ",tb1.H301703 as tb1_H301703"
        strSQL &= ",tb1.H301704 as tb1_H301704"
        strSQL &= ",tb1.H301705 as tb1_H301705"
        strSQL &= ",tb1.H301706 as tb1_H301706"
        strSQL &= ",tb1.H301707 as tb1_H301707"
        strSQL &= ",tb1.H301708 as tb1_H301708"
        strSQL &= ",tb1.H301709 as tb1_H301709"
        strSQL &= ",tb1.H301801 as tb1_H301801"
        strSQL &= ",tb1.H301802 as tb1_H301802"
        strSQL &= ",tb1.H301803 as tb1_H301803"
        strSQL &= ",tb1.H301804 as tb1_H301804"
        strSQL &= ",tb1.H301805 as tb1_H301805"
        strSQL &= ",tb1.H301806 as tb1_H301806"
        strSQL &= ",tb1.H301807 as tb1_H301807"
        strSQL &= ",tb1.H301808 as tb1_H301808"
        strSQL &= ",tb1.H301809 as tb1_H301809"
        strSQL &= ",tb1.H301901 as tb1_H301901"
        strSQL &= ",tb1.H301902 as tb1_H301902"
        strSQL &= ",tb1.H301903 as tb1_H301903"
        strSQL &= ",tb1.H301904 as tb1_H301904"
        strSQL &= ",tb1.H301905 as tb1_H301905"
        strSQL &= ",tb1.H301906 as tb1_H301906"
        strSQL &= ",tb1.H301907 as tb1_H301907"
        strSQL &= ",tb1.H301908 as tb1_H301908"
        strSQL &= ",tb1.H301909 as tb1_H301909"
        ' The H401 columns follow the same layout as the H301 columns, source digit then slot. The
        ' loop fills them from DIV values 28 to 36 instead of 19 to 27.
        strSQL &= ",tb1.H401001 as tb1_H401001"
        strSQL &= ",tb1.H401002 as tb1_H401002"
        strSQL &= ",tb1.H401003 as tb1_H401003"
        strSQL &= ",tb1.H401004 as tb1_H401004"
        strSQL &= ",tb1.H401005 as tb1_H401005"
        strSQL &= ",tb1.H401006 as tb1_H401006"
        strSQL &= ",tb1.H401007 as tb1_H401007"
        strSQL &= ",tb1.H401008 as tb1_H401008"
        strSQL &= ",tb1.H401009 as tb1_H401009"
        strSQL &= ",tb1.H401101 as tb1_H401101"
        strSQL &= ",tb1.H401102 as tb1_H401102"
        strSQL &= ",tb1.H401103 as tb1_H401103"
        strSQL &= ",tb1.H401104 as tb1_H401104"
        strSQL &= ",tb1.H401105 as tb1_H401105"
        strSQL &= ",tb1.H401106 as tb1_H401106"
        strSQL &= ",tb1.H401107 as tb1_H401107"
        strSQL &= ",tb1.H401108 as tb1_H401108"
        strSQL &= ",tb1.H401109 as tb1_H401109"
        strSQL &= ",tb1.H401201 as tb1_H401201"
        strSQL &= ",tb1.H401202 as tb1_H401202"
        strSQL &= ",tb1.H401203 as tb1_H401203"
        strSQL &= ",tb1.H401204 as tb1_H401204"
        strSQL &= ",tb1.H401205 as tb1_H401205"
        strSQL &= ",tb1.H401206 as tb1_H401206"
        strSQL &= ",tb1.H401207 as tb1_H401207"
        strSQL &= ",tb1.H401208 as tb1_H401208"
        strSQL &= ",tb1.H401209 as tb1_H401209"
        strSQL &= ",tb1.H401301 as tb1_H401301"
        strSQL &= ",tb1.H401302 as tb1_H401302"
        strSQL &= ",tb1.H401303 as tb1_H401303"
        strSQL &= ",tb1.H401304 as tb1_H401304"
        strSQL &= ",tb1.H401305 as tb1_H401305"
        strSQL &= ",tb1.H401306 as tb1_H401306"
        strSQL &= ",tb1.H401307 as tb1_H401307"
        strSQL &= ",tb1.H401308 as tb1_H401308"
        strSQL &= ",tb1.H401309 as tb1_H401309"
        strSQL &= ",tb1.H401401 as tb1_H401401"
        strSQL &= ",tb1.H401402 as tb1_H401402"
        strSQL &= ",tb1.H401403 as tb1_H401403"
        strSQL &= ",tb1.H401404 as tb1_H401404"
        strSQL &= ",tb1.H401405 as tb1_H401405"
        strSQL &= ",tb1.H401406 as tb1_H401406"
        strSQL &= ",tb1.H401407 as tb1_H401407"
        strSQL &= ",tb1.H401408 as tb1_H401408"
        strSQL &= ",tb1.H401409 as tb1_H401409"
        strSQL &= ",tb1.H401501 as tb1_H401501"
        strSQL &= ",tb1.H401502 as tb1_H401502"
        strSQL &= ",tb1.H401503 as tb1_H401503"
        strSQL &= ",tb1.H401504 as tb1_H401504"
        strSQL &= ",tb1.H401505 as tb1_H401505"
        strSQL &= ",tb1.H401506 as tb1_H401506"
        strSQL &= ",tb1.H401507 as tb1_H401507"
        strSQL &= ",tb1.H401508 as tb1_H401508"
        strSQL &= ",tb1.H401509 as tb1_H401509"
        strSQL &= ",tb1.H401701 as tb1_H401701"
        strSQL &= ",tb1.H401702 as tb1_H401702"
        strSQL &= ",tb1.H401703 as tb1_H401703"
        strSQL &= ",tb1.H401704 as tb1_H401704"
        strSQL &= ",tb1.H401705 as tb1_H401705"
        strSQL &= ",tb1.H401706 as tb1_H401706"
        strSQL &= ",tb1.H401707 as tb1_H401707"
        strSQL &= ",tb1.H401708 as tb1_H401708"
        strSQL &= ",tb1.H401709 as tb1_H401709"
        strSQL &= ",tb1.H401801 as tb1_H401801"
        strSQL &= ",tb1.H401802 as tb1_H401802"
        strSQL &= ",tb1.H401803 as tb1_H401803"
        strSQL &= ",tb1.H401804 as tb1_H401804"
        strSQL &= ",tb1.H401805 as tb1_H401805"
        strSQL &= ",tb1.H401806 as tb1_H401806"
        strSQL &= ",tb1.H401807 as tb1_H401807"
        strSQL &= ",tb1.H401808 as tb1_H401808"
        strSQL &= ",tb1.H401809 as tb1_H401809"
        strSQL &= ",tb1.H401901 as tb1_H401901"
        strSQL &= ",tb1.H401902 as tb1_H401902"
        strSQL &= ",tb1.H401903 as tb1_H401903"
        strSQL &= ",tb1.H401904 as tb1_H401904"
        strSQL &= ",tb1.H401905 as tb1_H401905"
        strSQL &= ",tb1.H401906 as tb1_H401906"
        strSQL &= ",tb1.H401907 as tb1_H401907"
        strSQL &= ",tb1.H401908 as tb1_H401908"
        strSQL &= ",tb1.H401909 as tb1_H401909"
        ' tb2 supplies DIV, which chooses the destination slot, and the values H0010 to H0015 and
        ' H0017 to H0019 that are copied into that slot's columns.
        strSQL &= ",tb2.DIV as tb2_DIV"
        strSQL &= ",tb2.H0010 as tb2_H0010"
        strSQL &= ",tb2.H0011 as tb2_H0011"
        strSQL &= ",tb2.H0012 as tb2_H0012"
        strSQL &= ",tb2.H0013 as tb2_H0013"
        strSQL &= ",tb2.H0014 as tb2_H0014"
        strSQL &= ",tb2.H0015 as tb2_H0015"
        strSQL &= ",tb2.H0017 as tb2_H0017"
        strSQL &= ",tb2.H0018 as tb2_H0018"
        strSQL &= ",tb2.H0019 as tb2_H0019"
        ' HENYFINP2 is both a source of this join and the table that every UPDATE in the loop
        ' writes to.
        strSQL &= " from HENYFINP2 as tb1"
        ' A tb2 row with no tb1 row of the same NENDO, TCD and HCD drops out of the inner join and
        ' causes no update. A tb1 key that has several DIV rows in tb2 appears once per DIV, so
        ' that HENYFINP2 row is updated once per row, one slot at a time.
        strSQL &= " inner join HENY09F41 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The range 19 to 36 covers the two nine-value ranges the loop handles, 19 to 27 and 28 to
        ' 36, so every returned row matches exactly one slot in one group. A NULL DIV fails
        ' BETWEEN, so such rows are never returned.
        strSQL &= " where tb2.DIV between 19 and 36"
        ' The year is placed inside quotes with each single quote doubled. The TCD value is
        ' appended unquoted through ToString. Ordering by DIV makes the updates run slot by slot.
        ' If two rows share a key and a DIV, whichever is updated last leaves its values in that
        ' slot.
        strSQL &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try

            ' The query text is passed with -1 as the second argument, the same value later given
            ' to ExecuteSql. The returned reader is used only forward, one Read per joined row.
            myReader = db.ExecuteSql2(strSQL, -1)
            ' If no rows match, the loop is skipped and the method still returns True, so an empty
            ' result is not treated as an error.
            If myReader.HasRows Then
                ' Read moves to the next joined row and returns False after the last one, which
                ' ends the loop. Each pass builds and executes exactly one UPDATE, so the number
                ' of statements run equals the number of joined rows.
                Do Until myReader.Read = False

                    ' The statement is started again for every row, so assignments built for one
                    ' DIV never carry over into the next row's update.
                    Dim WSQL As String = "UPDATE HENYFINP2 SET "

                    ' NENDO is written back with its own value, quote-doubled as in the query.
                    ' This gives SET a first item, so each of the following assignments can start
                    ' with a comma. Without it the first assignment added would put a comma
                    ' directly after SET.
                    WSQL += " NENDO =  " & "'" + myReader("tb1_NENDO").ToString.Replace("'", "''") + "'"

                    'H301001
                    If myReader("tb2_DIV") = 19 Then
                        '公費保険者名
                        WSQL += ",H301001 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301002
                    If myReader("tb2_DIV") = 20 Then
                        '公費保険者名
                        WSQL += ",H301002 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301003
                    If myReader("tb2_DIV") = 21 Then
                        '公費保険者名
                        WSQL += ",H301003 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301004
                    If myReader("tb2_DIV") = 22 Then
                        '公費保険者名
                        WSQL += ",H301004 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301005
                    If myReader("tb2_DIV") = 23 Then
                        '公費保険者名
                        WSQL += ",H301005 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301006
                    If myReader("tb2_DIV") = 24 Then
                        '公費保険者名
                        WSQL += ",H301006 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301007
                    If myReader("tb2_DIV") = 25 Then
                        '公費保険者名
                        WSQL += ",H301007 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301008
                    If myReader("tb2_DIV") = 26 Then
                        '公費保険者名
                        WSQL += ",H301008 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301009
                    If myReader("tb2_DIV") = 27 Then
                        '公費保険者名
                        WSQL += ",H301009 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H301101
                    If myReader("tb2_DIV") = 19 Then
                        ' In the H301 group the slot is DIV minus 18, so DIV 19 fills slot 01.
                        ' Each If below tests a single DIV value, so one row adds only the nine
                        ' assignments of its own slot, one per source column. From H0011 onward
                        ' the values are added without quotes, so the ToString text goes into the
                        ' SQL as a bare literal.
                        WSQL += ",H301101 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301102
                    If myReader("tb2_DIV") = 20 Then
                        ' DIV 20 gives 20 minus 18, which is slot 02. Because the nine DIV tests
                        ' in this group exclude each other, a row adds at most one of H301101 to
                        ' H301109.
                        WSQL += ",H301102 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301103
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301103 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301104
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301104 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301105
                    If myReader("tb2_DIV") = 23 Then
                        ' Worked case: a row with DIV 23 passes only the tests for 23. Its UPDATE
                        ' sets NENDO, H301005, H301105, H301205, H301305, H301405, H301505,
                        ' H301705, H301805 and H301905, and none of the H401 columns.
                        WSQL += ",H301105 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301106
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301106 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301107
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301107 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301108
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301108 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H301109
                    If myReader("tb2_DIV") = 27 Then
                        ' DIV 27 is the last value of the H301 range and gives 27 minus 18, slot
                        ' 09. DIV 28 or higher never matches any test in this group.
                        WSQL += ",H301109 =  " & myReader("tb2_H0011").ToString
                    End If

                    'H301201
                    If myReader("tb2_DIV") = 19 Then
                        ' H0012 goes into the H3012 column of the same slot. The DIV-to-slot
                        ' mapping is the same for every source column in the group, which is what
                        ' ties column suffixes 01 to 09 to the same DIV across all nine columns.
                        WSQL += ",H301201 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301202
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301202 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301203
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301203 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301204
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301204 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301205
                    If myReader("tb2_DIV") = 23 Then
                        ' Example: DIV 23 minus 18 gives slot 05, so H0012 is written to H301205,
                        ' the same slot that received H0010 and H0011 for that row.
                        WSQL += ",H301205 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301206
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301206 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301207
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301207 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301208
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301208 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H301209
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301209 =  " & myReader("tb2_H0012").ToString
                    End If

                    'H301301
                    If myReader("tb2_DIV") = 19 Then
                        ' H0013 is copied in the same way into H3013 columns. Changing the DIV
                        ' value in any one of these tests would split a row's values across two
                        ' different slots.
                        WSQL += ",H301301 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301302
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301302 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301303
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301303 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301304
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301304 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301305
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301305 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301306
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301306 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301307
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301307 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301308
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301308 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H301309
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301309 =  " & myReader("tb2_H0013").ToString
                    End If

                    'H301401
                    If myReader("tb2_DIV") = 19 Then
                        ' Example: DIV 22 gives 22 minus 18, which is slot 04, so H0014 lands in
                        ' H301404 alongside H301004 and H301104 of the same row.
                        WSQL += ",H301401 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301402
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301402 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301403
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301403 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301404
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301404 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301405
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301405 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301406
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301406 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301407
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301407 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301408
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301408 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H301409
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301409 =  " & myReader("tb2_H0014").ToString
                    End If

                    'H301501
                    If myReader("tb2_DIV") = 19 Then
                        ' H0015 follows the same mapping. DIV 27, the top of this range, reaches
                        ' slot 09, which is H301509.
                        WSQL += ",H301501 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301502
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301502 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301503
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301503 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301504
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301504 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301505
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301505 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301506
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301506 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301507
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301507 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301508
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301508 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H301509
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301509 =  " & myReader("tb2_H0015").ToString
                    End If

                    'H301701
                    If myReader("tb2_DIV") = 19 Then
                        ' After H0015 the source column jumps to H0017, and the target digit
                        ' follows it: H0017 feeds H3017 columns. So in both groups the fifth
                        ' character of the target name always equals the last digit of its tb2
                        ' source column.
                        WSQL += ",H301701 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301702
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301702 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301703
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301703 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301704
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301704 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301705
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301705 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301706
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301706 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301707
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301707 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301708
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301708 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H301709
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301709 =  " & myReader("tb2_H0017").ToString
                    End If


                    'H301801
                    If myReader("tb2_DIV") = 19 Then
                        ' H0018 goes to H3018 columns. As with the other numeric columns, its text
                        ' is added unquoted, so the UPDATE only runs if that text is already a
                        ' valid SQL literal for the column.
                        WSQL += ",H301801 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301802
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301802 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301803
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301803 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301804
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301804 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301805
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301805 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301806
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301806 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301807
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301807 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301808
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301808 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H301809
                    If myReader("tb2_DIV") = 27 Then
                        WSQL += ",H301809 =  " & myReader("tb2_H0018").ToString
                    End If

                    'H301901
                    If myReader("tb2_DIV") = 19 Then
                        ' H0019 is the last source column of the H301 group. Up to this point only
                        ' rows with DIV 19 to 27 have added anything beyond the NENDO assignment.
                        WSQL += ",H301901 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301902
                    If myReader("tb2_DIV") = 20 Then
                        WSQL += ",H301902 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301903
                    If myReader("tb2_DIV") = 21 Then
                        WSQL += ",H301903 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301904
                    If myReader("tb2_DIV") = 22 Then
                        WSQL += ",H301904 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301905
                    If myReader("tb2_DIV") = 23 Then
                        WSQL += ",H301905 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301906
                    If myReader("tb2_DIV") = 24 Then
                        WSQL += ",H301906 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301907
                    If myReader("tb2_DIV") = 25 Then
                        WSQL += ",H301907 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301908
                    If myReader("tb2_DIV") = 26 Then
                        WSQL += ",H301908 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H301909
                    If myReader("tb2_DIV") = 27 Then
                        ' DIV 27 ends the H301 group. Every row of DIV 28 to 36 skips all tests
                        ' above and is handled by the H401 tests below.
                        WSQL += ",H301909 =  " & myReader("tb2_H0019").ToString
                    End If

                    'H401001
                    If myReader("tb2_DIV") = 28 Then
                        '公費保険者名
                        WSQL += ",H401001 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401002
                    If myReader("tb2_DIV") = 29 Then
                        '公費保険者名
                        WSQL += ",H401002 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401003
                    If myReader("tb2_DIV") = 30 Then
                        '公費保険者名
                        WSQL += ",H401003 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401004
                    If myReader("tb2_DIV") = 31 Then
                        '公費保険者名
                        WSQL += ",H401004 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401005
                    If myReader("tb2_DIV") = 32 Then
                        '公費保険者名
                        WSQL += ",H401005 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401006
                    If myReader("tb2_DIV") = 33 Then
                        '公費保険者名
                        WSQL += ",H401006 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401007
                    If myReader("tb2_DIV") = 34 Then
                        '公費保険者名
                        WSQL += ",H401007 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401008
                    If myReader("tb2_DIV") = 35 Then
                        '公費保険者名
                        WSQL += ",H401008 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401009
                    If myReader("tb2_DIV") = 36 Then
                        '公費保険者名
                        WSQL += ",H401009 =  " & "'" + myReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    End If

                    'H401101
                    If myReader("tb2_DIV") = 28 Then
                        ' In the H401 group the slot is DIV minus 27, so DIV 28 fills slot 01,
                        ' here H401101 from H0011. The H0010 tests just above use the same quoting
                        ' and quote doubling as in the H301 group, and H0011 onward are again
                        ' added unquoted.
                        WSQL += ",H401101 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401102
                    If myReader("tb2_DIV") = 29 Then
                        ' DIV 29 minus 27 gives slot 02. As in the H301 group, each test covers
                        ' one DIV value, so at most one of H401101 to H401109 is set per row.
                        WSQL += ",H401102 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401103
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401103 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401104
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401104 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401105
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401105 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401106
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401106 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401107
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401107 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401108
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401108 =  " & myReader("tb2_H0011").ToString
                    End If
                    'H401109
                    If myReader("tb2_DIV") = 36 Then
                        ' DIV 36, the upper bound of the query's BETWEEN, gives 36 minus 27, slot
                        ' 09, the last slot of the H401 group.
                        WSQL += ",H401109 =  " & myReader("tb2_H0011").ToString
                    End If

                    'H401201
                    If myReader("tb2_DIV") = 28 Then
                        ' H0012 fills H4012 columns. Example: DIV 31 minus 27 gives slot 04, so a
                        ' DIV 31 row writes H401204 three tests below this one.
                        WSQL += ",H401201 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401202
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401202 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401203
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401203 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401204
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401204 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401205
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401205 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401206
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401206 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401207
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401207 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401208
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401208 =  " & myReader("tb2_H0012").ToString
                    End If
                    'H401209
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401209 =  " & myReader("tb2_H0012").ToString
                    End If

                    'H401301
                    If myReader("tb2_DIV") = 28 Then
                        ' H0013 goes into H4013 columns. A DIV of 28 to 36 never meets a 19-to-27
                        ' test, so these rows change only H401 columns and NENDO.
                        WSQL += ",H401301 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401302
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401302 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401303
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401303 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401304
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401304 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401305
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401305 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401306
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401306 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401307
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401307 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401308
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401308 =  " & myReader("tb2_H0013").ToString
                    End If
                    'H401309
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401309 =  " & myReader("tb2_H0013").ToString
                    End If

                    'H401401
                    If myReader("tb2_DIV") = 28 Then
                        ' Worked case: DIV 36 gives slot 09, so that row sets H401009 quoted, then
                        ' H401109, H401209, H401309, H401409, H401509, H401709, H401809 and
                        ' H401909, reaching this block only at its last test.
                        WSQL += ",H401401 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401402
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401402 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401403
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401403 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401404
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401404 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401405
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401405 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401406
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401406 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401407
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401407 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401408
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401408 =  " & myReader("tb2_H0014").ToString
                    End If
                    'H401409
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401409 =  " & myReader("tb2_H0014").ToString
                    End If

                    'H401501
                    If myReader("tb2_DIV") = 28 Then
                        ' H0015 fills H4015 columns with the same DIV-minus-27 slot. Example: DIV
                        ' 30 reaches slot 03, H401503.
                        WSQL += ",H401501 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401502
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401502 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401503
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401503 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401504
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401504 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401505
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401505 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401506
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401506 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401507
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401507 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401508
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401508 =  " & myReader("tb2_H0015").ToString
                    End If
                    'H401509
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401509 =  " & myReader("tb2_H0015").ToString
                    End If

                    'H401701
                    If myReader("tb2_DIV") = 28 Then
                        ' The source again skips to H0017, and the target digit follows it to
                        ' H4017, as in the H301 group.
                        WSQL += ",H401701 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401702
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401702 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401703
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401703 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401704
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401704 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401705
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401705 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401706
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401706 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401707
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401707 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401708
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401708 =  " & myReader("tb2_H0017").ToString
                    End If
                    'H401709
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401709 =  " & myReader("tb2_H0017").ToString
                    End If

                    'H401801
                    If myReader("tb2_DIV") = 28 Then
                        ' H0018 goes to H4018 columns. Its text is added unquoted, so it must
                        ' already form a valid SQL literal for the column.
                        WSQL += ",H401801 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401802
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401802 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401803
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401803 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401804
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401804 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401805
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401805 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401806
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401806 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401807
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401807 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401808
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401808 =  " & myReader("tb2_H0018").ToString
                    End If
                    'H401809
                    If myReader("tb2_DIV") = 36 Then
                        WSQL += ",H401809 =  " & myReader("tb2_H0018").ToString
                    End If

                    'H401901
                    If myReader("tb2_DIV") = 28 Then
                        ' H0019 is the last source column. After these tests the SET list holds
                        ' NENDO plus the nine assignments of the row's one slot.
                        WSQL += ",H401901 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401902
                    If myReader("tb2_DIV") = 29 Then
                        WSQL += ",H401902 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401903
                    If myReader("tb2_DIV") = 30 Then
                        WSQL += ",H401903 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401904
                    If myReader("tb2_DIV") = 31 Then
                        WSQL += ",H401904 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401905
                    If myReader("tb2_DIV") = 32 Then
                        WSQL += ",H401905 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401906
                    If myReader("tb2_DIV") = 33 Then
                        WSQL += ",H401906 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401907
                    If myReader("tb2_DIV") = 34 Then
                        WSQL += ",H401907 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401908
                    If myReader("tb2_DIV") = 35 Then
                        WSQL += ",H401908 =  " & myReader("tb2_H0019").ToString
                    End If
                    'H401909
                    If myReader("tb2_DIV") = 36 Then
                        ' DIV 36 is the highest value the query returns, so this is the last slot
                        ' any row can reach.
                        WSQL += ",H401909 =  " & myReader("tb2_H0019").ToString
                    End If

                    ' The WHERE clause finds the row by the key read from tb1. NENDO is quoted and
                    ' quote-doubled as in the SET list, while TCD and HCD are appended unquoted
                    ' from the reader. If the key matches several HENYFINP2 rows, all of them get
                    ' the same slot values.
                    WSQL += " where NENDO = '" & myReader("tb1_NENDO").ToString.Replace("'", "''") & "'" & " and TCD = " & myReader("tb1_TCD") & " and HCD = " & myReader("tb1_HCD") & ";"

                    ' Each statement runs as soon as it is built, while the reader is still on the
                    ' current row. An exception here ends the loop and goes to the Catch. Updates
                    ' already run for earlier rows are not undone by this method.
                    db.ExecuteSql(WSQL, -1)
                Loop
            End If

            ' This line is reached only after every joined row has been read and its update run,
            ' or when the query returned no rows.
            flag = True

        Catch ex As Exception
            ' Adding the method name to the front of the message shows which step failed. Passing
            ' ex as the inner exception keeps the original exception and its stack trace for the
            ' caller.
            Throw New Exception("H084FS4 " & ex.Message, ex)
        Finally
            ' This block runs on success and on failure, including when ExecuteSql2 threw before
            ' myReader was assigned, which is why the Nothing check is needed.
            If myReader IsNot Nothing Then
                ' Disposing the reader closes it, whether the loop ended normally or was cut short
                ' by an exception.
                myReader.Dispose()
            End If
        End Try

        ' Since the Catch always rethrows, only True can reach this return, including in the case
        ' of an empty query result.
        Return flag
    End Function
End Class
