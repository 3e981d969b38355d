Option Explicit On

Imports SELNETIX.Formatter
Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsPrtput

    ''' <summary>
    ''' H08-1FZ-S7AMTF帳票 1
    ''' </summary>
    Public Function H081FZS7() As Boolean

        ' For each HENY092F11 row with DIV 31 to 45, copies that row's nine figures into the
        ' HENYFINP32 row with the same NENDO, TCD and HCD. The target columns are the ones whose
        ' last two digits equal DIV minus 30. The function returns True once every update has run;
        ' any failure is rethrown, so it never returns False. dbRdr starts as Nothing so the
        ' Finally block can tell whether a reader was opened before a failure.
        Dim dbRdr As OdbcDataReader = Nothing
        ' Sql is built by appending fragments, each starting with a comma or a space, because
        ' string concatenation adds no separator; dropping that leading character would fuse two
        ' names or two clauses into one token.
        Dim Sql As String               ' SQL生成用領域
        ' UpdSql is reassigned from scratch at the top of every loop pass, so no SET items from
        ' the previous detail row carry over into the next statement.
        Dim UpdSql As String            ' UPDATE用ワーク


        '一覧
        Sql = "select "
        ' The key columns come from tb1 and are reused as read in the UPDATE's where clause, so
        ' each update targets the row that was joined.
        Sql = Sql & " tb1.NENDO as tb1_NENDO"
        ' TCD is read back through the tb1_TCD alias and placed unquoted into the UPDATE's where
        ' clause, so it must render as a numeric literal there.
        Sql = Sql & ",tb1.TCD as tb1_TCD"
        ' HCD has no filter in the where clause below, so every HCD under the chosen NENDO and TCD
        ' is covered, and each HCD's rows get their own updates keyed by this value.
        Sql = Sql & ",tb1.HCD as tb1_HCD"

        ' Target names are H30, a two-digit group, then a two-digit slot. Groups 10 to 15 and 17
        ' to 19 match source fields H0010 to H0015 and H0017 to H0019. Slots 01 to 15 match DIV 31
        ' to 45. Example: DIV 33 with H0014 lands in H301403.
        Sql = Sql & ",tb1.H301001 as tb1_H301001"
        ' Slot 02 pairs with DIV 32: 32 minus 30 is 2, written with a leading zero.
        Sql = Sql & ",tb1.H301002 as tb1_H301002"
        Sql = Sql & ",tb1.H301003 as tb1_H301003"
        ' Slot 04 pairs with DIV 34, so a detail row with DIV 34 writes group 10's value here.
        Sql = Sql & ",tb1.H301004 as tb1_H301004"
        Sql = Sql & ",tb1.H301005 as tb1_H301005"
        Sql = Sql & ",tb1.H301006 as tb1_H301006"
        Sql = Sql & ",tb1.H301007 as tb1_H301007"
        ' Slot 08 pairs with DIV 38; the pattern stays DIV minus 30 for every slot in the group.
        Sql = Sql & ",tb1.H301008 as tb1_H301008"
        Sql = Sql & ",tb1.H301009 as tb1_H301009"
        Sql = Sql & ",tb1.H301010 as tb1_H301010"
        ' From slot 10 on, both digits come from the difference itself; for example, DIV 41 gives
        ' slot 11.
        Sql = Sql & ",tb1.H301011 as tb1_H301011"
        Sql = Sql & ",tb1.H301012 as tb1_H301012"
        Sql = Sql & ",tb1.H301013 as tb1_H301013"
        Sql = Sql & ",tb1.H301014 as tb1_H301014"
        ' Slot 15 is the last slot and pairs with DIV 45, the top of the range in the where
        ' clause, so the fifteen slots and the fifteen DIV values match one to one.
        Sql = Sql & ",tb1.H301015 as tb1_H301015"


        ' Group 11 is filled from H0011. For example, DIV 31 writes H0011 into H301101.
        Sql = Sql & ",tb1.H301101 as tb1_H301101"
        Sql = Sql & ",tb1.H301102 as tb1_H301102"
        ' Slot 03 of group 11 receives H0011 from a row with DIV 33.
        Sql = Sql & ",tb1.H301103 as tb1_H301103"
        Sql = Sql & ",tb1.H301104 as tb1_H301104"
        Sql = Sql & ",tb1.H301105 as tb1_H301105"
        Sql = Sql & ",tb1.H301106 as tb1_H301106"
        ' DIV 37 writes H0011 into this column, H301107.
        Sql = Sql & ",tb1.H301107 as tb1_H301107"
        Sql = Sql & ",tb1.H301108 as tb1_H301108"
        Sql = Sql & ",tb1.H301109 as tb1_H301109"
        Sql = Sql & ",tb1.H301110 as tb1_H301110"
        Sql = Sql & ",tb1.H301111 as tb1_H301111"
        Sql = Sql & ",tb1.H301112 as tb1_H301112"
        ' H301113 pairs with DIV 43; 43 minus 30 gives the slot 13.
        Sql = Sql & ",tb1.H301113 as tb1_H301113"
        Sql = Sql & ",tb1.H301114 as tb1_H301114"
        Sql = Sql & ",tb1.H301115 as tb1_H301115"


        ' Group 12 pairs with H0012. For example, DIV 45 writes it into H301215.
        Sql = Sql & ",tb1.H301201 as tb1_H301201"
        Sql = Sql & ",tb1.H301202 as tb1_H301202"
        Sql = Sql & ",tb1.H301203 as tb1_H301203"
        ' H301204 takes H0012 from a row whose DIV is 34.
        Sql = Sql & ",tb1.H301204 as tb1_H301204"
        Sql = Sql & ",tb1.H301205 as tb1_H301205"
        Sql = Sql & ",tb1.H301206 as tb1_H301206"
        Sql = Sql & ",tb1.H301207 as tb1_H301207"
        Sql = Sql & ",tb1.H301208 as tb1_H301208"
        Sql = Sql & ",tb1.H301209 as tb1_H301209"
        ' H301210 takes H0012 from a row whose DIV is 40.
        Sql = Sql & ",tb1.H301210 as tb1_H301210"
        Sql = Sql & ",tb1.H301211 as tb1_H301211"
        Sql = Sql & ",tb1.H301212 as tb1_H301212"
        Sql = Sql & ",tb1.H301213 as tb1_H301213"
        Sql = Sql & ",tb1.H301214 as tb1_H301214"
        Sql = Sql & ",tb1.H301215 as tb1_H301215"


        ' Group 13 pairs with H0013. For example, DIV 31 writes it into H301301.
        Sql = Sql & ",tb1.H301301 as tb1_H301301"
        Sql = Sql & ",tb1.H301302 as tb1_H301302"
        Sql = Sql & ",tb1.H301303 as tb1_H301303"
        Sql = Sql & ",tb1.H301304 as tb1_H301304"
        Sql = Sql & ",tb1.H301305 as tb1_H301305"
        Sql = Sql & ",tb1.H301306 as tb1_H301306"
        ' H301307 takes H0013 when DIV is 37.
        Sql = Sql & ",tb1.H301307 as tb1_H301307"
        Sql = Sql & ",tb1.H301308 as tb1_H301308"
        Sql = Sql & ",tb1.H301309 as tb1_H301309"
        Sql = Sql & ",tb1.H301310 as tb1_H301310"
        Sql = Sql & ",tb1.H301311 as tb1_H301311"
        Sql = Sql & ",tb1.H301312 as tb1_H301312"
        ' H301313 takes H0013 when DIV is 43.
        Sql = Sql & ",tb1.H301313 as tb1_H301313"
        Sql = Sql & ",tb1.H301314 as tb1_H301314"
        Sql = Sql & ",tb1.H301315 as tb1_H301315"


        ' Group 14 pairs with H0014. In the example DIV 33, H0014 lands in H301403.
        Sql = Sql & ",tb1.H301401 as tb1_H301401"
        Sql = Sql & ",tb1.H301402 as tb1_H301402"
        Sql = Sql & ",tb1.H301403 as tb1_H301403"
        Sql = Sql & ",tb1.H301404 as tb1_H301404"
        Sql = Sql & ",tb1.H301405 as tb1_H301405"
        ' H301406 takes H0014 when DIV is 36.
        Sql = Sql & ",tb1.H301406 as tb1_H301406"
        Sql = Sql & ",tb1.H301407 as tb1_H301407"
        Sql = Sql & ",tb1.H301408 as tb1_H301408"
        Sql = Sql & ",tb1.H301409 as tb1_H301409"
        Sql = Sql & ",tb1.H301410 as tb1_H301410"
        Sql = Sql & ",tb1.H301411 as tb1_H301411"
        ' H301412 takes H0014 when DIV is 42.
        Sql = Sql & ",tb1.H301412 as tb1_H301412"
        Sql = Sql & ",tb1.H301413 as tb1_H301413"
        Sql = Sql & ",tb1.H301414 as tb1_H301414"
        Sql = Sql & ",tb1.H301415 as tb1_H301415"


        ' Group 15 pairs with H0015. For example, DIV 42 writes it into H301512.
        Sql = Sql & ",tb1.H301501 as tb1_H301501"
        Sql = Sql & ",tb1.H301502 as tb1_H301502"
        Sql = Sql & ",tb1.H301503 as tb1_H301503"
        Sql = Sql & ",tb1.H301504 as tb1_H301504"
        Sql = Sql & ",tb1.H301505 as tb1_H301505"
        Sql = Sql & ",tb1.H301506 as tb1_H301506"
        ' H301507 takes H0015 when DIV is 37.
        Sql = Sql & ",tb1.H301507 as tb1_H301507"
        Sql = Sql & ",tb1.H301508 as tb1_H301508"
        Sql = Sql & ",tb1.H301509 as tb1_H301509"
        Sql = Sql & ",tb1.H301510 as tb1_H301510"
        Sql = Sql & ",tb1.H301511 as tb1_H301511"
        Sql = Sql & ",tb1.H301512 as tb1_H301512"
        ' H301513 takes H0015 when DIV is 43.
        Sql = Sql & ",tb1.H301513 as tb1_H301513"
        Sql = Sql & ",tb1.H301514 as tb1_H301514"
        Sql = Sql & ",tb1.H301515 as tb1_H301515"

        ' Groups jump from 15 to 17 here, in step with the source fields, which also have no
        ' H0016.
        Sql = Sql & ",tb1.H301701 as tb1_H301701"
        Sql = Sql & ",tb1.H301702 as tb1_H301702"
        Sql = Sql & ",tb1.H301703 as tb1_H301703"
        ' H301704 takes H0017 when DIV is 34; group numbers here still equal the source field's
        ' last two digits.
        Sql = Sql & ",tb1.H301704 as tb1_H301704"
        Sql = Sql & ",tb1.H301705 as tb1_H301705"
        Sql = Sql & ",tb1.H301706 as tb1_H301706"
        Sql = Sql & ",tb1.H301707 as tb1_H301707"
        Sql = Sql & ",tb1.H301708 as tb1_H301708"
        Sql = Sql & ",tb1.H301709 as tb1_H301709"
        Sql = Sql & ",tb1.H301710 as tb1_H301710"
        ' H301711 takes H0017 when DIV is 41.
        Sql = Sql & ",tb1.H301711 as tb1_H301711"
        Sql = Sql & ",tb1.H301712 as tb1_H301712"
        Sql = Sql & ",tb1.H301713 as tb1_H301713"
        Sql = Sql & ",tb1.H301714 as tb1_H301714"
        Sql = Sql & ",tb1.H301715 as tb1_H301715"


        ' Group 18 pairs with H0018 and directly follows group 17, with no gap.
        Sql = Sql & ",tb1.H301801 as tb1_H301801"
        Sql = Sql & ",tb1.H301802 as tb1_H301802"
        Sql = Sql & ",tb1.H301803 as tb1_H301803"
        Sql = Sql & ",tb1.H301804 as tb1_H301804"
        Sql = Sql & ",tb1.H301805 as tb1_H301805"
        Sql = Sql & ",tb1.H301806 as tb1_H301806"
        ' H301807 takes H0018 when DIV is 37.
        Sql = Sql & ",tb1.H301807 as tb1_H301807"
        Sql = Sql & ",tb1.H301808 as tb1_H301808"
        Sql = Sql & ",tb1.H301809 as tb1_H301809"
        Sql = Sql & ",tb1.H301810 as tb1_H301810"
        Sql = Sql & ",tb1.H301811 as tb1_H301811"
        Sql = Sql & ",tb1.H301812 as tb1_H301812"
        ' H301813 takes H0018 when DIV is 43.
        Sql = Sql & ",tb1.H301813 as tb1_H301813"
        Sql = Sql & ",tb1.H301814 as tb1_H301814"
        Sql = Sql & ",tb1.H301815 as tb1_H301815"


        ' Group 19 is the last target group and pairs with H0019. For example, DIV 38 writes it
        ' into H301908.
        Sql = Sql & ",tb1.H301901 as tb1_H301901"
        Sql = Sql & ",tb1.H301902 as tb1_H301902"
        Sql = Sql & ",tb1.H301903 as tb1_H301903"
        Sql = Sql & ",tb1.H301904 as tb1_H301904"
        ' H301905 takes H0019 when DIV is 35.
        Sql = Sql & ",tb1.H301905 as tb1_H301905"
        Sql = Sql & ",tb1.H301906 as tb1_H301906"
        Sql = Sql & ",tb1.H301907 as tb1_H301907"
        Sql = Sql & ",tb1.H301908 as tb1_H301908"
        Sql = Sql & ",tb1.H301909 as tb1_H301909"
        Sql = Sql & ",tb1.H301910 as tb1_H301910"
        ' H301911 takes H0019 when DIV is 41.
        Sql = Sql & ",tb1.H301911 as tb1_H301911"
        Sql = Sql & ",tb1.H301912 as tb1_H301912"
        Sql = Sql & ",tb1.H301913 as tb1_H301913"
        Sql = Sql & ",tb1.H301914 as tb1_H301914"
        ' With fifteen slots in each of nine groups, this list holds 135 tb1 value columns, and
        ' this one ends it.
        Sql = Sql & ",tb1.H301915 as tb1_H301915"


        ' Of these, H0010 is written as quoted text and the other eight as bare literals.
        Sql = Sql & ",tb2.DIV as tb2_DIV"
        ' H0010 feeds group 10, and that group's assignments are the only quoted ones in the
        ' UPDATE.
        Sql = Sql & ",tb2.H0010 as tb2_H0010"
        Sql = Sql & ",tb2.H0011 as tb2_H0011"
        ' H0012 is written into group 12 at the slot chosen by DIV.
        Sql = Sql & ",tb2.H0012 as tb2_H0012"
        Sql = Sql & ",tb2.H0013 as tb2_H0013"
        ' H0014 is written into group 14 at the slot chosen by DIV.
        Sql = Sql & ",tb2.H0014 as tb2_H0014"
        Sql = Sql & ",tb2.H0015 as tb2_H0015"
        ' H0017 follows H0015 directly in this list, matching the jump from group 15 to group 17
        ' on the target side.
        Sql = Sql & ",tb2.H0017 as tb2_H0017"
        Sql = Sql & ",tb2.H0018 as tb2_H0018"
        ' H0019 closes the select list; the next fragment starts with a space before from, which
        ' keeps this alias and the keyword apart.
        Sql = Sql & ",tb2.H0019 as tb2_H0019"

        ' Because of the inner join, a HENYFINP32 row with no detail row in the DIV range is not
        ' returned and keeps its current values. A row with several matching DIV values comes back
        ' once per DIV.
        Sql = Sql & " from HENYFINP32 as tb1"
        ' The join requires all three keys to match, so a detail row pairs only with HENYFINP32
        ' rows that have its own NENDO, TCD and HCD.
        Sql = Sql & " inner join HENY092F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The range 31 to 45 is exactly the fifteen values the If chains below handle, so every
        ' row read sets one slot in each of the nine groups. Widening the range without adding
        ' slots would yield updates that set only NENDO.
        Sql = Sql & " where tb2.DIV between 31 and 45"
        ' gﾈﾝﾄﾞ is compared as quoted text, with embedded single quotes doubled.
        Sql = Sql & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes in without quotes, so its ToString must be a valid numeric literal.
        Sql = Sql & " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Ordering by DIV only fixes the order of the updates. Each DIV writes its own slot, so
        ' the order changes nothing unless two detail rows share NENDO, TCD, HCD and DIV. In that
        ' case the row read later wins, and the query does not fix which one that is.
        Sql = Sql & " order by tb2.DIV;"


        ' The select and every update run inside this Try, so a failure in either one reaches the
        ' same Catch and Finally.
        Try
            ' The reader stays open for the whole loop below while db.ExecuteSql issues updates;
            ' each row's values are copied into UpdSql as text before that row's update is sent.
            dbRdr = db.ExecuteSql2(Sql, -1)        'SQL実行

            ' With no matching rows nothing is updated and the function still returns True.
            If dbRdr.HasRows = True Then 'データが取得できた場合
                ' Read moves to the next joined row and returns False after the last one, which
                ' ends the loop.
                Do While dbRdr.Read()
                    ' One UPDATE is built per detail row, not per HENYFINP32 row. A target row
                    ' with three matching DIV values therefore gets three updates, each filling a
                    ' different slot in all nine groups.
                    UpdSql = "UPDATE HENYFINP32 SET "
                    ' Setting NENDO to its own value changes nothing. It gives the SET clause a
                    ' first item, so every assignment below can begin with a comma.
                    UpdSql = UpdSql + " NENDO =  " + ("'" + Replace(dbRdr("tb1_NENDO").ToString, "'", "''") + "'")
                    ' DIV 31 maps to slot 01 and each later DIV to the next slot, ending with DIV
                    ' 45 at slot 15. Exactly one branch per group matches for a given row.
                    If dbRdr("tb2_DIV") = 31 Then
                        ' Only the H0010 group is quoted, with single quotes doubled, so this
                        ' value is written as text whatever its source type.
                        UpdSql = UpdSql + ",H301001 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' These are separate If blocks rather than ElseIf, so all fifteen tests run
                    ' for every row, even after one has already matched.
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301002 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' Each test reads tb2_DIV from the current row again; the row does not change
                    ' until the next Read, so every test in this pass sees the same value.
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301003 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' With DIV 34 and an H0010 value of 7, this appends ,H301004 =  '7', which
                    ' writes the number as quoted text.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301004 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' A DIV of 35 selects slot 05, so H0010 goes to H301005.
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301005 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' The test compares the Object returned by the reader with an Integer literal,
                    ' and Visual Basic evaluates that as a value comparison at run time.
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301006 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' DIV 37 selects H301007 for the quoted H0010 text.
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301007 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' A text value of A'B in H0010 becomes 'A''B' here; the doubled quote keeps
                    ' the literal closed.
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301008 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' DIV 39 selects H301009, the last single-digit slot.
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301009 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301010 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' DIV 41 selects H301011.
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301011 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301012 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' DIV 43 selects H301013.
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301013 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301014 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If
                    ' After this chain the SET clause holds the NENDO item and exactly one
                    ' group-10 item.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301015 =  " + ("'" + Replace(dbRdr("tb2_H0010").ToString, "'", "''") + "'")
                    End If

                    'H0011
                    If dbRdr("tb2_DIV") = 31 Then
                        ' H0011 through H0019 are appended without quotes or escaping, so they
                        ' must be non-null and render as numeric literals. A DBNull renders as an
                        ' empty string and leaves this assignment without a value. The database
                        ' then rejects the statement and the Catch rethrows.
                        UpdSql = UpdSql + ",H301101 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' With DIV 32 and an H0011 value of 500, this appends ,H301102 =  500 with no
                    ' quotes.
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301102 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301103 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' ToString formats the value with the current culture, so a fractional value
                    ' reaches the SQL with that culture's decimal separator.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301104 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' DIV 35 selects H301105 for H0011.
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301105 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301106 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301107 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' DIV 38 selects H301108 for H0011.
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301108 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301109 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' DIV 40 selects H301110 for H0011.
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301110 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301111 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301112 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' DIV 43 selects H301113 for H0011.
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301113 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301114 =  " + dbRdr("tb2_H0011").ToString
                    End If
                    ' After the group-11 chain the SET clause holds NENDO plus two items, one for
                    ' each group handled so far.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301115 =  " + dbRdr("tb2_H0011").ToString
                    End If

                    'H0012
                    If dbRdr("tb2_DIV") = 31 Then
                        ' The group-12 chain repeats the same DIV-to-slot pattern with H0012 as
                        ' the source.
                        UpdSql = UpdSql + ",H301201 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301202 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    ' DIV 33 selects H301203 for H0012.
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301203 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301204 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    ' DIV 35 sets H301205; the other fourteen group-12 columns of the target row
                    ' are not named in this statement and keep their values.
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301205 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301206 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301207 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301208 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301209 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    ' DIV 40 selects H301210 for H0012.
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301210 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301211 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301212 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    ' DIV 43 selects H301213 for H0012.
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301213 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301214 =  " + dbRdr("tb2_H0012").ToString
                    End If
                    ' A row with DIV 45 lands in H301215, the last column of group 12.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301215 =  " + dbRdr("tb2_H0012").ToString
                    End If


                    'H0013
                    If dbRdr("tb2_DIV") = 31 Then
                        ' With DIV 31 and an H0013 value of 0, this appends ,H301301 =  0, so a
                        ' zero is written rather than skipped.
                        UpdSql = UpdSql + ",H301301 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301302 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    ' DIV 33 selects H301303 for H0013.
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301303 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301304 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301305 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301306 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301307 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    ' DIV 38 selects H301308 for H0013.
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301308 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301309 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301310 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301311 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    ' DIV 42 selects H301312 for H0013.
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301312 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301313 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301314 =  " + dbRdr("tb2_H0013").ToString
                    End If
                    ' DIV 45 selects H301315, closing the group-13 chain with four groups now in
                    ' the SET clause.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301315 =  " + dbRdr("tb2_H0013").ToString
                    End If

                    'H0014
                    If dbRdr("tb2_DIV") = 31 Then
                        ' With DIV 31 and an H0014 value of 12, this appends ,H301401 =  12.
                        UpdSql = UpdSql + ",H301401 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301402 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        ' This is the case in the example DIV 33 with H0014: the value goes into
                        ' H301403.
                        UpdSql = UpdSql + ",H301403 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301404 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301405 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301406 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301407 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 38 Then
                        ' DIV 38 selects H301408 for H0014.
                        UpdSql = UpdSql + ",H301408 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301409 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        ' Two detail rows with DIV 40 and DIV 41 for the same key produce two
                        ' separate updates, one touching H301410 here and the other H301411.
                        UpdSql = UpdSql + ",H301410 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301411 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301412 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301413 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    ' DIV 44 selects H301414 for H0014.
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301414 =  " + dbRdr("tb2_H0014").ToString
                    End If
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301415 =  " + dbRdr("tb2_H0014").ToString
                    End If

                    'H0015
                    If dbRdr("tb2_DIV") = 31 Then
                        ' Group 15 is the last group before the gap in the numbering; it takes
                        ' H0015.
                        UpdSql = UpdSql + ",H301501 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301502 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301503 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    ' DIV 34 selects H301504 for H0015.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301504 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301505 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301506 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    ' DIV 37 selects H301507 for H0015.
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301507 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301508 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301509 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301510 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301511 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    ' DIV 42 selects H301512 for H0015.
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301512 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301513 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301514 =  " + dbRdr("tb2_H0015").ToString
                    End If
                    ' DIV 45 selects H301515, after which six group items are in the SET clause.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301515 =  " + dbRdr("tb2_H0015").ToString
                    End If

                    'H0017
                    If dbRdr("tb2_DIV") = 31 Then
                        ' Group 17 takes H0017; the target names skip 16 exactly as the source
                        ' names do, so the group numbers stay aligned.
                        UpdSql = UpdSql + ",H301701 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301702 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301703 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    ' DIV 34 selects H301704 for H0017.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301704 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301705 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301706 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301707 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    ' DIV 38 selects H301708 for H0017.
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301708 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301709 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301710 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301711 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301712 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301713 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    ' DIV 44 selects H301714 for H0017.
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301714 =  " + dbRdr("tb2_H0017").ToString
                    End If
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301715 =  " + dbRdr("tb2_H0017").ToString
                    End If

                    'H0018
                    If dbRdr("tb2_DIV") = 31 Then
                        ' Group 18 takes H0018 under the same pattern, starting with DIV 31
                        ' writing H301801.
                        UpdSql = UpdSql + ",H301801 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301802 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301803 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    ' DIV 34 selects H301804 for H0018.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301804 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301805 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301806 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301807 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    ' DIV 38 selects H301808 for H0018.
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301808 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301809 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301810 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301811 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301812 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    ' DIV 43 selects H301813 for H0018.
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301813 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301814 =  " + dbRdr("tb2_H0018").ToString
                    End If
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301815 =  " + dbRdr("tb2_H0018").ToString
                    End If

                    'H0019
                    If dbRdr("tb2_DIV") = 31 Then
                        ' Group 19 is the ninth and last group; after its chain the SET clause
                        ' holds NENDO plus nine assignments.
                        UpdSql = UpdSql + ",H301901 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 32 Then
                        UpdSql = UpdSql + ",H301902 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 33 Then
                        UpdSql = UpdSql + ",H301903 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    ' DIV 34 selects H301904 for H0019.
                    If dbRdr("tb2_DIV") = 34 Then
                        UpdSql = UpdSql + ",H301904 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 35 Then
                        UpdSql = UpdSql + ",H301905 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 36 Then
                        UpdSql = UpdSql + ",H301906 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 37 Then
                        UpdSql = UpdSql + ",H301907 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 38 Then
                        UpdSql = UpdSql + ",H301908 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    ' DIV 39 selects H301909 for H0019.
                    If dbRdr("tb2_DIV") = 39 Then
                        UpdSql = UpdSql + ",H301909 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 40 Then
                        UpdSql = UpdSql + ",H301910 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 41 Then
                        UpdSql = UpdSql + ",H301911 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    ' DIV 42 selects H301912 for H0019.
                    If dbRdr("tb2_DIV") = 42 Then
                        UpdSql = UpdSql + ",H301912 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 43 Then
                        UpdSql = UpdSql + ",H301913 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    If dbRdr("tb2_DIV") = 44 Then
                        UpdSql = UpdSql + ",H301914 =  " + dbRdr("tb2_H0019").ToString
                    End If
                    ' For DIV 45 the finished SET clause reads NENDO, then H301015 with quoted
                    ' text, then H301115 through H301915 with bare values, and the where clause is
                    ' appended after it.
                    If dbRdr("tb2_DIV") = 45 Then
                        UpdSql = UpdSql + ",H301915 =  " + dbRdr("tb2_H0019").ToString
                    End If

                    ' NENDO is quoted and escaped as in the select, while TCD and HCD go in
                    ' unquoted. The update therefore hits the HENYFINP32 rows with that exact key.
                    UpdSql += " where NENDO = '" & Replace(dbRdr("tb1_NENDO").ToString, "'", "''") & "'" &
                        " and TCD = " & dbRdr("tb1_TCD") &
                        " and HCD = " & dbRdr("tb1_HCD") & ";"

                    ' Updates are issued one at a time and no transaction is started here. If a
                    ' later update fails, rows already updated keep their new values.
                    db.ExecuteSql(UpdSql, -1)        'SQL実行

                Loop

            End If

            ' This is set only after the loop completes; an exception anywhere above skips it.
            H081FZS7 = True
        Catch ex As Exception
            ' The method name is prefixed and the original exception is kept as InnerException, so
            ' callers can see which report step failed and why.
            Throw New Exception("H081FZS7 " & ex.Message, ex)
        Finally
            ' This runs on success and on failure, so the reader is released even when an update
            ' throws partway through the loop.
            If dbRdr IsNot Nothing Then dbRdr.Dispose()
            ' Clearing the variable after Dispose leaves no reference to the disposed reader, and
            ' nothing in the function runs after this block.
            dbRdr = Nothing
        End Try

    End Function

End Class
