Imports System.Data.Odbc

Partial Public Class ClsPrtput
    ''' <summary>
    ''' Copies values from HENY101F21 into the numbered column slots of the matching HENYFINP2 rows
    ''' for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It issues one UPDATE for each joined
    ''' row. It returns True when the pass completes, including when nothing matches. A failure
    ''' surfaces as an exception instead. No transaction is opened here, so any updates executed
    ''' before a failure are not undone by this method.
    ''' </summary>
    Public Function H092FS4() As Boolean
        ' Declared outside the Try so that the Finally block can reach it. It stays Nothing if
        ' ExecuteSql2 throws, which is why the Finally checks for Nothing before disposing.
        Dim gReader As OdbcDataReader = Nothing
        ' Starts False and becomes True only at the very end of the Try block, after every joined
        ' row has been processed.
        Dim rtn As Boolean = False
        ' Every selected column gets an alias made of its table alias plus an underscore, such as
        ' tb1_NENDO or tb2_DIV. The loop reads fields by these alias names, so renaming an alias
        ' here means changing the matching gReader lookups below.
        Dim StrSql As String = "select "
        ' NENDO, TCD and HCD form the key. The join uses all three, and each UPDATE's WHERE clause
        ' is built from the values returned under these aliases.
        StrSql += " tb1.NENDO as tb1_NENDO"
        StrSql += ",tb1.TCD as tb1_TCD"
        StrSql += ",tb1.HCD as tb1_HCD"
        ' The tb1 columns follow the pattern H30 plus a two-digit group plus a two-digit slot.
        ' Groups 10 to 15 and 17 to 19 each have slots 01 to 09, giving 81 columns in this H30
        ' block.
        StrSql += ",tb1.H301001 as tb1_H301001"
        StrSql += ",tb1.H301002 as tb1_H301002"
        StrSql += ",tb1.H301003 as tb1_H301003"
        StrSql += ",tb1.H301004 as tb1_H301004"
        StrSql += ",tb1.H301005 as tb1_H301005"
        StrSql += ",tb1.H301006 as tb1_H301006"
        StrSql += ",tb1.H301007 as tb1_H301007"
        StrSql += ",tb1.H301008 as tb1_H301008"
        StrSql += ",tb1.H301009 as tb1_H301009"
        StrSql += ",tb1.H301101 as tb1_H301101"
        StrSql += ",tb1.H301102 as tb1_H301102"
        StrSql += ",tb1.H301103 as tb1_H301103"
        StrSql += ",tb1.H301104 as tb1_H301104"
        StrSql += ",tb1.H301105 as tb1_H301105"
        StrSql += ",tb1.H301106 as tb1_H301106"
        StrSql += ",tb1.H301107 as tb1_H301107"
        StrSql += ",tb1.H301108 as tb1_H301108"
        StrSql += ",tb1.H301109 as tb1_H301109"
        StrSql += ",tb1.H301201 as tb1_H301201"
        StrSql += ",tb1.H301202 as tb1_H301202"
        StrSql += ",tb1.H301203 as tb1_H301203"
        StrSql += ",tb1.H301204 as tb1_H301204"
        StrSql += ",tb1.H301205 as tb1_H301205"
        StrSql += ",tb1.H301206 as tb1_H301206"
        StrSql += ",tb1.H301207 as tb1_H301207"
        StrSql += ",tb1.H301208 as tb1_H301208"
        StrSql += ",tb1.H301209 as tb1_H301209"
        StrSql += ",tb1.H301301 as tb1_H301301"
        StrSql += ",tb1.H301302 as tb1_H301302"
        StrSql += ",tb1.H301303 as tb1_H301303"
        StrSql += ",tb1.H301304 as tb1_H301304"
        StrSql += ",tb1.H301305 as tb1_H301305"
        StrSql += ",tb1.H301306 as tb1_H301306"
        StrSql += ",tb1.H301307 as tb1_H301307"
        StrSql += ",tb1.H301308 as tb1_H301308"
        StrSql += ",tb1.H301309 as tb1_H301309"
        StrSql += ",tb1.H301401 as tb1_H301401"
        StrSql += ",tb1.H301402 as tb1_H301402"
        StrSql += ",tb1.H301403 as tb1_H301403"
        StrSql += ",tb1.H301404 as tb1_H301404"
        StrSql += ",tb1.H301405 as tb1_H301405"
        StrSql += ",tb1.H301406 as tb1_H301406"
        StrSql += ",tb1.H301407 as tb1_H301407"
        StrSql += ",tb1.H301408 as tb1_H301408"
        StrSql += ",tb1.H301409 as tb1_H301409"
        StrSql += ",tb1.H301501 as tb1_H301501"
        StrSql += ",tb1.H301502 as tb1_H301502"
        StrSql += ",tb1.H301503 as tb1_H301503"
        StrSql += ",tb1.H301504 as tb1_H301504"
        StrSql += ",tb1.H301505 as tb1_H301505"
        StrSql += ",tb1.H301506 as tb1_H301506"
        StrSql += ",tb1.H301507 as tb1_H301507"
        StrSql += ",tb1.H301508 as tb1_H301508"
        StrSql += ",tb1.H301509 as tb1_H301509"
        StrSql += ",tb1.H301701 as tb1_H301701"
        StrSql += ",tb1.H301702 as tb1_H301702"
        StrSql += ",tb1.H301703 as tb1_H301703"
        StrSql += ",tb1.H301704 as tb1_H301704"
        StrSql += ",tb1.H301705 as tb1_H301705"
        StrSql += ",tb1.H301706 as tb1_H301706"
        StrSql += ",tb1.H301707 as tb1_H301707"
        StrSql += ",tb1.H301708 as tb1_H301708"
        StrSql += ",tb1.H301709 as tb1_H301709"
        StrSql += ",tb1.H301801 as tb1_H301801"
        StrSql += ",tb1.H301802 as tb1_H301802"
        StrSql += ",tb1.H301803 as tb1_H301803"
        StrSql += ",tb1.H301804 as tb1_H301804"
        StrSql += ",tb1.H301805 as tb1_H301805"
        StrSql += ",tb1.H301806 as tb1_H301806"
        StrSql += ",tb1.H301807 as tb1_H301807"
        StrSql += ",tb1.H301808 as tb1_H301808"
        StrSql += ",tb1.H301809 as tb1_H301809"
        StrSql += ",tb1.H301901 as tb1_H301901"
        StrSql += ",tb1.H301902 as tb1_H301902"
        StrSql += ",tb1.H301903 as tb1_H301903"
        StrSql += ",tb1.H301904 as tb1_H301904"
        StrSql += ",tb1.H301905 as tb1_H301905"
        StrSql += ",tb1.H301906 as tb1_H301906"
        StrSql += ",tb1.H301907 as tb1_H301907"
        StrSql += ",tb1.H301908 as tb1_H301908"
        StrSql += ",tb1.H301909 as tb1_H301909"
        ' The H40 block repeats the H30 layout exactly: the same nine groups with slots 01 to 09.
        ' The loop fills it from DIV values 46 to 54 instead of 31 to 39.
        StrSql += ",tb1.H401001 as tb1_H401001"
        StrSql += ",tb1.H401002 as tb1_H401002"
        StrSql += ",tb1.H401003 as tb1_H401003"
        StrSql += ",tb1.H401004 as tb1_H401004"
        StrSql += ",tb1.H401005 as tb1_H401005"
        StrSql += ",tb1.H401006 as tb1_H401006"
        StrSql += ",tb1.H401007 as tb1_H401007"
        StrSql += ",tb1.H401008 as tb1_H401008"
        StrSql += ",tb1.H401009 as tb1_H401009"
        StrSql += ",tb1.H401101 as tb1_H401101"
        StrSql += ",tb1.H401102 as tb1_H401102"
        StrSql += ",tb1.H401103 as tb1_H401103"
        StrSql += ",tb1.H401104 as tb1_H401104"
        StrSql += ",tb1.H401105 as tb1_H401105"
        StrSql += ",tb1.H401106 as tb1_H401106"
        StrSql += ",tb1.H401107 as tb1_H401107"
        StrSql += ",tb1.H401108 as tb1_H401108"
        StrSql += ",tb1.H401109 as tb1_H401109"
        StrSql += ",tb1.H401201 as tb1_H401201"
        StrSql += ",tb1.H401202 as tb1_H401202"
        StrSql += ",tb1.H401203 as tb1_H401203"
        StrSql += ",tb1.H401204 as tb1_H401204"
        StrSql += ",tb1.H401205 as tb1_H401205"
        StrSql += ",tb1.H401206 as tb1_H401206"
        StrSql += ",tb1.H401207 as tb1_H401207"
        StrSql += ",tb1.H401208 as tb1_H401208"
        StrSql += ",tb1.H401209 as tb1_H401209"
        StrSql += ",tb1.H401301 as tb1_H401301"
        StrSql += ",tb1.H401302 as tb1_H401302"
        StrSql += ",tb1.H401303 as tb1_H401303"
        StrSql += ",tb1.H401304 as tb1_H401304"
        StrSql += ",tb1.H401305 as tb1_H401305"
        StrSql += ",tb1.H401306 as tb1_H401306"
        StrSql += ",tb1.H401307 as tb1_H401307"
        StrSql += ",tb1.H401308 as tb1_H401308"
        StrSql += ",tb1.H401309 as tb1_H401309"
        StrSql += ",tb1.H401401 as tb1_H401401"
        StrSql += ",tb1.H401402 as tb1_H401402"
        StrSql += ",tb1.H401403 as tb1_H401403"
        StrSql += ",tb1.H401404 as tb1_H401404"
        StrSql += ",tb1.H401405 as tb1_H401405"
        StrSql += ",tb1.H401406 as tb1_H401406"
        StrSql += ",tb1.H401407 as tb1_H401407"
        StrSql += ",tb1.H401408 as tb1_H401408"
        StrSql += ",tb1.H401409 as tb1_H401409"
        StrSql += ",tb1.H401501 as tb1_H401501"
        StrSql += ",tb1.H401502 as tb1_H401502"
        StrSql += ",tb1.H401503 as tb1_H401503"
        StrSql += ",tb1.H401504 as tb1_H401504"
        StrSql += ",tb1.H401505 as tb1_H401505"
        StrSql += ",tb1.H401506 as tb1_H401506"
        StrSql += ",tb1.H401507 as tb1_H401507"
        StrSql += ",tb1.H401508 as tb1_H401508"
        StrSql += ",tb1.H401509 as tb1_H401509"
        StrSql += ",tb1.H401701 as tb1_H401701"
        StrSql += ",tb1.H401702 as tb1_H401702"
        StrSql += ",tb1.H401703 as tb1_H401703"
        StrSql += ",tb1.H401704 as tb1_H401704"
        StrSql += ",tb1.H401705 as tb1_H401705"
        StrSql += ",tb1.H401706 as tb1_H401706"
        StrSql += ",tb1.H401707 as tb1_H401707"
        StrSql += ",tb1.H401708 as tb1_H401708"
        StrSql += ",tb1.H401709 as tb1_H401709"
        StrSql += ",tb1.H401801 as tb1_H401801"
        StrSql += ",tb1.H401802 as tb1_H401802"
        StrSql += ",tb1.H401803 as tb1_H401803"
        StrSql += ",tb1.H401804 as tb1_H401804"
        StrSql += ",tb1.H401805 as tb1_H401805"
        StrSql += ",tb1.H401806 as tb1_H401806"
        StrSql += ",tb1.H401807 as tb1_H401807"
        StrSql += ",tb1.H401808 as tb1_H401808"
        StrSql += ",tb1.H401809 as tb1_H401809"
        StrSql += ",tb1.H401901 as tb1_H401901"
        StrSql += ",tb1.H401902 as tb1_H401902"
        StrSql += ",tb1.H401903 as tb1_H401903"
        StrSql += ",tb1.H401904 as tb1_H401904"
        StrSql += ",tb1.H401905 as tb1_H401905"
        StrSql += ",tb1.H401906 as tb1_H401906"
        StrSql += ",tb1.H401907 as tb1_H401907"
        StrSql += ",tb1.H401908 as tb1_H401908"
        StrSql += ",tb1.H401909 as tb1_H401909"
        ' tb2 supplies DIV, which chooses the slot, and one value per group. H0010 to H0015 and
        ' H0017 to H0019 each feed the tb1 group with the same number; for example, H0013 is
        ' written into H3013xx or H4013xx.
        StrSql += ",tb2.DIV as tb2_DIV"
        StrSql += ",tb2.H0010 as tb2_H0010"
        StrSql += ",tb2.H0011 as tb2_H0011"
        StrSql += ",tb2.H0012 as tb2_H0012"
        StrSql += ",tb2.H0013 as tb2_H0013"
        StrSql += ",tb2.H0014 as tb2_H0014"
        StrSql += ",tb2.H0015 as tb2_H0015"
        StrSql += ",tb2.H0017 as tb2_H0017"
        StrSql += ",tb2.H0018 as tb2_H0018"
        StrSql += ",tb2.H0019 as tb2_H0019"
        ' HENYFINP2 is both the source of the key values and the table the loop updates. Each
        ' UPDATE targets the same row that produced the joined record.
        StrSql += " from HENYFINP2 as tb1"
        ' The inner join on all three key columns means only HENYFINP2 rows that have at least one
        ' HENY101F21 row are touched. A key with several HENY101F21 rows yields one joined row,
        ' and so one UPDATE, per HENY101F21 row.
        StrSql += " inner join HENY101F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' This range is wider than the DIV values the loop maps, which are 31 to 39 and 46 to 54.
        ' Rows with DIV 40 to 45 or 55 to 60 are still read and still produce an UPDATE, but that
        ' statement only sets NENDO to its own value.
        StrSql += " where tb2.DIV between 31 and 60"
        ' NENDO is compared as a quoted string literal, while TCD is inserted unquoted, so
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString has to yield a bare number. Each DIV writes its own columns, so
        ' the DIV ordering only changes the result when two rows for one key share a DIV. In that
        ' case the row read later overwrites the earlier one, and this ORDER BY does not fix which
        ' of them that is.
        StrSql += " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' The returned reader stays open for the whole loop. Each UPDATE below is sent through
            ' db.ExecuteSql while this reader is still open and positioned on its current row.
            gReader = db.ExecuteSql2(StrSql, -1)
            ' With no matching rows the loop is skipped entirely and the method still reports
            ' True.
            If gReader.HasRows Then
                ' Each Read moves to the next joined row in DIV order. Every lookup inside the
                ' loop reads from the current row only.
                While gReader.Read
                    ' A fresh statement is built for each joined row, so no SET items carry over
                    ' from one row to the next.
                    Dim sql As String = "UPDATE HENYFINP2 SET "
                    ' Assigning NENDO to its own value gives the SET list a guaranteed first item.
                    ' Every later assignment can then start with a comma whichever DIV branch
                    ' applies. A row whose DIV matches no branch still forms a syntactically
                    ' complete UPDATE.
                    sql += " NENDO =  " & "'" + gReader("tb1_NENDO") + "'"
                    ' DIV 31 to 39 select slot 01 to 09 of the H30 groups, with slot = DIV − 30.
                    ' For DIV 33, the conditions on H301003, H301103 and so on through H301903 are
                    ' true, nine columns in all. Of the 162 conditions tested per row, exactly
                    ' nine hold for a mapped DIV and none for any other DIV.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301001 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    ' H0010 is the only value written as a quoted string. Embedded single quotes
                    ' are doubled, so a value like ab'c is sent as 'ab''c'.
                    If gReader("tb2_DIV") = 32 Then sql += ",H301002 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 33 Then sql += ",H301003 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 34 Then sql += ",H301004 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 35 Then sql += ",H301005 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 36 Then sql += ",H301006 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 37 Then sql += ",H301007 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 38 Then sql += ",H301008 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 39 Then sql += ",H301009 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    ' From group 11 onward values are appended straight from ToString without
                    ' quotes. These tb2 columns therefore need to render as SQL numeric literals
                    ' for the statement to parse.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301101 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301102 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301103 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301104 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301105 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301106 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301107 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301108 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301109 =  " & gReader("tb2_H0011").ToString
                    ' H0012 feeds group 12 in the same way: for example, DIV 37 writes H301207.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301201 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301202 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301203 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301204 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301205 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301206 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301207 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301208 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301209 =  " & gReader("tb2_H0012").ToString
                    ' H0013 feeds group 13: for example, DIV 39 writes H301309.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301301 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301302 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301303 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301304 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301305 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301306 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301307 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301308 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301309 =  " & gReader("tb2_H0013").ToString
                    ' H0014 feeds group 14: DIV 31 writes H301401, DIV 39 writes H301409.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301401 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301402 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301403 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301404 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301405 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301406 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301407 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301408 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301409 =  " & gReader("tb2_H0014").ToString
                    ' H0015 feeds group 15, the last group before the gap.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301501 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301502 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301503 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301504 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301505 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301506 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301507 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301508 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301509 =  " & gReader("tb2_H0015").ToString
                    ' There is no group 16 on either side, so after H0015 the mapping continues
                    ' with H0017 into group 17. Adding a group means adding both the SELECT alias
                    ' and nine conditions per block.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301701 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301702 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301703 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301704 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301705 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301706 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301707 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301708 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301709 =  " & gReader("tb2_H0017").ToString
                    ' H0018 feeds group 18 with the same slot rule, slot = DIV − 30.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301801 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301802 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301803 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301804 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301805 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301806 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301807 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301808 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301809 =  " & gReader("tb2_H0018").ToString
                    ' H0019 closes the H30 block: DIV 35 writes H301905.
                    If gReader("tb2_DIV") = 31 Then sql += ",H301901 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 32 Then sql += ",H301902 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 33 Then sql += ",H301903 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 34 Then sql += ",H301904 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 35 Then sql += ",H301905 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 36 Then sql += ",H301906 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 37 Then sql += ",H301907 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 38 Then sql += ",H301908 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 39 Then sql += ",H301909 =  " & gReader("tb2_H0019").ToString
                    ' DIV 46 to 54 fill the H40 groups with slot = DIV − 45. For DIV 48, H401003
                    ' gets the quoted H0010, and H401103 through H401903 get H0011 to H0019. The
                    ' two DIV ranges do not overlap, so one row writes either one H30 slot or one
                    ' H40 slot, never both.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401001 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 47 Then sql += ",H401002 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 48 Then sql += ",H401003 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 49 Then sql += ",H401004 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 50 Then sql += ",H401005 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 51 Then sql += ",H401006 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 52 Then sql += ",H401007 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 53 Then sql += ",H401008 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    If gReader("tb2_DIV") = 54 Then sql += ",H401009 =  " & "'" + gReader("tb2_H0010").ToString.Replace("'", "''") + "'"
                    ' As in the H30 block, groups 11 onward are written unquoted from ToString.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401101 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401102 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401103 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401104 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401105 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401106 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401107 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401108 =  " & gReader("tb2_H0011").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401109 =  " & gReader("tb2_H0011").ToString
                    ' H0012 into group 12: DIV 52 writes H401207.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401201 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401202 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401203 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401204 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401205 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401206 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401207 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401208 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401209 =  " & gReader("tb2_H0012").ToString
                    If gReader("tb2_DIV") = 46 Then sql += ",H401301 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401302 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401303 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401304 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401305 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401306 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401307 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401308 =  " & gReader("tb2_H0013").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401309 =  " & gReader("tb2_H0013").ToString
                    ' H0014 into group 14: DIV 46 writes H401401, DIV 54 writes H401409.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401401 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401402 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401403 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401404 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401405 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401406 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401407 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401408 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401409 =  " & gReader("tb2_H0014").ToString
                    If gReader("tb2_DIV") = 46 Then sql += ",H401501 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401502 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401503 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401504 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401505 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401506 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401507 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401508 =  " & gReader("tb2_H0015").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401509 =  " & gReader("tb2_H0015").ToString
                    ' Group 16 is skipped here too, matching the H30 block and the SELECT list.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401701 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401702 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401703 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401704 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401705 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401706 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401707 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401708 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401709 =  " & gReader("tb2_H0017").ToString
                    If gReader("tb2_DIV") = 46 Then sql += ",H401801 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401802 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401803 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401804 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401805 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401806 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401807 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401808 =  " & gReader("tb2_H0018").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401809 =  " & gReader("tb2_H0018").ToString
                    ' H0019 closes the H40 block, following the same slot = DIV − 45 rule.
                    If gReader("tb2_DIV") = 46 Then sql += ",H401901 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 47 Then sql += ",H401902 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 48 Then sql += ",H401903 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 49 Then sql += ",H401904 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 50 Then sql += ",H401905 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 51 Then sql += ",H401906 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 52 Then sql += ",H401907 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 53 Then sql += ",H401908 =  " & gReader("tb2_H0019").ToString
                    If gReader("tb2_DIV") = 54 Then sql += ",H401909 =  " & gReader("tb2_H0019").ToString

                    ' The row is matched by the key read back from the joined record. NENDO is
                    ' quoted, while TCD and HCD are inserted unquoted, the same way the SELECT
                    ' compares them.
                    sql += " where NENDO = " & "'" & gReader("tb1_NENDO") & "'" & " and TCD = " & gReader("tb1_TCD") & " and HCD = " & gReader("tb1_HCD") & ";"
                    ' Each UPDATE runs immediately and on its own. A failure here jumps to the
                    ' Catch, leaving earlier rows already updated and later rows untouched.
                    Call db.ExecuteSql(sql, -1)

                End While
            End If
            ' Reached only when every joined row was read and its UPDATE executed without an
            ' exception.
            rtn = True

        Catch ex As Exception
            ' The message gets the method name prepended, and the original exception is kept as
            ' InnerException. Because this rethrows, a failure never reaches the Return with rtn
            ' still False.
            Throw New Exception("H092FS4 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure, so the reader opened by ExecuteSql2 is released
            ' even when an UPDATE throws partway through the loop.
            If gReader IsNot Nothing Then gReader.Dispose()
        End Try
Exit_Renamed:
        ' Since every failure is rethrown above, this returns True whenever the method returns
        ' normally.
        Return rtn
    End Function

End Class
