Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic
Imports System.Math
Partial Public Class ClsPrtput

    '**********************************************************************
    '　機能：保険調査票（規格）の更新処理
    '
    '　戻値：True：エラーなし、False：エラーあり
    '
    '**********************************************************************
    Public Function H092FZS3() As Boolean

        ' Holds the joined rows from the select. It is declared outside the Try so the Finally
        ' block can reach it. It stays open for the whole loop, so every update below is sent
        ' while this reader still sits on the row being processed.
        Dim dt As OdbcDataReader = Nothing

        ' Holds the select text first, and then each update statement in turn. Every selected
        ' column carries a tb1_ or tb2_ alias, so columns with the same name in both tables, such
        ' as NENDO, TCD and HCD, can be told apart by name through dt.Item.
        Dim sSQL As String = ""

        ' The result starts as False, so it becomes True only if the whole loop completes.
        H092FZS3 = False

        ' The inner join pairs each result record with its detail rows on NENDO, TCD and HCD. A
        ' result record with no matching detail row is never updated. The DIV filter is inclusive,
        ' so rows with DIV 1 and 30 are both read.
        sSQL = "select " _
            & " tb1.NENDO as tb1_NENDO" _
            & ",tb1.TCD as tb1_TCD" _
            & ",tb1.HCD as tb1_HCD" _
            & ",tb1.H101001 as tb1_H101001" _
            & ",tb1.H101002 as tb1_H101002" _
            & ",tb1.H101003 as tb1_H101003" _
            & ",tb1.H101004 as tb1_H101004" _
            & ",tb1.H101005 as tb1_H101005" _
            & ",tb1.H101006 as tb1_H101006" _
            & ",tb1.H101007 as tb1_H101007" _
            & ",tb1.H101008 as tb1_H101008" _
            & ",tb1.H101009 as tb1_H101009" _
            & ",tb1.H101101 as tb1_H101101" _
            & ",tb1.H101102 as tb1_H101102" _
            & ",tb1.H101103 as tb1_H101103" _
            & ",tb1.H101104 as tb1_H101104" _
            & ",tb1.H101105 as tb1_H101105" _
            & ",tb1.H101106 as tb1_H101106" _
            & ",tb1.H101107 as tb1_H101107" _
            & ",tb1.H101108 as tb1_H101108" _
            & ",tb1.H101109 as tb1_H101109" _
            & ",tb1.H101201 as tb1_H101201" _
            & ",tb1.H101202 as tb1_H101202" _
            & ",tb1.H101203 as tb1_H101203" _
            & ",tb1.H101204 as tb1_H101204" _
            & ",tb1.H101205 as tb1_H101205" _
            & ",tb1.H101206 as tb1_H101206" _
            & ",tb1.H101207 as tb1_H101207" _
            & ",tb1.H101208 as tb1_H101208" _
            & ",tb1.H101209 as tb1_H101209" _
            & ",tb1.H101301 as tb1_H101301" _
            & ",tb1.H101302 as tb1_H101302" _
            & ",tb1.H101303 as tb1_H101303" _
            & ",tb1.H101304 as tb1_H101304" _
            & ",tb1.H101305 as tb1_H101305" _
            & ",tb1.H101306 as tb1_H101306" _
            & ",tb1.H101307 as tb1_H101307" _
            & ",tb1.H101308 as tb1_H101308" _
            & ",tb1.H101309 as tb1_H101309" _
            & ",tb1.H101401 as tb1_H101401" _
            & ",tb1.H101402 as tb1_H101402" _
            & ",tb1.H101403 as tb1_H101403" _
            & ",tb1.H101404 as tb1_H101404" _
            & ",tb1.H101405 as tb1_H101405" _
            & ",tb1.H101406 as tb1_H101406" _
            & ",tb1.H101407 as tb1_H101407" _
            & ",tb1.H101408 as tb1_H101408" _
            & ",tb1.H101409 as tb1_H101409" _
            & ",tb1.H101501 as tb1_H101501" _
            & ",tb1.H101502 as tb1_H101502" _
            & ",tb1.H101503 as tb1_H101503" _
            & ",tb1.H101504 as tb1_H101504" _
            & ",tb1.H101505 as tb1_H101505" _
            & ",tb1.H101506 as tb1_H101506" _
            & ",tb1.H101507 as tb1_H101507" _
            & ",tb1.H101508 as tb1_H101508" _
            & ",tb1.H101509 as tb1_H101509" _
            & ",tb1.H101601 as tb1_H101601" _
            & ",tb1.H101602 as tb1_H101602" _
            & ",tb1.H101603 as tb1_H101603" _
            & ",tb1.H101604 as tb1_H101604" _
            & ",tb1.H101605 as tb1_H101605" _
            & ",tb1.H101606 as tb1_H101606" _
            & ",tb1.H101607 as tb1_H101607" _
            & ",tb1.H101608 as tb1_H101608" _
            & ",tb1.H101609 as tb1_H101609" _
            & ",tb1.H101701 as tb1_H101701" _
            & ",tb1.H101702 as tb1_H101702" _
            & ",tb1.H101703 as tb1_H101703" _
            & ",tb1.H101704 as tb1_H101704" _
            & ",tb1.H101705 as tb1_H101705" _
            & ",tb1.H101706 as tb1_H101706" _
            & ",tb1.H101707 as tb1_H101707" _
            & ",tb1.H101708 as tb1_H101708" _
            & ",tb1.H101709 as tb1_H101709" _
            & ",tb1.H101801 as tb1_H101801" _
            & ",tb1.H101802 as tb1_H101802" _
            & ",tb1.H101803 as tb1_H101803" _
            & ",tb1.H101804 as tb1_H101804" _
            & ",tb1.H101805 as tb1_H101805" _
            & ",tb1.H101806 as tb1_H101806" _
            & ",tb1.H101807 as tb1_H101807" _
            & ",tb1.H101808 as tb1_H101808" _
            & ",tb1.H101809 as tb1_H101809" _
            & ",tb1.H101901 as tb1_H101901" _
            & ",tb1.H101902 as tb1_H101902" _
            & ",tb1.H101903 as tb1_H101903" _
            & ",tb1.H101904 as tb1_H101904" _
            & ",tb1.H101905 as tb1_H101905" _
            & ",tb1.H101906 as tb1_H101906" _
            & ",tb1.H101907 as tb1_H101907" _
            & ",tb1.H101908 as tb1_H101908" _
            & ",tb1.H101909 as tb1_H101909" _
            & ",tb1.H201001 as tb1_H201001" _
            & ",tb1.H201002 as tb1_H201002" _
            & ",tb1.H201003 as tb1_H201003" _
            & ",tb1.H201004 as tb1_H201004" _
            & ",tb1.H201005 as tb1_H201005" _
            & ",tb1.H201006 as tb1_H201006" _
            & ",tb1.H201007 as tb1_H201007" _
            & ",tb1.H201008 as tb1_H201008" _
            & ",tb1.H201009 as tb1_H201009" _
            & ",tb1.H201101 as tb1_H201101" _
            & ",tb1.H201102 as tb1_H201102" _
            & ",tb1.H201103 as tb1_H201103" _
            & ",tb1.H201104 as tb1_H201104" _
            & ",tb1.H201105 as tb1_H201105" _
            & ",tb1.H201106 as tb1_H201106" _
            & ",tb1.H201107 as tb1_H201107" _
            & ",tb1.H201108 as tb1_H201108" _
            & ",tb1.H201109 as tb1_H201109" _
            & ",tb1.H201201 as tb1_H201201" _
            & ",tb1.H201202 as tb1_H201202" _
            & ",tb1.H201203 as tb1_H201203" _
            & ",tb1.H201204 as tb1_H201204" _
            & ",tb1.H201205 as tb1_H201205" _
            & ",tb1.H201206 as tb1_H201206" _
            & ",tb1.H201207 as tb1_H201207" _
            & ",tb1.H201208 as tb1_H201208" _
            & ",tb1.H201209 as tb1_H201209" _
            & ",tb1.H201301 as tb1_H201301" _
            & ",tb1.H201302 as tb1_H201302" _
            & ",tb1.H201303 as tb1_H201303" _
            & ",tb1.H201304 as tb1_H201304" _
            & ",tb1.H201305 as tb1_H201305" _
            & ",tb1.H201306 as tb1_H201306" _
            & ",tb1.H201307 as tb1_H201307" _
            & ",tb1.H201308 as tb1_H201308" _
            & ",tb1.H201309 as tb1_H201309" _
            & ",tb1.H201401 as tb1_H201401" _
            & ",tb1.H201402 as tb1_H201402" _
            & ",tb1.H201403 as tb1_H201403" _
            & ",tb1.H201404 as tb1_H201404" _
            & ",tb1.H201405 as tb1_H201405" _
            & ",tb1.H201406 as tb1_H201406" _
            & ",tb1.H201407 as tb1_H201407" _
            & ",tb1.H201408 as tb1_H201408" _
            & ",tb1.H201409 as tb1_H201409" _
            & ",tb1.H201501 as tb1_H201501" _
            & ",tb1.H201502 as tb1_H201502" _
            & ",tb1.H201503 as tb1_H201503" _
            & ",tb1.H201504 as tb1_H201504" _
            & ",tb1.H201505 as tb1_H201505" _
            & ",tb1.H201506 as tb1_H201506" _
            & ",tb1.H201507 as tb1_H201507" _
            & ",tb1.H201508 as tb1_H201508" _
            & ",tb1.H201509 as tb1_H201509" _
            & ",tb1.H201601 as tb1_H201601" _
            & ",tb1.H201602 as tb1_H201602" _
            & ",tb1.H201603 as tb1_H201603" _
            & ",tb1.H201604 as tb1_H201604" _
            & ",tb1.H201605 as tb1_H201605" _
            & ",tb1.H201606 as tb1_H201606" _
            & ",tb1.H201607 as tb1_H201607" _
            & ",tb1.H201608 as tb1_H201608" _
            & ",tb1.H201609 as tb1_H201609" _
            & ",tb1.H201701 as tb1_H201701" _
            & ",tb1.H201702 as tb1_H201702" _
            & ",tb1.H201703 as tb1_H201703" _
            & ",tb1.H201704 as tb1_H201704" _
            & ",tb1.H201705 as tb1_H201705" _
            & ",tb1.H201706 as tb1_H201706" _
            & ",tb1.H201707 as tb1_H201707" _
            & ",tb1.H201708 as tb1_H201708" _
            & ",tb1.H201709 as tb1_H201709" _
            & ",tb1.H201801 as tb1_H201801" _
            & ",tb1.H201802 as tb1_H201802" _
            & ",tb1.H201803 as tb1_H201803" _
            & ",tb1.H201804 as tb1_H201804" _
            & ",tb1.H201805 as tb1_H201805" _
            & ",tb1.H201806 as tb1_H201806" _
            & ",tb1.H201807 as tb1_H201807" _
            & ",tb1.H201808 as tb1_H201808" _
            & ",tb1.H201809 as tb1_H201809" _
            & ",tb1.H201901 as tb1_H201901" _
            & ",tb1.H201902 as tb1_H201902" _
            & ",tb1.H201903 as tb1_H201903" _
            & ",tb1.H201904 as tb1_H201904" _
            & ",tb1.H201905 as tb1_H201905" _
            & ",tb1.H201906 as tb1_H201906" _
            & ",tb1.H201907 as tb1_H201907" _
            & ",tb1.H201908 as tb1_H201908" _
            & ",tb1.H201909 as tb1_H201909" _
            & ",tb2.DIV as tb2_DIV" _
            & ",tb2.H0010 as tb2_H0010" _
            & ",tb2.H0011 as tb2_H0011" _
            & ",tb2.H0012 as tb2_H0012" _
            & ",tb2.H0013 as tb2_H0013" _
            & ",tb2.H0014 as tb2_H0014" _
            & ",tb2.H0015 as tb2_H0015" _
            & ",tb2.H0016 as tb2_H0016" _
            & ",tb2.H0017 as tb2_H0017" _
            & ",tb2.H0018 as tb2_H0018" _
            & ",tb2.H0019 as tb2_H0019" _
            & ",tb2.H0161 as tb2_H0161" _
            & " from HENYFINP1 as tb1" _
            & " inner join HENY102F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD" _
            & " where tb2.DIV between 1 and 30"
        ' The year is inserted as a quoted text literal through SqlText, and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes
        ' in unquoted through ToString, so it must render as a number. Rows come back in ascending
        ' DIV order.
        sSQL = sSQL & " and tb1.NENDO = '" & SqlText(gﾈﾝﾄﾞ) & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        ' The Try covers the query, the row loop and every update. A failure at any of those steps
        ' lands in the single Catch below and skips the line that sets the True result.
        Try

            ' The reader is assigned to dt before any row is read, so the Finally block can
            ' dispose it even when a later update fails. Its rows are read once, forward only, in
            ' the DIV order the select asks for.
            dt = db.ExecuteSql2(sSQL, -1)

            ' With no matching detail rows, nothing is updated and the function still succeeds.
            If dt.HasRows = True Then

                ' One UPDATE is built and run per joined row. When several detail rows share one
                ' result record, each sets different columns, and the record builds up its figures
                ' over several passes. For example, DIV 1 and DIV 2 rows for one HCD fill H101001
                ' and H101002 in two separate statements. If two rows share the key and the DIV,
                ' the one read later wins, because ordering by DIV does not decide between them.
                While dt.Read

                    ' sSQL is reused for a fresh statement on each row. The select text is no
                    ' longer needed once the reader is open.
                    sSQL = "UPDATE HENYFINP1 SET "

                    ' NENDO is set to its own value so the SET list is never empty and every
                    ' assignment added below can begin with a comma. A row whose DIV matches none
                    ' of the branches below still yields a valid statement that leaves the
                    ' record's figures as they were.
                    sSQL += " NENDO =  " & "'" & SqlText(dt.Item("tb1_NENDO")) & "'"

                    ' H0010 is the only figure written as a quoted text literal, which is why it
                    ' alone goes through SqlText. DIV gives the last two digits of the target
                    ' column, so DIV 4 writes H101004. Every group that follows uses the same DIV
                    ' to column pattern.
                    If dt.Item("tb2_DIV") = 1 Then
                        ' For a DIV 1 row whose H0010 holds A'1, this adds ,H101001 =  'A''1'.
                        ' SqlText is applied only to the value read from the row, so the quotes
                        ' added around it here still act as the literal's delimiters.
                        sSQL += ",H101001 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' Each DIV test is a separate If, not an ElseIf, so every test in the method
                    ' runs for every row. That is 180 checks in all: twenty target groups of nine.
                    ' DIV has one value per row, so at most one test in each group adds text.
                    If dt.Item("tb2_DIV") = 2 Then
                        ' As with DIV 1, the quotes around the value are added here and SqlText
                        ' only doubles the quotes inside it. An H0010 of x'y therefore reaches
                        ' H101002 as 'x''y'.
                        sSQL += ",H101002 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' dt.Item returns Object, so this comparison with the Integer 3 is settled at
                    ' run time. The between filter in the select keeps NULL DIV values out, so DIV
                    ' is never DBNull here.
                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101003 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' The row's DIV picks the column and the row's tb1 key picks the record. Two
                    ' detail rows with DIV 4 for different HCD values therefore write H101004 on
                    ' two different result records, one statement each.
                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101004 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' A DIV 5 row gets exactly ten assignments after NENDO. H101005 comes from
                    ' this text branch, and H101105 through H101905 come from the nine numeric
                    ' groups below.
                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101005 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' A DIV 6 row overwrites H101006 whatever it held before, even when the new
                    ' text matches the old. The statement does not compare the old and new values.
                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101006 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' Because the select sorts by DIV, the DIV 7 statement for a record runs after
                    ' any DIV 1 to 6 statements for the same record. Those statements set separate
                    ' columns, so the order does not change the record's final values.
                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101007 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' For DIV 8 the statement reads UPDATE HENYFINP1 SET  NENDO = '...',H101008 =
                    ' '...', followed by the nine numeric assignments for suffix 08 and then the
                    ' where clause for the row's key.
                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101008 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101009 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' H0011 through H0019 fill the H1011 through H1019 groups, with DIV as the
                    ' last two digits of each column. For example, DIV 7 writes H101107 from
                    ' H0011, H101207 from H0012, and so on up to H101907 from H0019. These figures
                    ' are written without quotes, so each must be non-null and in a form the
                    ' database parses as a number.
                    If dt.Item("tb2_DIV") = 1 Then
                        ' For a DIV 1 row whose H0011 is 250, this adds ,H101101 =  250. The value
                        ' goes in through ToString with no quotes and no SqlText, so it appears in
                        ' the statement exactly as ToString renders it.
                        sSQL += ",H101101 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        ' For a DIV 2 row with an H0011 of 12, the text added is ,H101102 =  12.
                        ' Like every assignment here it has two spaces after the equals sign,
                        ' which has no effect on how the database reads it.
                        sSQL += ",H101102 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101103 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101104 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101105 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101106 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101107 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101108 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101109 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    ' The H0012 group follows the same rule: DIV 1 writes H101201 and DIV 9 writes
                    ' H101209. Within this block, H0012 reaches no column outside H101201 to
                    ' H101209.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101201 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101202 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101203 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101204 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101205 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101206 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101207 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101208 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101209 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    ' The sixth character of the column name, 3 here, matches the last digit of
                    ' the source column H0013, and the final two digits repeat DIV. So H101305
                    ' comes from the H0013 of a DIV 5 row.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101301 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101302 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101303 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101304 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101305 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101306 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101307 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101308 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101309 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    ' Assignments are appended in group order. A DIV 4 statement lists H101004,
                    ' H101104, H101204 and H101304, then H101404 from this group, and the rest
                    ' follow in the same order. The order of the SET list does not affect the
                    ' result, since each column appears only once.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101401 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101402 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101403 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101404 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101405 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101406 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101407 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101408 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101409 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    ' The source column and DIV are read again from dt for every test, so each
                    ' value comes from the reader's current row. Nothing from an earlier row
                    ' carries into this statement.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101501 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101502 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101503 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101504 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101505 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101506 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101507 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101508 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101509 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    ' An H0016 of 0 on a DIV 2 row writes H101602 =  0, so a zero is stored as
                    ' zero rather than skipped. No branch here tests the value itself, only DIV.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101601 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101602 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101603 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101604 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101605 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101606 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101607 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101608 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101609 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    ' A negative H0017, say -3 on a DIV 3 row, yields ,H101703 =  -3. The value's
                    ' text is spliced in whole, minus sign included.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101701 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101702 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101703 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101704 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101705 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101706 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101707 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101708 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101709 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    ' By this group a DIV 9 row already has H101009 and H101109 through H101709 in
                    ' its SET list, and this group adds H101809 from H0018.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101801 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101802 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101803 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101804 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101805 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101806 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101807 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101808 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101809 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    ' H0019 closes the H1 block. After this group, a row with DIV from 1 to 9 has
                    ' exactly eleven items in its SET list: NENDO plus ten survey columns. None of
                    ' the H2 tests that follow match such a row.
                    If dt.Item("tb2_DIV") = 1 Then
                        sSQL += ",H101901 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 2 Then
                        sSQL += ",H101902 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 3 Then
                        sSQL += ",H101903 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 4 Then
                        sSQL += ",H101904 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 5 Then
                        sSQL += ",H101905 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 6 Then
                        sSQL += ",H101906 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 7 Then
                        sSQL += ",H101907 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 8 Then
                        sSQL += ",H101908 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 9 Then
                        sSQL += ",H101909 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    ' DIV 16 to 24 map to the H2 columns, with the last two digits equal to DIV
                    ' minus 15. For example, DIV 18 writes H201003 from H0010, and H201103 through
                    ' H201903 from H0011 through H0019. Only DIV 1 to 9 and 16 to 24 reach a
                    ' survey column.
                    If dt.Item("tb2_DIV") = 16 Then
                        ' For a DIV 16 row whose H0010 holds B, this adds ,H201001 =  'B'. H0010
                        ' feeds both the H1 and the H2 columns, and DIV alone decides which block
                        ' receives it. The two DIV ranges do not overlap, so a single row never
                        ' writes into both.
                        sSQL += ",H201001 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        ' DIV 17 writes H201002 from H0010 in quotes. It mirrors DIV 2 in the H1
                        ' block, which writes H101002 from the same source column.
                        sSQL += ",H201002 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201003 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        ' 19 minus 15 is 4, so this writes H201004. The offset of 15 lines up the
                        ' range 16 to 24 with suffixes 01 to 09, the same suffixes the H1 block
                        ' uses for DIV 1 to 9.
                        sSQL += ",H201004 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201005 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201006 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201007 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201008 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        ' DIV 24 is the top of the second range, and 24 minus 15 is 9, so it
                        ' writes H201009. Its numeric columns come from the DIV 24 test at the end
                        ' of each group below.
                        sSQL += ",H201009 =  " & "'" & SqlText(dt.Item("tb2_H0010")) & "'"
                    End If

                    ' As in the H1 block, each numeric group here lands in the column ending in
                    ' DIV minus 15. DIV 16 writes H201101, H201201 and so on up to H201901. These
                    ' values are also unquoted, so the same numeric precondition applies.
                    If dt.Item("tb2_DIV") = 16 Then
                        ' For a DIV 16 row with an H0011 of 7, this adds ,H201101 =  7. As in the
                        ' H1 numeric groups, the value is not quoted and does not pass through
                        ' SqlText.
                        sSQL += ",H201101 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201102 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201103 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201104 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201105 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201106 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201107 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201108 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201109 =  " & dt.Item("tb2_H0011").ToString
                    End If

                    ' The H0012 of a DIV 20 row goes to H201205, since 20 minus 15 is 5. The same
                    ' H0012 value on a DIV 5 row would go to H101205 instead.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201201 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201202 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201203 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201204 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201205 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201206 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201207 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201208 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201209 =  " & dt.Item("tb2_H0012").ToString
                    End If

                    ' Within one record, a DIV 3 row and a DIV 18 row both end in suffix 03 but
                    ' fill different columns, H101303 and H201303. Both statements touch the same
                    ' record, yet neither overwrites the other.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201301 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201302 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201303 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201304 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201305 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201306 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201307 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201308 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201309 =  " & dt.Item("tb2_H0013").ToString
                    End If

                    ' A DIV 22 row reaches this group with its H201007 and H201107 through H201307
                    ' assignments already appended, and this group adds H201407 from H0014.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201401 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201402 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201403 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201404 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201405 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201406 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201407 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201408 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201409 =  " & dt.Item("tb2_H0014").ToString
                    End If

                    ' The H0015 of a DIV 21 row lands in H201506. If the value renders with a
                    ' decimal point, such as 1.5, that text goes into the statement unchanged as
                    ' ,H201506 =  1.5.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201501 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201502 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201503 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201504 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201505 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201506 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201507 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201508 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201509 =  " & dt.Item("tb2_H0015").ToString
                    End If

                    ' The second digit after H, 6, ties the column to H0016, and the first digit,
                    ' 2, shows that the row's DIV was in the 16 to 24 range. So H201608 comes from
                    ' the H0016 of a DIV 23 row.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201601 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201602 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201603 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201604 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201605 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201606 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201607 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201608 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201609 =  " & dt.Item("tb2_H0016").ToString
                    End If

                    ' 17 minus 15 is 2, so the H0017 of a DIV 17 row is written to H201702. No
                    ' branch converts or rounds the value; whatever ToString gives is used as is.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201701 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201702 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201703 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201704 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201705 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201706 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201707 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201708 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201709 =  " & dt.Item("tb2_H0017").ToString
                    End If

                    ' A DIV 16 row builds one statement with eleven SET items: NENDO, H201001 from
                    ' H0010, and H201101 through H201901 from H0011 through H0019. This group
                    ' supplies H201801.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201801 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201802 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201803 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201804 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201805 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201806 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201807 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201808 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        sSQL += ",H201809 =  " & dt.Item("tb2_H0018").ToString
                    End If

                    ' H0019 is the last group. Once it is done, the statement for a row with DIV
                    ' from 16 to 24 holds NENDO, ten H2 columns and no H1 columns.
                    If dt.Item("tb2_DIV") = 16 Then
                        sSQL += ",H201901 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 17 Then
                        sSQL += ",H201902 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 18 Then
                        sSQL += ",H201903 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 19 Then
                        sSQL += ",H201904 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 20 Then
                        sSQL += ",H201905 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 21 Then
                        sSQL += ",H201906 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 22 Then
                        sSQL += ",H201907 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 23 Then
                        sSQL += ",H201908 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    If dt.Item("tb2_DIV") = 24 Then
                        ' After this last append the SET list is complete. The where clause added
                        ' next closes the statement, and only then is it sent, so a statement that
                        ' is still being built is never executed.
                        sSQL += ",H201909 =  " & dt.Item("tb2_H0019").ToString
                    End If

                    ' The key comes from the tb1 side of the joined row, the same NENDO, TCD and
                    ' HCD the join matched on. Each statement therefore touches only the result
                    ' record this detail row belongs to. TCD and HCD are written without quotes,
                    ' so they must hold numeric values.
                    sSQL += " where NENDO = " & "'" & SqlText(dt.Item("tb1_NENDO")) & "'" & " and TCD = " & dt.Item("tb1_TCD") & " and HCD = " & dt.Item("tb1_HCD") & ";"

                    ' Updates run one at a time as rows are read, and this method opens no
                    ' transaction of its own. An error partway through stops the loop, and the
                    ' statements already run stay in place.
                    db.ExecuteSql(sSQL, -1)

                End While

            End If

            ' This is also reached when the query returned no rows.
            H092FZS3 = True

        Catch ex As Exception
            ' The function name is prefixed to the message, and the original exception is kept as
            ' the inner exception. Errors are rethrown rather than turned into a False result, so
            ' callers see either True or an exception.
            Throw New Exception("H092FZS3 " & ex.Message, ex)

        Finally
            ' dt stays Nothing if ExecuteSql2 throws before returning a reader, hence the check
            ' before Dispose. The reader is released on both the success path and the error path.
            If dt IsNot Nothing Then
                ' Disposing the reader releases it once the loop has finished or failed. Because
                ' this runs in Finally, it also runs after the Catch throws, before the new
                ' exception leaves the method.
                dt.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' Turns a value into the body of a single-quoted SQL literal by doubling each single quote, so
    ''' the value cannot close the literal early. For example, a'b becomes a''b. Convert.ToString
    ''' turns Nothing into an empty string, so a missing value yields an empty literal rather than
    ''' an error.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        ' Convert.ToString also turns DBNull.Value into an empty string, so a NULL H0010 or NENDO
        ' read from the row becomes an empty quoted literal rather than NULL. Every quote is
        ' doubled in one pass, so x''y becomes x''''y.
        Return Convert.ToString(value).Replace("'", "''")
    End Function

End Class
