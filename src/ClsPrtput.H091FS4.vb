Imports System.Data.Odbc

Partial Public Class ClsPrtput


    ' '********************************************************************************
    ' '　処理名：震災アンケート
    ' '　関数名：H091FS4
    ' '　引数　：なし
    ' '　戻値　：なし
    ' '********************************************************************************
    Public Function H091FS4() As Boolean

        ' Copies each HENY101F11 category row for the current gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ into the
        ' matching columns of the HENYFINP2 record with the same NENDO, TCD and HCD. One UPDATE is
        ' issued per joined row.
        Dim OdbcRdr As OdbcDataReader = Nothing
        ' Holds the result returned at the end. It starts False and is switched to True only
        ' inside the Try block, after the read loop has finished.
        Dim blnRtn As Boolean = False
        ' Holds the single select statement. It is built in full before the Try block and sent
        ' once, so no part of the query depends on the rows that are read.
        Dim strSQL As String
        ' Rebuilt from its fixed head for every row read, so the assignments added for one row's
        ' DIV never carry over into the statement for the next row.
        Dim StrUpdSQL As String
        ' Computed at the top of each iteration from that row's key, before the SET list is
        ' started. It is kept apart and appended last because it ends with the semicolon.
        Dim strWhere As String

        ' Every selected column gets an alias made of its table prefix, an underscore and its
        ' name. Both tables share NENDO, TCD and HCD, and the loop reads columns by these alias
        ' names rather than by position, so the prefixes keep the names distinct.
        strSQL = "select "
        ' These three key aliases are the ones the loop reads to build the where clause of each
        ' update. Through the inner join they equal the HENY101F11 key of the same row.
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        ' From here the HENYFINP2 columns come in runs of nine that share one source field digit,
        ' and within a run the last two digits count 01 to 09 across the categories. This first
        ' run is field digit 0, so tb1_H301001 is the column that DIV 31 fills from H0010.
        strSQL = strSQL & ",tb1.H301001 as tb1_H301001"
        strSQL = strSQL & ",tb1.H301002 as tb1_H301002"
        strSQL = strSQL & ",tb1.H301003 as tb1_H301003"
        strSQL = strSQL & ",tb1.H301004 as tb1_H301004"
        strSQL = strSQL & ",tb1.H301005 as tb1_H301005"
        strSQL = strSQL & ",tb1.H301006 as tb1_H301006"
        strSQL = strSQL & ",tb1.H301007 as tb1_H301007"
        strSQL = strSQL & ",tb1.H301008 as tb1_H301008"
        strSQL = strSQL & ",tb1.H301009 as tb1_H301009"
        ' Field digit 1 begins here. These nine columns are the targets of H0011, one for each DIV
        ' from 31 to 39; for example, tb1_H301104 is the column that DIV 34 writes.
        strSQL = strSQL & ",tb1.H301101 as tb1_H301101"
        strSQL = strSQL & ",tb1.H301102 as tb1_H301102"
        strSQL = strSQL & ",tb1.H301103 as tb1_H301103"
        strSQL = strSQL & ",tb1.H301104 as tb1_H301104"
        strSQL = strSQL & ",tb1.H301105 as tb1_H301105"
        strSQL = strSQL & ",tb1.H301106 as tb1_H301106"
        strSQL = strSQL & ",tb1.H301107 as tb1_H301107"
        strSQL = strSQL & ",tb1.H301108 as tb1_H301108"
        strSQL = strSQL & ",tb1.H301109 as tb1_H301109"
        ' Field digit 2, the targets of H0012. DIV 37 gives suffix 07, so it writes H301207.
        strSQL = strSQL & ",tb1.H301201 as tb1_H301201"
        strSQL = strSQL & ",tb1.H301202 as tb1_H301202"
        strSQL = strSQL & ",tb1.H301203 as tb1_H301203"
        strSQL = strSQL & ",tb1.H301204 as tb1_H301204"
        strSQL = strSQL & ",tb1.H301205 as tb1_H301205"
        strSQL = strSQL & ",tb1.H301206 as tb1_H301206"
        strSQL = strSQL & ",tb1.H301207 as tb1_H301207"
        strSQL = strSQL & ",tb1.H301208 as tb1_H301208"
        strSQL = strSQL & ",tb1.H301209 as tb1_H301209"
        ' Field digit 3, the targets of H0013. DIV 39 gives suffix 09, so it writes H301309.
        strSQL = strSQL & ",tb1.H301301 as tb1_H301301"
        strSQL = strSQL & ",tb1.H301302 as tb1_H301302"
        strSQL = strSQL & ",tb1.H301303 as tb1_H301303"
        strSQL = strSQL & ",tb1.H301304 as tb1_H301304"
        strSQL = strSQL & ",tb1.H301305 as tb1_H301305"
        strSQL = strSQL & ",tb1.H301306 as tb1_H301306"
        strSQL = strSQL & ",tb1.H301307 as tb1_H301307"
        strSQL = strSQL & ",tb1.H301308 as tb1_H301308"
        strSQL = strSQL & ",tb1.H301309 as tb1_H301309"
        ' Field digit 4, the targets of H0014. DIV 32 gives suffix 02, so it writes H301402.
        strSQL = strSQL & ",tb1.H301401 as tb1_H301401"
        strSQL = strSQL & ",tb1.H301402 as tb1_H301402"
        strSQL = strSQL & ",tb1.H301403 as tb1_H301403"
        strSQL = strSQL & ",tb1.H301404 as tb1_H301404"
        strSQL = strSQL & ",tb1.H301405 as tb1_H301405"
        strSQL = strSQL & ",tb1.H301406 as tb1_H301406"
        strSQL = strSQL & ",tb1.H301407 as tb1_H301407"
        strSQL = strSQL & ",tb1.H301408 as tb1_H301408"
        strSQL = strSQL & ",tb1.H301409 as tb1_H301409"
        ' Field digit 5, the last run before the jump. DIV 36 gives suffix 06, so it writes
        ' H301506.
        strSQL = strSQL & ",tb1.H301501 as tb1_H301501"
        strSQL = strSQL & ",tb1.H301502 as tb1_H301502"
        strSQL = strSQL & ",tb1.H301503 as tb1_H301503"
        strSQL = strSQL & ",tb1.H301504 as tb1_H301504"
        strSQL = strSQL & ",tb1.H301505 as tb1_H301505"
        strSQL = strSQL & ",tb1.H301506 as tb1_H301506"
        strSQL = strSQL & ",tb1.H301507 as tb1_H301507"
        strSQL = strSQL & ",tb1.H301508 as tb1_H301508"
        strSQL = strSQL & ",tb1.H301509 as tb1_H301509"
        ' The field digit moves from 5 straight to 7 with no run for 6. This matches the source
        ' list, where H0016 is not selected. DIV 38 writes H301708 here.
        strSQL = strSQL & ",tb1.H301701 as tb1_H301701"
        strSQL = strSQL & ",tb1.H301702 as tb1_H301702"
        strSQL = strSQL & ",tb1.H301703 as tb1_H301703"
        strSQL = strSQL & ",tb1.H301704 as tb1_H301704"
        strSQL = strSQL & ",tb1.H301705 as tb1_H301705"
        strSQL = strSQL & ",tb1.H301706 as tb1_H301706"
        strSQL = strSQL & ",tb1.H301707 as tb1_H301707"
        strSQL = strSQL & ",tb1.H301708 as tb1_H301708"
        strSQL = strSQL & ",tb1.H301709 as tb1_H301709"
        ' Field digit 8, the targets of H0018. DIV 33 gives suffix 03, so it writes H301803.
        strSQL = strSQL & ",tb1.H301801 as tb1_H301801"
        strSQL = strSQL & ",tb1.H301802 as tb1_H301802"
        strSQL = strSQL & ",tb1.H301803 as tb1_H301803"
        strSQL = strSQL & ",tb1.H301804 as tb1_H301804"
        strSQL = strSQL & ",tb1.H301805 as tb1_H301805"
        strSQL = strSQL & ",tb1.H301806 as tb1_H301806"
        strSQL = strSQL & ",tb1.H301807 as tb1_H301807"
        strSQL = strSQL & ",tb1.H301808 as tb1_H301808"
        strSQL = strSQL & ",tb1.H301809 as tb1_H301809"
        ' Field digit 9 closes the H301 group. Nine runs of nine make 81 columns in all, and DIV
        ' 35 writes H301905 here.
        strSQL = strSQL & ",tb1.H301901 as tb1_H301901"
        strSQL = strSQL & ",tb1.H301902 as tb1_H301902"
        strSQL = strSQL & ",tb1.H301903 as tb1_H301903"
        strSQL = strSQL & ",tb1.H301904 as tb1_H301904"
        strSQL = strSQL & ",tb1.H301905 as tb1_H301905"
        strSQL = strSQL & ",tb1.H301906 as tb1_H301906"
        strSQL = strSQL & ",tb1.H301907 as tb1_H301907"
        strSQL = strSQL & ",tb1.H301908 as tb1_H301908"
        strSQL = strSQL & ",tb1.H301909 as tb1_H301909"
        ' The H401 group repeats the same nine-by-nine layout with its own 81 columns, which DIV
        ' 46 to 54 reach. tb1_H401001 is the column that DIV 46 fills from H0010.
        strSQL = strSQL & ",tb1.H401001 as tb1_H401001"
        strSQL = strSQL & ",tb1.H401002 as tb1_H401002"
        strSQL = strSQL & ",tb1.H401003 as tb1_H401003"
        strSQL = strSQL & ",tb1.H401004 as tb1_H401004"
        strSQL = strSQL & ",tb1.H401005 as tb1_H401005"
        strSQL = strSQL & ",tb1.H401006 as tb1_H401006"
        strSQL = strSQL & ",tb1.H401007 as tb1_H401007"
        strSQL = strSQL & ",tb1.H401008 as tb1_H401008"
        strSQL = strSQL & ",tb1.H401009 as tb1_H401009"
        ' The H0011 targets in the second group. DIV 50 writes H401105, since 50 minus 45 is 5.
        strSQL = strSQL & ",tb1.H401101 as tb1_H401101"
        strSQL = strSQL & ",tb1.H401102 as tb1_H401102"
        strSQL = strSQL & ",tb1.H401103 as tb1_H401103"
        strSQL = strSQL & ",tb1.H401104 as tb1_H401104"
        strSQL = strSQL & ",tb1.H401105 as tb1_H401105"
        strSQL = strSQL & ",tb1.H401106 as tb1_H401106"
        strSQL = strSQL & ",tb1.H401107 as tb1_H401107"
        strSQL = strSQL & ",tb1.H401108 as tb1_H401108"
        strSQL = strSQL & ",tb1.H401109 as tb1_H401109"
        ' The H0012 targets. DIV 49 gives suffix 04, so it writes H401204.
        strSQL = strSQL & ",tb1.H401201 as tb1_H401201"
        strSQL = strSQL & ",tb1.H401202 as tb1_H401202"
        strSQL = strSQL & ",tb1.H401203 as tb1_H401203"
        strSQL = strSQL & ",tb1.H401204 as tb1_H401204"
        strSQL = strSQL & ",tb1.H401205 as tb1_H401205"
        strSQL = strSQL & ",tb1.H401206 as tb1_H401206"
        strSQL = strSQL & ",tb1.H401207 as tb1_H401207"
        strSQL = strSQL & ",tb1.H401208 as tb1_H401208"
        strSQL = strSQL & ",tb1.H401209 as tb1_H401209"
        ' The H0013 targets. DIV 52 gives suffix 07, so it writes H401307.
        strSQL = strSQL & ",tb1.H401301 as tb1_H401301"
        strSQL = strSQL & ",tb1.H401302 as tb1_H401302"
        strSQL = strSQL & ",tb1.H401303 as tb1_H401303"
        strSQL = strSQL & ",tb1.H401304 as tb1_H401304"
        strSQL = strSQL & ",tb1.H401305 as tb1_H401305"
        strSQL = strSQL & ",tb1.H401306 as tb1_H401306"
        strSQL = strSQL & ",tb1.H401307 as tb1_H401307"
        strSQL = strSQL & ",tb1.H401308 as tb1_H401308"
        strSQL = strSQL & ",tb1.H401309 as tb1_H401309"
        ' The H0014 targets. DIV 53 gives suffix 08, so it writes H401408.
        strSQL = strSQL & ",tb1.H401401 as tb1_H401401"
        strSQL = strSQL & ",tb1.H401402 as tb1_H401402"
        strSQL = strSQL & ",tb1.H401403 as tb1_H401403"
        strSQL = strSQL & ",tb1.H401404 as tb1_H401404"
        strSQL = strSQL & ",tb1.H401405 as tb1_H401405"
        strSQL = strSQL & ",tb1.H401406 as tb1_H401406"
        strSQL = strSQL & ",tb1.H401407 as tb1_H401407"
        strSQL = strSQL & ",tb1.H401408 as tb1_H401408"
        strSQL = strSQL & ",tb1.H401409 as tb1_H401409"
        ' The H0015 targets. DIV 51 gives suffix 06, so it writes H401506.
        strSQL = strSQL & ",tb1.H401501 as tb1_H401501"
        strSQL = strSQL & ",tb1.H401502 as tb1_H401502"
        strSQL = strSQL & ",tb1.H401503 as tb1_H401503"
        strSQL = strSQL & ",tb1.H401504 as tb1_H401504"
        strSQL = strSQL & ",tb1.H401505 as tb1_H401505"
        strSQL = strSQL & ",tb1.H401506 as tb1_H401506"
        strSQL = strSQL & ",tb1.H401507 as tb1_H401507"
        strSQL = strSQL & ",tb1.H401508 as tb1_H401508"
        strSQL = strSQL & ",tb1.H401509 as tb1_H401509"
        ' As in the first group, the field digit skips from 5 to 7. DIV 54 writes H401709 here.
        strSQL = strSQL & ",tb1.H401701 as tb1_H401701"
        strSQL = strSQL & ",tb1.H401702 as tb1_H401702"
        strSQL = strSQL & ",tb1.H401703 as tb1_H401703"
        strSQL = strSQL & ",tb1.H401704 as tb1_H401704"
        strSQL = strSQL & ",tb1.H401705 as tb1_H401705"
        strSQL = strSQL & ",tb1.H401706 as tb1_H401706"
        strSQL = strSQL & ",tb1.H401707 as tb1_H401707"
        strSQL = strSQL & ",tb1.H401708 as tb1_H401708"
        strSQL = strSQL & ",tb1.H401709 as tb1_H401709"
        ' The H0018 targets. DIV 48 gives suffix 03, so it writes H401803.
        strSQL = strSQL & ",tb1.H401801 as tb1_H401801"
        strSQL = strSQL & ",tb1.H401802 as tb1_H401802"
        strSQL = strSQL & ",tb1.H401803 as tb1_H401803"
        strSQL = strSQL & ",tb1.H401804 as tb1_H401804"
        strSQL = strSQL & ",tb1.H401805 as tb1_H401805"
        strSQL = strSQL & ",tb1.H401806 as tb1_H401806"
        strSQL = strSQL & ",tb1.H401807 as tb1_H401807"
        strSQL = strSQL & ",tb1.H401808 as tb1_H401808"
        strSQL = strSQL & ",tb1.H401809 as tb1_H401809"
        ' The last run of HENYFINP2 columns in the select. DIV 47 gives suffix 02, so it writes
        ' H401902.
        strSQL = strSQL & ",tb1.H401901 as tb1_H401901"
        strSQL = strSQL & ",tb1.H401902 as tb1_H401902"
        strSQL = strSQL & ",tb1.H401903 as tb1_H401903"
        strSQL = strSQL & ",tb1.H401904 as tb1_H401904"
        strSQL = strSQL & ",tb1.H401905 as tb1_H401905"
        strSQL = strSQL & ",tb1.H401906 as tb1_H401906"
        strSQL = strSQL & ",tb1.H401907 as tb1_H401907"
        strSQL = strSQL & ",tb1.H401908 as tb1_H401908"
        strSQL = strSQL & ",tb1.H401909 as tb1_H401909"
        ' DIV decides which of the eighteen blocks below adds assignments. The where clause keeps
        ' only values from 31 to 60.
        strSQL = strSQL & ",tb2.DIV as tb2_DIV"
        ' The nine source fields, H0010 to H0019 without H0016, are read the same way for every
        ' DIV. Only the target column names change with the category.
        strSQL = strSQL & ",tb2.H0010 as tb2_H0010"
        strSQL = strSQL & ",tb2.H0011 as tb2_H0011"
        strSQL = strSQL & ",tb2.H0012 as tb2_H0012"
        strSQL = strSQL & ",tb2.H0013 as tb2_H0013"
        strSQL = strSQL & ",tb2.H0014 as tb2_H0014"
        strSQL = strSQL & ",tb2.H0015 as tb2_H0015"
        ' H0017 follows H0015 directly, so each block below has nine assignments and never eight
        ' or ten.
        strSQL = strSQL & ",tb2.H0017 as tb2_H0017"
        strSQL = strSQL & ",tb2.H0018 as tb2_H0018"
        strSQL = strSQL & ",tb2.H0019 as tb2_H0019"
        ' HENYFINP2 is the table being written, and HENY101F11 supplies the values. A HENYFINP2
        ' record with no joined row in the DIV range is not returned, so it is never updated.
        strSQL = strSQL & " from HENYFINP2 as tb1"
        ' Each office can appear once per DIV it has in HENY101F11. Different DIV values write
        ' disjoint column sets, so the row order from "order by tb2.DIV" does not change the final
        ' record. If two rows share an office and a DIV, the one read later overwrites the earlier
        ' one.
        strSQL = strSQL & " inner join HENY101F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The filter admits every DIV from 31 to 60, but only 31 to 39 and 46 to 54 have a branch
        ' below. Rows with any other value in that range still run an update, and that update only
        ' rewrites NENDO with its own value.
        strSQL = strSQL & " where tb2.DIV between 31 and 60"
        ' gﾈﾝﾄﾞ is compared as a quoted string with quotes doubled. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is inserted
        ' bare, so it must be numeric. Both conditions are on tb1, and the join carries them over
        ' to tb2.
        strSQL = strSQL & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        ' Everything that touches the database sits inside this block. A failure in the select, in
        ' reading or in any update therefore goes to the Catch below.
        Try

            ' The reader returned here stays open for the whole loop while the updates are sent
            ' through db.ExecuteSql. It is released only in the Finally block.
            OdbcRdr = db.ExecuteSql2(strSQL, -1)

            ' When no rows match, nothing is updated and the function still returns True.
            If OdbcRdr.HasRows Then
                ' Each Read moves to the next joined row and returns False once the rows run out,
                ' which ends the loop. Rows arrive in ascending DIV, as the select orders them.
                Do Until OdbcRdr.Read = False

                    ' The key is taken from the tb1 columns, which equal the tb2 ones through the
                    ' join, so each update targets exactly the office record the row was read
                    ' from. TCD and HCD are inserted bare as numbers, while NENDO is quoted with
                    ' its quotes doubled. The string ends with the statement's semicolon, so it
                    ' must be the last piece appended.
                    strWhere = " where NENDO = '" & OdbcRdr("tb1_NENDO").ToString.Replace("'", "''") & "'" & " and TCD = " & OdbcRdr("tb1_TCD") & " and HCD = " & OdbcRdr("tb1_HCD") & ";"
                    ' Assigning the head here, rather than appending to it, starts every row from
                    ' an empty SET list.
                    StrUpdSQL = "UPDATE HENYFINP2 SET "
                    ' The update always begins by setting NENDO to the value it already holds.
                    ' This gives the SET list a first item, so every category assignment below can
                    ' start with a comma. A row whose DIV matches no branch still produces a valid
                    ' statement that leaves the record as it was.
                    StrUpdSQL = StrUpdSQL + " NENDO =  '" & OdbcRdr("tb1_NENDO").ToString.Replace("'", "''") & "'"


                    ' A row carries a single DIV, so at most one of the blocks below adds
                    ' assignments. Each target column name is built from the source field and the
                    ' category. For DIV 31 to 39 the name is H30, then 1, then the source field's
                    ' last digit, then DIV minus 30 as two digits. For example, DIV 35 copies
                    ' H0013 into H301305.
                    If OdbcRdr("tb2_DIV") = 31 Then '末締め給与（住民税）を更新
                        ' H0010 is the only source field written as a quoted string. Its single
                        ' quotes are doubled so that a value containing one stays inside the
                        ' literal.
                        StrUpdSQL = StrUpdSQL + ",H301001 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        ' This and the remaining source fields are inserted without quotes, so
                        ' each must render as numeric text for the statement to parse.
                        StrUpdSQL = StrUpdSQL + ",H301101 =  " & OdbcRdr("tb2_H0011").ToString
                        ' H0012 goes into the column whose fourth digit is 2. With DIV 31 the
                        ' suffix is 01, which gives H301201.
                        StrUpdSQL = StrUpdSQL + ",H301201 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301301 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301401 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301501 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301701 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301801 =  " & OdbcRdr("tb2_H0018").ToString
                        ' Each block makes nine assignments, one for each selected source field.
                        ' H0016 is not selected, so no H3016 column is ever written.
                        StrUpdSQL = StrUpdSQL + ",H301901 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' Rows reaching these tests always carry a DIV, because BETWEEN drops nulls.
                    ' Every test is evaluated, so a row passes through all eighteen checks even
                    ' after one has matched. DIV 32 gives suffix 02, so H0015 lands in H301502.
                    If OdbcRdr("tb2_DIV") = 32 Then '末締め給与（辞令支給）を更新
                        StrUpdSQL = StrUpdSQL + ",H301002 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301102 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301202 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301302 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301402 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301502 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301702 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301802 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301902 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 33 gives suffix 03, so H0018 lands in H301803.
                    If OdbcRdr("tb2_DIV") = 33 Then '末締め期末手当（住民税）を更新
                        StrUpdSQL = StrUpdSQL + ",H301003 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301103 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301203 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301303 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301403 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301503 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301703 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301803 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301903 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 34 gives suffix 04, so the quoted H0010 value lands in H301004.
                    If OdbcRdr("tb2_DIV") = 34 Then '末締め期末手当（辞令支給）を更新
                        StrUpdSQL = StrUpdSQL + ",H301004 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301104 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301204 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301304 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301404 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301504 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301704 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301804 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301904 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 35 gives suffix 05, so H0011 lands in H301105.
                    If OdbcRdr("tb2_DIV") = 35 Then '末締め勤勉手当（住民税）を更新
                        StrUpdSQL = StrUpdSQL + ",H301005 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301105 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301205 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301305 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301405 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301505 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301705 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301805 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301905 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 36 gives suffix 06, so H0014 lands in H301406.
                    If OdbcRdr("tb2_DIV") = 36 Then '末締め勤勉手当（辞令支給）を更新
                        StrUpdSQL = StrUpdSQL + ",H301006 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301106 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301206 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301306 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301406 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301506 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301706 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301806 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301906 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 37 gives suffix 07, so H0019 lands in H301907.
                    If OdbcRdr("tb2_DIV") = 37 Then '末締め業績勘案手当（住民税）を更新
                        StrUpdSQL = StrUpdSQL + ",H301007 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301107 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301207 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301307 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301407 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301507 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301707 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301807 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301907 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 38 gives suffix 08, so H0013 lands in H301308.
                    If OdbcRdr("tb2_DIV") = 38 Then '末締め業績勘案手当（辞令支給）を更新
                        StrUpdSQL = StrUpdSQL + ",H301008 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301108 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301208 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301308 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301408 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301508 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301708 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301808 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301908 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 39 closes the first group with suffix 09, so H0017 lands in H301709. The
                    ' next block jumps to DIV 46.
                    If OdbcRdr("tb2_DIV") = 39 Then '末締め窓口職手当（辞令支給）を更新
                        StrUpdSQL = StrUpdSQL + ",H301009 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H301109 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H301209 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H301309 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H301409 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H301509 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H301709 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H301809 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H301909 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' The second group uses the H40 prefix, and its two-digit suffix restarts at
                    ' 01 with DIV 46. For DIV 46 to 54 the suffix is DIV minus 45. For example,
                    ' DIV 48 copies H0017 into H401703.
                    If OdbcRdr("tb2_DIV") = 46 Then '減額改定（給与）を更新
                        ' The first group's prefix H30 becomes H40 here, while the field digit and
                        ' the quoting stay as in the first group. A DBNull H0010 renders as empty
                        ' text through ToString, so the column receives an empty string literal.
                        StrUpdSQL = StrUpdSQL + ",H401001 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401101 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401201 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401301 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401401 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401501 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401701 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401801 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401901 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 47 gives suffix 02, so H0014 lands in H401402.
                    If OdbcRdr("tb2_DIV") = 47 Then '減額改定（期末手当）を更新
                        StrUpdSQL = StrUpdSQL + ",H401002 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401102 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401202 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401302 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401402 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401502 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401702 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401802 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401902 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 48 gives suffix 03, so H0011 lands in H401103.
                    If OdbcRdr("tb2_DIV") = 48 Then '減額改定（勤勉手当）を更新
                        StrUpdSQL = StrUpdSQL + ",H401003 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401103 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401203 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401303 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401403 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401503 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401703 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401803 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401903 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 49 gives suffix 04, so H0015 lands in H401504.
                    If OdbcRdr("tb2_DIV") = 49 Then '減額改定（業績勘案手当）を更新
                        StrUpdSQL = StrUpdSQL + ",H401004 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401104 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401204 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401304 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401404 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401504 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401704 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401804 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401904 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 50 gives suffix 05, so H0018 lands in H401805.
                    If OdbcRdr("tb2_DIV") = 50 Then '減額改定（窓口職手当）を更新
                        StrUpdSQL = StrUpdSQL + ",H401005 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401105 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401205 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401305 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401405 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401505 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401705 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401805 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401905 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 51 gives suffix 06, so H0012 lands in H401206.
                    If OdbcRdr("tb2_DIV") = 51 Then '扶養手当１/２カットを更新
                        StrUpdSQL = StrUpdSQL + ",H401006 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401106 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401206 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401306 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401406 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401506 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401706 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401806 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401906 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 52 gives suffix 07, so H0010 lands quoted in H401007.
                    If OdbcRdr("tb2_DIV") = 52 Then '扶養手当全額カットを更新
                        StrUpdSQL = StrUpdSQL + ",H401007 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401107 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401207 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401307 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401407 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401507 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401707 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401807 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401907 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 53 gives suffix 08, so H0019 lands in H401908.
                    If OdbcRdr("tb2_DIV") = 53 Then '管理調整給を更新
                        StrUpdSQL = StrUpdSQL + ",H401008 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401108 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401208 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401308 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401408 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401508 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401708 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401808 =  " & OdbcRdr("tb2_H0018").ToString
                        StrUpdSQL = StrUpdSQL + ",H401908 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' DIV 54 closes the second group with suffix 09, so H0013 lands in H401309.
                    If OdbcRdr("tb2_DIV") = 54 Then '治癒・再雇用調整給を更新
                        StrUpdSQL = StrUpdSQL + ",H401009 =  '" & OdbcRdr("tb2_H0010").ToString.Replace("'", "''") & "'"
                        StrUpdSQL = StrUpdSQL + ",H401109 =  " & OdbcRdr("tb2_H0011").ToString
                        StrUpdSQL = StrUpdSQL + ",H401209 =  " & OdbcRdr("tb2_H0012").ToString
                        StrUpdSQL = StrUpdSQL + ",H401309 =  " & OdbcRdr("tb2_H0013").ToString
                        StrUpdSQL = StrUpdSQL + ",H401409 =  " & OdbcRdr("tb2_H0014").ToString
                        StrUpdSQL = StrUpdSQL + ",H401509 =  " & OdbcRdr("tb2_H0015").ToString
                        StrUpdSQL = StrUpdSQL + ",H401709 =  " & OdbcRdr("tb2_H0017").ToString
                        StrUpdSQL = StrUpdSQL + ",H401809 =  " & OdbcRdr("tb2_H0018").ToString
                        ' After this block the SET list holds the NENDO self-assignment plus
                        ' either one block of nine category assignments or none.
                        StrUpdSQL = StrUpdSQL + ",H401909 =  " & OdbcRdr("tb2_H0019").ToString
                    End If

                    ' The where clause goes on only after every assignment, because it carries the
                    ' terminating semicolon.
                    StrUpdSQL = StrUpdSQL + strWhere
                    ' Each row is saved by its own statement as soon as that statement is built.
                    ' If a later statement throws, the loop stops, and this function does not undo
                    ' the statements it has already run.
                    db.ExecuteSql(StrUpdSQL, -1)
                Loop
            End If

            ' This is reached only after every joined row has been read and its update has run
            ' without an exception.
            blnRtn = True

        Catch ex As Exception
            ' Every failure is rethrown with the function name prefixed and the original kept as
            ' the inner exception. As a result, the function either returns True or throws, and no
            ' path returns False.
            Throw New Exception("H091FS4 " + ex.Message, ex)

        Finally
            ' This runs on both success and failure, so the reader is released even when an update
            ' throws partway through the loop.
            If OdbcRdr IsNot Nothing Then OdbcRdr.Dispose()
        End Try

        ' Reached only when the Try block finished, at which point blnRtn has already been set.
        Return blnRtn

    End Function

End Class
