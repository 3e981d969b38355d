Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class ClsPrtput

#Region "県補助うち他会計繰入金（費用）の抽出データ作成（薬務課分）"
    ''' <summary>
    ''' Fills one fiscal year's HENYFINP42 records for the current prefecture from HENY09F21. Each
    ''' joined source row (DIV 46–60) produces one UPDATE of the matching HENYFINP42 record (same
    ''' NENDO, TCD, HCD). That UPDATE writes the row's nine source values into the fifteen-slot
    ''' column block chosen by DIV. A completed call returns True. Any error is rethrown with the
    ''' method name in front.
    ''' </summary>
    Public Function H082FS8() As Boolean

        ' The reader is declared before the Try so that the Finally block can reach it. It stays
        ' open for the whole loop, and each UPDATE built below reads its values from whichever
        ' joined row the reader is on at that moment.
        Dim dr As OdbcDataReader = Nothing

        ' The result stays False only while the work is in progress. Because the Catch always
        ' rethrows, a caller sees either True or an exception.
        H082FS8 = False

        ' Every column is aliased with a tb1_ or tb2_ prefix because both tables carry NENDO, TCD
        ' and HCD, and the reader is indexed by these aliases below.
        Dim strSQL As String = "select "
        ' Each target column name splits into H40, a two-digit group and a two-digit slot, so
        ' H401001 is group 10, slot 01. This first block lists group 10 in slot order 01 through
        ' 15. Its group number matches the source column H0010, whose value fills it.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H401001 as tb1_H401001"
        strSQL += ",tb1.H401002 as tb1_H401002"
        strSQL += ",tb1.H401003 as tb1_H401003"
        strSQL += ",tb1.H401004 as tb1_H401004"
        strSQL += ",tb1.H401005 as tb1_H401005"
        strSQL += ",tb1.H401006 as tb1_H401006"
        strSQL += ",tb1.H401007 as tb1_H401007"
        strSQL += ",tb1.H401008 as tb1_H401008"
        strSQL += ",tb1.H401009 as tb1_H401009"
        strSQL += ",tb1.H401010 as tb1_H401010"
        strSQL += ",tb1.H401011 as tb1_H401011"
        strSQL += ",tb1.H401012 as tb1_H401012"
        strSQL += ",tb1.H401013 as tb1_H401013"
        strSQL += ",tb1.H401014 as tb1_H401014"
        strSQL += ",tb1.H401015 as tb1_H401015"

        ' Group 11 takes its values from H0011. Following the name split, H401101 is group 11,
        ' slot 01, written by a row with DIV 46, and H401115 is slot 15, written by a row with DIV
        ' 60.
        strSQL += ",tb1.H401101 as tb1_H401101"
        strSQL += ",tb1.H401102 as tb1_H401102"
        strSQL += ",tb1.H401103 as tb1_H401103"
        strSQL += ",tb1.H401104 as tb1_H401104"
        strSQL += ",tb1.H401105 as tb1_H401105"
        strSQL += ",tb1.H401106 as tb1_H401106"
        strSQL += ",tb1.H401107 as tb1_H401107"
        strSQL += ",tb1.H401108 as tb1_H401108"
        strSQL += ",tb1.H401109 as tb1_H401109"
        strSQL += ",tb1.H401110 as tb1_H401110"
        strSQL += ",tb1.H401111 as tb1_H401111"
        strSQL += ",tb1.H401112 as tb1_H401112"
        strSQL += ",tb1.H401113 as tb1_H401113"
        strSQL += ",tb1.H401114 as tb1_H401114"
        strSQL += ",tb1.H401115 as tb1_H401115"

        ' Group 12 pairs with source H0012. H401208 is group 12, slot 08. It is written by a row
        ' whose DIV is 53, because 53 − 45 = 8.
        strSQL += ",tb1.H401201 as tb1_H401201"
        strSQL += ",tb1.H401202 as tb1_H401202"
        strSQL += ",tb1.H401203 as tb1_H401203"
        strSQL += ",tb1.H401204 as tb1_H401204"
        strSQL += ",tb1.H401205 as tb1_H401205"
        strSQL += ",tb1.H401206 as tb1_H401206"
        strSQL += ",tb1.H401207 as tb1_H401207"
        strSQL += ",tb1.H401208 as tb1_H401208"
        strSQL += ",tb1.H401209 as tb1_H401209"
        strSQL += ",tb1.H401210 as tb1_H401210"
        strSQL += ",tb1.H401211 as tb1_H401211"
        strSQL += ",tb1.H401212 as tb1_H401212"
        strSQL += ",tb1.H401213 as tb1_H401213"
        strSQL += ",tb1.H401214 as tb1_H401214"
        strSQL += ",tb1.H401215 as tb1_H401215"

        ' Group 13 pairs with source H0013. H401310 is group 13, slot 10, written when DIV is 55
        ' (55 − 45 = 10). The trailing 10 there is the slot, not the group.
        strSQL += ",tb1.H401301 as tb1_H401301"
        strSQL += ",tb1.H401302 as tb1_H401302"
        strSQL += ",tb1.H401303 as tb1_H401303"
        strSQL += ",tb1.H401304 as tb1_H401304"
        strSQL += ",tb1.H401305 as tb1_H401305"
        strSQL += ",tb1.H401306 as tb1_H401306"
        strSQL += ",tb1.H401307 as tb1_H401307"
        strSQL += ",tb1.H401308 as tb1_H401308"
        strSQL += ",tb1.H401309 as tb1_H401309"
        strSQL += ",tb1.H401310 as tb1_H401310"
        strSQL += ",tb1.H401311 as tb1_H401311"
        strSQL += ",tb1.H401312 as tb1_H401312"
        strSQL += ",tb1.H401313 as tb1_H401313"
        strSQL += ",tb1.H401314 as tb1_H401314"
        strSQL += ",tb1.H401315 as tb1_H401315"

        ' Group 14 pairs with source H0014. H401404 is slot 04, chosen by DIV 49 since 49 − 45 =
        ' 4.
        strSQL += ",tb1.H401401 as tb1_H401401"
        strSQL += ",tb1.H401402 as tb1_H401402"
        strSQL += ",tb1.H401403 as tb1_H401403"
        strSQL += ",tb1.H401404 as tb1_H401404"
        strSQL += ",tb1.H401405 as tb1_H401405"
        strSQL += ",tb1.H401406 as tb1_H401406"
        strSQL += ",tb1.H401407 as tb1_H401407"
        strSQL += ",tb1.H401408 as tb1_H401408"
        strSQL += ",tb1.H401409 as tb1_H401409"
        strSQL += ",tb1.H401410 as tb1_H401410"
        strSQL += ",tb1.H401411 as tb1_H401411"
        strSQL += ",tb1.H401412 as tb1_H401412"
        strSQL += ",tb1.H401413 as tb1_H401413"
        strSQL += ",tb1.H401414 as tb1_H401414"
        strSQL += ",tb1.H401415 as tb1_H401415"

        ' Group 15 pairs with source H0015. It is the last group before the numbering skips 16.
        strSQL += ",tb1.H401501 as tb1_H401501"
        strSQL += ",tb1.H401502 as tb1_H401502"
        strSQL += ",tb1.H401503 as tb1_H401503"
        strSQL += ",tb1.H401504 as tb1_H401504"
        strSQL += ",tb1.H401505 as tb1_H401505"
        strSQL += ",tb1.H401506 as tb1_H401506"
        strSQL += ",tb1.H401507 as tb1_H401507"
        strSQL += ",tb1.H401508 as tb1_H401508"
        strSQL += ",tb1.H401509 as tb1_H401509"
        strSQL += ",tb1.H401510 as tb1_H401510"
        strSQL += ",tb1.H401511 as tb1_H401511"
        strSQL += ",tb1.H401512 as tb1_H401512"
        strSQL += ",tb1.H401513 as tb1_H401513"
        strSQL += ",tb1.H401514 as tb1_H401514"
        strSQL += ",tb1.H401515 as tb1_H401515"

        ' Group 17 pairs with source H0017 and resumes the numbering after group 15. H401701 is
        ' its slot 01, written by a DIV 46 row.
        strSQL += ",tb1.H401701 as tb1_H401701"
        strSQL += ",tb1.H401702 as tb1_H401702"
        strSQL += ",tb1.H401703 as tb1_H401703"
        strSQL += ",tb1.H401704 as tb1_H401704"
        strSQL += ",tb1.H401705 as tb1_H401705"
        strSQL += ",tb1.H401706 as tb1_H401706"
        strSQL += ",tb1.H401707 as tb1_H401707"
        strSQL += ",tb1.H401708 as tb1_H401708"
        strSQL += ",tb1.H401709 as tb1_H401709"
        strSQL += ",tb1.H401710 as tb1_H401710"
        strSQL += ",tb1.H401711 as tb1_H401711"
        strSQL += ",tb1.H401712 as tb1_H401712"
        strSQL += ",tb1.H401713 as tb1_H401713"
        strSQL += ",tb1.H401714 as tb1_H401714"
        strSQL += ",tb1.H401715 as tb1_H401715"

        ' Group 18 pairs with source H0018. H401812 is slot 12, chosen by DIV 57 (57 − 45 = 12).
        strSQL += ",tb1.H401801 as tb1_H401801"
        strSQL += ",tb1.H401802 as tb1_H401802"
        strSQL += ",tb1.H401803 as tb1_H401803"
        strSQL += ",tb1.H401804 as tb1_H401804"
        strSQL += ",tb1.H401805 as tb1_H401805"
        strSQL += ",tb1.H401806 as tb1_H401806"
        strSQL += ",tb1.H401807 as tb1_H401807"
        strSQL += ",tb1.H401808 as tb1_H401808"
        strSQL += ",tb1.H401809 as tb1_H401809"
        strSQL += ",tb1.H401810 as tb1_H401810"
        strSQL += ",tb1.H401811 as tb1_H401811"
        strSQL += ",tb1.H401812 as tb1_H401812"
        strSQL += ",tb1.H401813 as tb1_H401813"
        strSQL += ",tb1.H401814 as tb1_H401814"
        strSQL += ",tb1.H401815 as tb1_H401815"

        ' Group 19 pairs with source H0019 and is the last block. H401915 is its slot 15 and the
        ' final target column, reached only by a DIV 60 row.
        strSQL += ",tb1.H401901 as tb1_H401901"
        strSQL += ",tb1.H401902 as tb1_H401902"
        strSQL += ",tb1.H401903 as tb1_H401903"
        strSQL += ",tb1.H401904 as tb1_H401904"
        strSQL += ",tb1.H401905 as tb1_H401905"
        strSQL += ",tb1.H401906 as tb1_H401906"
        strSQL += ",tb1.H401907 as tb1_H401907"
        strSQL += ",tb1.H401908 as tb1_H401908"
        strSQL += ",tb1.H401909 as tb1_H401909"
        strSQL += ",tb1.H401910 as tb1_H401910"
        strSQL += ",tb1.H401911 as tb1_H401911"
        strSQL += ",tb1.H401912 as tb1_H401912"
        strSQL += ",tb1.H401913 as tb1_H401913"
        strSQL += ",tb1.H401914 as tb1_H401914"
        strSQL += ",tb1.H401915 as tb1_H401915"

        ' The source columns are H0010–H0015 and H0017–H0019; no H0016 is read. The target groups
        ' follow the same numbering, H4010xx–H4015xx and H4017xx–H4019xx, with no H4016xx group.
        strSQL += ",tb2.DIV as tb2_DIV"
        ' One joined row carries one set of nine source values and one DIV. Which target slot
        ' those nine values land in depends only on tb2_DIV, never on the position of a column in
        ' this list.
        strSQL += ",tb2.H0010 as tb2_H0010"
        strSQL += ",tb2.H0011 as tb2_H0011"
        strSQL += ",tb2.H0012 as tb2_H0012"
        strSQL += ",tb2.H0013 as tb2_H0013"
        strSQL += ",tb2.H0014 as tb2_H0014"
        strSQL += ",tb2.H0015 as tb2_H0015"
        ' H0017 comes straight after H0015 in the select list. The reader looks up columns by
        ' alias, so the position in the list has no effect on which value a slot receives.
        strSQL += ",tb2.H0017 as tb2_H0017"
        strSQL += ",tb2.H0018 as tb2_H0018"
        strSQL += ",tb2.H0019 as tb2_H0019"

        ' HENYFINP42 is the driving table, tb1. Its NENDO and TCD are filtered in the WHERE clause
        ' below, and its three key values become the target of each UPDATE.
        strSQL += " from HENYFINP42 as tb1"
        ' Inner join on all three keys. A HENYFINP42 record with no HENY09F21 row in the DIV range
        ' is never touched, and its slot columns keep whatever they held before. One HENYFINP42
        ' record can match up to fifteen source rows, one per DIV, and each gets its own UPDATE
        ' writing a different slot.
        strSQL += " inner join HENY09F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' BETWEEN is inclusive, giving fifteen DIV values for fifteen slots. It also drops rows
        ' whose DIV is NULL, so every row read below has a DIV that the slot tests can compare.
        strSQL += " where tb2.DIV between 46 and 60"
        ' NENDO is compared as a quoted string with single quotes doubled, while TCD is placed as
        ' an unquoted number. Rows are read in ascending DIV. Since different DIVs write different
        ' columns, the order only matters when two rows share the same keys and DIV; the later
        ' row's values then overwrite the earlier ones.
        strSQL += " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        ' Everything that touches the database, both the read and every UPDATE, is inside this
        ' Try. Any failure therefore stops the loop at the row being processed and goes to the
        ' Catch.
        Try
            ' ExecuteSql2 is the call that returns a data reader over the joined rows. It receives
            ' -1 as its second argument, as the ExecuteSql calls inside the loop do.
            dr = db.ExecuteSql2(strSQL, -1)
            ' With no matching rows nothing is updated, and the method still returns True.
            If dr.HasRows Then
                ' Each Read moves to the next joined row in ascending DIV, and each pass builds
                ' and runs exactly one UPDATE, so n joined rows give n statements. For example, a
                ' record with source rows for DIV 46, 47 and 60 receives three UPDATEs, writing
                ' slot 01, then slot 02, then slot 15.
                While dr.Read()

                    ' The SET list always begins by assigning NENDO its own value, which the WHERE
                    ' clause guarantees is unchanged. That way every later assignment can start
                    ' with a comma, whichever slot the row selects.
                    Dim strUpdSQL As String = "UPDATE HENYFINP42 SET "
                    ' The leading space and the NENDO self-assignment keep the statement valid SQL
                    ' even when no slot test matches. If the DIV column held a fraction such as
                    ' 52.5, that row would pass BETWEEN but equal none of 46–60. Its UPDATE would
                    ' then set only NENDO and leave every slot unchanged.
                    strUpdSQL = strUpdSQL + (" NENDO =  " & "'" + dr("tb1_NENDO").ToString().Replace("'", "''") + "'")
                    'ここから項目ごとに条件付きでデータが異なる為繰り返し分で作成↓
                    If dr("tb2_DIV") = 46 Then
                        ' DIV picks the column slot: slot = DIV − 45, so DIV 46 writes the columns
                        ' ending in 01 and DIV 60 writes those ending in 15. For DIV 52 the slot
                        ' is 07, and the row fills H401007, H401107, H401207, H401307, H401407,
                        ' H401507, H401707, H401807 and H401907 from H0010, H0011, H0012, H0013,
                        ' H0014, H0015, H0017, H0018 and H0019. Because DIV is limited to 46–60 in
                        ' the query, exactly one If in each of the nine groups matches for an
                        ' integer DIV.
                        strUpdSQL = strUpdSQL + (",H401001 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 47 gives slot 02. Each of the nine groups repeats this same fifteen-way
                    ' test, so dr("tb2_DIV") is read once per If. That is 9 × 15 = 135 reads per
                    ' row, all returning the same value.
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + (",H401002 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + (",H401003 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 49 gives slot 04 (49 − 45 = 4), so H401004 receives H0010 as a quoted
                    ' literal with any single quotes doubled.
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + (",H401004 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + (",H401005 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 51 gives slot 06: H401006 is group 10, slot 06.
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + (",H401006 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + (",H401007 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + (",H401008 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 54 gives slot 09 (54 − 45 = 9).
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + (",H401009 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + (",H401010 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 56 gives slot 11. H401011 reads as group 10, slot 11, even though both
                    ' halves of the name look alike.
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + (",H401011 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + (",H401012 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 58 gives slot 13 (58 − 45 = 13).
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + (",H401013 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + (",H401014 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If
                    ' DIV 60, the top of the BETWEEN range, maps to slot 15, the last column of
                    ' the group. A DIV of 61 is filtered out by the query and never reaches these
                    ' tests, so no sixteenth slot is needed.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + (",H401015 =  " & "'" + dr("tb2_H0010").ToString().Replace("'", "''") + "'")
                    End If

                    ' From this group on, values are inserted unquoted as the reader's ToString
                    ' text. Only the H0010 group above is written as a quoted string literal with
                    ' quotes doubled. A DBNull here turns into an empty string, which leaves the
                    ' assignment with no value, so the UPDATE raises an error that propagates out
                    ' of the method.
                    If dr("tb2_DIV") = 46 Then
                        ' For DIV 46 with an H0011 value of 1500, this appends the text ",H401101
                        ' =  1500" to the SET list. The value appears exactly as ToString renders
                        ' it, with no quotes around it.
                        strUpdSQL = strUpdSQL + ",H401101 =  " + dr("tb2_H0011").ToString
                    End If
                    ' DIV 47 gives slot 02, so H401102 receives H0011.
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401102 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401103 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401104 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401105 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401106 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401107 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401108 =  " + dr("tb2_H0011").ToString
                    End If
                    ' DIV 54 gives slot 09 (H401109).
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401109 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401110 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401111 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401112 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401113 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401114 =  " + dr("tb2_H0011").ToString
                    End If
                    ' DIV 60 gives slot 15, the last H0011 target, H401115.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401115 =  " + dr("tb2_H0011").ToString
                    End If

                    ' Group 12 applies the same fifteen tests to H0012. For an integer DIV in
                    ' range only one of them appends, so each group adds exactly one assignment to
                    ' the SET list.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401201 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401202 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401203 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401204 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401205 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401206 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401207 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401208 =  " + dr("tb2_H0012").ToString
                    End If
                    ' DIV 54 writes H401209, slot 09 of group 12.
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401209 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401210 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401211 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401212 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401213 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401214 =  " + dr("tb2_H0012").ToString
                    End If
                    ' DIV 60 writes H401215, the last slot of group 12.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401215 =  " + dr("tb2_H0012").ToString
                    End If

                    ' Group 13 copies H0013 into the slot chosen by DIV, with the same DIV − 45
                    ' rule as the groups before it.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401301 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401302 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401303 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401304 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401305 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401306 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401307 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401308 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401309 =  " + dr("tb2_H0013").ToString
                    End If
                    ' DIV 55 writes H401310, slot 10 of group 13.
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401310 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401311 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401312 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401313 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401314 =  " + dr("tb2_H0013").ToString
                    End If
                    ' DIV 60 writes H401315.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401315 =  " + dr("tb2_H0013").ToString
                    End If

                    ' Group 14 copies H0014. By this point, for an integer DIV in range, the SET
                    ' list holds NENDO plus four slot assignments.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401401 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401402 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401403 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401404 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401405 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401406 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401407 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401408 =  " + dr("tb2_H0014").ToString
                    End If
                    ' DIV 54 writes H401409 (54 − 45 = 9).
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401409 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401410 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401411 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401412 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401413 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401414 =  " + dr("tb2_H0014").ToString
                    End If
                    ' DIV 60 writes H401415.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401415 =  " + dr("tb2_H0014").ToString
                    End If

                    ' Group 15 copies H0015. It is the last block before group 17, since the SET
                    ' list has no group 16 assignment.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401501 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401502 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401503 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401504 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401505 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401506 =  " + dr("tb2_H0015").ToString
                    End If
                    ' DIV 52 writes H401507, in the same slot that DIV 52 selects in every other
                    ' group.
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401507 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401508 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401509 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401510 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401511 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401512 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401513 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401514 =  " + dr("tb2_H0015").ToString
                    End If
                    ' DIV 60 writes H401515.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401515 =  " + dr("tb2_H0015").ToString
                    End If

                    ' Group 17 follows group 15 directly; no slot block for 16 exists in this
                    ' method.
                    If dr("tb2_DIV") = 46 Then
                        ' Group 17 copies H0017 into slot 01 for DIV 46. Its slot rule is
                        ' unchanged from the earlier groups even though the group number skips
                        ' one.
                        strUpdSQL = strUpdSQL + ",H401701 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401702 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401703 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401704 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401705 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401706 =  " + dr("tb2_H0017").ToString
                    End If
                    ' DIV 52 writes H401707.
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401707 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401708 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401709 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401710 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401711 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401712 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401713 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401714 =  " + dr("tb2_H0017").ToString
                    End If
                    ' DIV 60 writes H401715.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401715 =  " + dr("tb2_H0017").ToString
                    End If

                    ' Group 18 copies H0018. A row with DIV 57 writes H401812 here.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401801 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401802 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401803 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401804 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401805 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401806 =  " + dr("tb2_H0018").ToString
                    End If
                    ' DIV 52 writes H401807.
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401807 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401808 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401809 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401810 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401811 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401812 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401813 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401814 =  " + dr("tb2_H0018").ToString
                    End If
                    ' DIV 60 writes H401815.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401815 =  " + dr("tb2_H0018").ToString
                    End If

                    ' Group 19 copies H0019 and is the last block. After it, an integer DIV in
                    ' range leaves the SET list with ten assignments: NENDO plus one slot from
                    ' each of the nine groups.
                    If dr("tb2_DIV") = 46 Then
                        strUpdSQL = strUpdSQL + ",H401901 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 47 Then
                        strUpdSQL = strUpdSQL + ",H401902 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 48 Then
                        strUpdSQL = strUpdSQL + ",H401903 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 49 Then
                        strUpdSQL = strUpdSQL + ",H401904 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 50 Then
                        strUpdSQL = strUpdSQL + ",H401905 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 51 Then
                        strUpdSQL = strUpdSQL + ",H401906 =  " + dr("tb2_H0019").ToString
                    End If
                    ' DIV 52 writes H401907, completing the nine columns from the DIV 52 example.
                    If dr("tb2_DIV") = 52 Then
                        strUpdSQL = strUpdSQL + ",H401907 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 53 Then
                        strUpdSQL = strUpdSQL + ",H401908 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 54 Then
                        strUpdSQL = strUpdSQL + ",H401909 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 55 Then
                        strUpdSQL = strUpdSQL + ",H401910 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 56 Then
                        strUpdSQL = strUpdSQL + ",H401911 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 57 Then
                        strUpdSQL = strUpdSQL + ",H401912 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 58 Then
                        strUpdSQL = strUpdSQL + ",H401913 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 59 Then
                        strUpdSQL = strUpdSQL + ",H401914 =  " + dr("tb2_H0019").ToString
                    End If
                    ' DIV 60 writes H401915, the highest-numbered target column this method sets.
                    If dr("tb2_DIV") = 60 Then
                        strUpdSQL = strUpdSQL + ",H401915 =  " + dr("tb2_H0019").ToString
                    End If

                    ' The WHERE keys come from the tb1 side of the same joined row, so the UPDATE
                    ' targets the record the row was joined from. NENDO is quoted with quotes
                    ' doubled; TCD and HCD are written unquoted as numbers.
                    strUpdSQL = strUpdSQL + (" where NENDO = " & "'" & dr("tb1_NENDO").ToString().Replace("'", "''") & "'" & " and TCD = " & dr("tb1_TCD") & " and HCD = " & dr("tb1_HCD") & ";")
                    ' Each UPDATE runs on its own as soon as it is built, while the reader is
                    ' still open. If one fails, the updates already executed for earlier rows are
                    ' not undone here.
                    db.ExecuteSql(strUpdSQL, -1)
                End While
            End If

            ' This line is reached only after the reader is exhausted and every UPDATE has run
            ' without throwing. An exception from any earlier step skips it and goes to the Catch
            ' instead.
            H082FS8 = True
        Catch ex As Exception
            ' The original exception is kept as InnerException, and the method name is prefixed to
            ' the message so the failing step can be identified.
            Throw New Exception("H082FS8 " + ex.Message, ex)
        Finally
            ' dr is still Nothing when ExecuteSql2 itself throws, so it is checked before
            ' disposal.
            If dr IsNot Nothing Then
                ' The reader is disposed whether the loop finished normally or an UPDATE threw
                ' partway through. This happens before the rethrown exception leaves the method.
                dr.Dispose()
            End If
        End Try

    End Function
#End Region

End Class
