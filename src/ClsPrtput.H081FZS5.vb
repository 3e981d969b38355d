Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Copies each category's detail figures from HENY092F11 into the numbered columns of
    ''' HENYFINP12 for the year in gﾈﾝﾄﾞ and the region in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. It returns True once the
    ''' loop finishes, including when no rows match. Any failure is rethrown, so False is never
    ''' returned.
    ''' </summary>
    Function H081FZS5() As Boolean
        ' The reader starts as Nothing so the Finally block can tell whether the query ever
        ' returned one. If the SELECT itself throws, dr is still Nothing and Dispose is skipped.
        Dim dr As OdbcDataReader = Nothing

        ' The result stays False until every UPDATE has run. It is set to True only after the
        ' loop, inside the Try.
        Dim rtn As Boolean = False

        ' The SELECT text is built by concatenation, with the year and region values placed
        ' straight into it. How those values format as text therefore decides what the database
        ' receives.
        Dim SSQL As String

        ' Each column carries a tbN_ alias to keep names unique across the two tables. The loop
        ' reads values by these aliases, so renaming one means changing the matching dr(...)
        ' lookup as well.
        SSQL = "select "
        ' tb1_NENDO is read twice for each row: once for the NENDO self-assignment at the head of
        ' the SET list, and once for the WHERE clause of the UPDATE.
        SSQL &= " tb1.NENDO as tb1_NENDO"
        ' Because of the TCD filter further down, tb1_TCD equals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ on every returned
        ' row. It is read back to build the UPDATE's WHERE clause.
        SSQL &= ",tb1.TCD as tb1_TCD"
        ' With year and region fixed by the filter, HCD is the key part that tells one summary row
        ' from another. Each distinct tb1_HCD in the result names a separate HENYFINP12 row, and
        ' that row appears once for each matching DIV.
        SSQL &= ",tb1.HCD as tb1_HCD"
        ' The summary columns form eleven groups of fifteen: H1010dd to H1019dd, then H1161dd. In
        ' each, dd runs from 01 to 15 and equals the DIV value whose figures the loop writes
        ' there, giving 165 target columns in all.
        SSQL &= ",tb1.H101001 as tb1_H101001"
        SSQL &= ",tb1.H101002 as tb1_H101002"
        SSQL &= ",tb1.H101003 as tb1_H101003"
        SSQL &= ",tb1.H101004 as tb1_H101004"
        SSQL &= ",tb1.H101005 as tb1_H101005"
        SSQL &= ",tb1.H101006 as tb1_H101006"
        SSQL &= ",tb1.H101007 as tb1_H101007"
        SSQL &= ",tb1.H101008 as tb1_H101008"
        SSQL &= ",tb1.H101009 as tb1_H101009"
        SSQL &= ",tb1.H101010 as tb1_H101010"
        SSQL &= ",tb1.H101011 as tb1_H101011"
        SSQL &= ",tb1.H101012 as tb1_H101012"
        SSQL &= ",tb1.H101013 as tb1_H101013"
        SSQL &= ",tb1.H101014 as tb1_H101014"
        SSQL &= ",tb1.H101015 as tb1_H101015"
        SSQL &= ",tb1.H101101 as tb1_H101101"
        SSQL &= ",tb1.H101102 as tb1_H101102"
        SSQL &= ",tb1.H101103 as tb1_H101103"
        SSQL &= ",tb1.H101104 as tb1_H101104"
        SSQL &= ",tb1.H101105 as tb1_H101105"
        SSQL &= ",tb1.H101106 as tb1_H101106"
        SSQL &= ",tb1.H101107 as tb1_H101107"
        SSQL &= ",tb1.H101108 as tb1_H101108"
        SSQL &= ",tb1.H101109 as tb1_H101109"
        SSQL &= ",tb1.H101110 as tb1_H101110"
        SSQL &= ",tb1.H101111 as tb1_H101111"
        SSQL &= ",tb1.H101112 as tb1_H101112"
        SSQL &= ",tb1.H101113 as tb1_H101113"
        SSQL &= ",tb1.H101114 as tb1_H101114"
        SSQL &= ",tb1.H101115 as tb1_H101115"
        SSQL &= ",tb1.H101201 as tb1_H101201"
        SSQL &= ",tb1.H101202 as tb1_H101202"
        SSQL &= ",tb1.H101203 as tb1_H101203"
        SSQL &= ",tb1.H101204 as tb1_H101204"
        SSQL &= ",tb1.H101205 as tb1_H101205"
        SSQL &= ",tb1.H101206 as tb1_H101206"
        SSQL &= ",tb1.H101207 as tb1_H101207"
        SSQL &= ",tb1.H101208 as tb1_H101208"
        SSQL &= ",tb1.H101209 as tb1_H101209"
        SSQL &= ",tb1.H101210 as tb1_H101210"
        SSQL &= ",tb1.H101211 as tb1_H101211"
        SSQL &= ",tb1.H101212 as tb1_H101212"
        SSQL &= ",tb1.H101213 as tb1_H101213"
        SSQL &= ",tb1.H101214 as tb1_H101214"
        SSQL &= ",tb1.H101215 as tb1_H101215"
        SSQL &= ",tb1.H101301 as tb1_H101301"
        SSQL &= ",tb1.H101302 as tb1_H101302"
        SSQL &= ",tb1.H101303 as tb1_H101303"
        SSQL &= ",tb1.H101304 as tb1_H101304"
        SSQL &= ",tb1.H101305 as tb1_H101305"
        SSQL &= ",tb1.H101306 as tb1_H101306"
        SSQL &= ",tb1.H101307 as tb1_H101307"
        SSQL &= ",tb1.H101308 as tb1_H101308"
        SSQL &= ",tb1.H101309 as tb1_H101309"
        SSQL &= ",tb1.H101310 as tb1_H101310"
        SSQL &= ",tb1.H101311 as tb1_H101311"
        SSQL &= ",tb1.H101312 as tb1_H101312"
        SSQL &= ",tb1.H101313 as tb1_H101313"
        SSQL &= ",tb1.H101314 as tb1_H101314"
        SSQL &= ",tb1.H101315 as tb1_H101315"
        SSQL &= ",tb1.H101401 as tb1_H101401"
        SSQL &= ",tb1.H101402 as tb1_H101402"
        SSQL &= ",tb1.H101403 as tb1_H101403"
        SSQL &= ",tb1.H101404 as tb1_H101404"
        SSQL &= ",tb1.H101405 as tb1_H101405"
        SSQL &= ",tb1.H101406 as tb1_H101406"
        SSQL &= ",tb1.H101407 as tb1_H101407"
        SSQL &= ",tb1.H101408 as tb1_H101408"
        SSQL &= ",tb1.H101409 as tb1_H101409"
        SSQL &= ",tb1.H101410 as tb1_H101410"
        SSQL &= ",tb1.H101411 as tb1_H101411"
        SSQL &= ",tb1.H101412 as tb1_H101412"
        SSQL &= ",tb1.H101413 as tb1_H101413"
        SSQL &= ",tb1.H101414 as tb1_H101414"
        SSQL &= ",tb1.H101415 as tb1_H101415"
        SSQL &= ",tb1.H101501 as tb1_H101501"
        SSQL &= ",tb1.H101502 as tb1_H101502"
        SSQL &= ",tb1.H101503 as tb1_H101503"
        SSQL &= ",tb1.H101504 as tb1_H101504"
        SSQL &= ",tb1.H101505 as tb1_H101505"
        SSQL &= ",tb1.H101506 as tb1_H101506"
        SSQL &= ",tb1.H101507 as tb1_H101507"
        SSQL &= ",tb1.H101508 as tb1_H101508"
        SSQL &= ",tb1.H101509 as tb1_H101509"
        SSQL &= ",tb1.H101510 as tb1_H101510"
        SSQL &= ",tb1.H101511 as tb1_H101511"
        SSQL &= ",tb1.H101512 as tb1_H101512"
        SSQL &= ",tb1.H101513 as tb1_H101513"
        SSQL &= ",tb1.H101514 as tb1_H101514"
        SSQL &= ",tb1.H101515 as tb1_H101515"
        SSQL &= ",tb1.H101601 as tb1_H101601"
        SSQL &= ",tb1.H101602 as tb1_H101602"
        SSQL &= ",tb1.H101603 as tb1_H101603"
        SSQL &= ",tb1.H101604 as tb1_H101604"
        SSQL &= ",tb1.H101605 as tb1_H101605"
        SSQL &= ",tb1.H101606 as tb1_H101606"
        SSQL &= ",tb1.H101607 as tb1_H101607"
        SSQL &= ",tb1.H101608 as tb1_H101608"
        SSQL &= ",tb1.H101609 as tb1_H101609"
        SSQL &= ",tb1.H101610 as tb1_H101610"
        SSQL &= ",tb1.H101611 as tb1_H101611"
        SSQL &= ",tb1.H101612 as tb1_H101612"
        SSQL &= ",tb1.H101613 as tb1_H101613"
        SSQL &= ",tb1.H101614 as tb1_H101614"
        SSQL &= ",tb1.H101615 as tb1_H101615"
        SSQL &= ",tb1.H101701 as tb1_H101701"
        SSQL &= ",tb1.H101702 as tb1_H101702"
        SSQL &= ",tb1.H101703 as tb1_H101703"
        SSQL &= ",tb1.H101704 as tb1_H101704"
        SSQL &= ",tb1.H101705 as tb1_H101705"
        SSQL &= ",tb1.H101706 as tb1_H101706"
        SSQL &= ",tb1.H101707 as tb1_H101707"
        SSQL &= ",tb1.H101708 as tb1_H101708"
        SSQL &= ",tb1.H101709 as tb1_H101709"
        SSQL &= ",tb1.H101710 as tb1_H101710"
        SSQL &= ",tb1.H101711 as tb1_H101711"
        SSQL &= ",tb1.H101712 as tb1_H101712"
        SSQL &= ",tb1.H101713 as tb1_H101713"
        SSQL &= ",tb1.H101714 as tb1_H101714"
        SSQL &= ",tb1.H101715 as tb1_H101715"
        SSQL &= ",tb1.H101801 as tb1_H101801"
        SSQL &= ",tb1.H101802 as tb1_H101802"
        SSQL &= ",tb1.H101803 as tb1_H101803"
        SSQL &= ",tb1.H101804 as tb1_H101804"
        SSQL &= ",tb1.H101805 as tb1_H101805"
        SSQL &= ",tb1.H101806 as tb1_H101806"
        SSQL &= ",tb1.H101807 as tb1_H101807"
        SSQL &= ",tb1.H101808 as tb1_H101808"
        SSQL &= ",tb1.H101809 as tb1_H101809"
        SSQL &= ",tb1.H101810 as tb1_H101810"
        SSQL &= ",tb1.H101811 as tb1_H101811"
        SSQL &= ",tb1.H101812 as tb1_H101812"
        SSQL &= ",tb1.H101813 as tb1_H101813"
        SSQL &= ",tb1.H101814 as tb1_H101814"
        SSQL &= ",tb1.H101815 as tb1_H101815"
        SSQL &= ",tb1.H101901 as tb1_H101901"
        SSQL &= ",tb1.H101902 as tb1_H101902"
        SSQL &= ",tb1.H101903 as tb1_H101903"
        SSQL &= ",tb1.H101904 as tb1_H101904"
        SSQL &= ",tb1.H101905 as tb1_H101905"
        SSQL &= ",tb1.H101906 as tb1_H101906"
        SSQL &= ",tb1.H101907 as tb1_H101907"
        SSQL &= ",tb1.H101908 as tb1_H101908"
        SSQL &= ",tb1.H101909 as tb1_H101909"
        SSQL &= ",tb1.H101910 as tb1_H101910"
        SSQL &= ",tb1.H101911 as tb1_H101911"
        SSQL &= ",tb1.H101912 as tb1_H101912"
        SSQL &= ",tb1.H101913 as tb1_H101913"
        SSQL &= ",tb1.H101914 as tb1_H101914"
        SSQL &= ",tb1.H101915 as tb1_H101915"
        ' H1161dd is the one group whose prefix breaks the H101g run. It pairs with the source
        ' column H0161 selected from tb2 below.
        SSQL &= ",tb1.H116101 as tb1_H116101"
        SSQL &= ",tb1.H116102 as tb1_H116102"
        SSQL &= ",tb1.H116103 as tb1_H116103"
        SSQL &= ",tb1.H116104 as tb1_H116104"
        SSQL &= ",tb1.H116105 as tb1_H116105"
        SSQL &= ",tb1.H116106 as tb1_H116106"
        SSQL &= ",tb1.H116107 as tb1_H116107"
        SSQL &= ",tb1.H116108 as tb1_H116108"
        SSQL &= ",tb1.H116109 as tb1_H116109"
        SSQL &= ",tb1.H116110 as tb1_H116110"
        SSQL &= ",tb1.H116111 as tb1_H116111"
        SSQL &= ",tb1.H116112 as tb1_H116112"
        SSQL &= ",tb1.H116113 as tb1_H116113"
        SSQL &= ",tb1.H116114 as tb1_H116114"
        SSQL &= ",tb1.H116115 as tb1_H116115"
        ' These are the source values: H0010 to H0019 and H0161 from the detail row, plus DIV,
        ' which picks the two-digit suffix of the target columns.
        SSQL &= ",tb2.DIV as tb2_DIV"
        ' H0010 is the one source value the loop quotes and escapes, so it may hold text. The
        ' other ten source values are appended bare.
        SSQL &= ",tb2.H0010 as tb2_H0010"
        ' H0011 to H0019 and H0161 go into the UPDATE without quotes. Their text form must already
        ' read as a value the database accepts in a SET assignment.
        SSQL &= ",tb2.H0011 as tb2_H0011"
        SSQL &= ",tb2.H0012 as tb2_H0012"
        SSQL &= ",tb2.H0013 as tb2_H0013"
        SSQL &= ",tb2.H0014 as tb2_H0014"
        SSQL &= ",tb2.H0015 as tb2_H0015"
        SSQL &= ",tb2.H0016 as tb2_H0016"
        SSQL &= ",tb2.H0017 as tb2_H0017"
        SSQL &= ",tb2.H0018 as tb2_H0018"
        SSQL &= ",tb2.H0019 as tb2_H0019"
        ' H0161 is the last source column, and it feeds the H1161dd group rather than an H101
        ' group.
        SSQL &= ",tb2.H0161 as tb2_H0161"
        ' HENYFINP12 drives the query, and the year and region filters apply to its columns.
        ' Because the join is inner, a summary row with no detail row for DIV 1 to 15 never
        ' appears in the reader and gets no UPDATE.
        SSQL &= " from HENYFINP12 as tb1"
        ' The join uses the same three key columns that the UPDATE uses to find its target, so
        ' each detail row feeds only the summary row it joined to. If HENY092F11 holds two rows
        ' with the same key and DIV, both updates run and the one read later wins. Ordering by DIV
        ' alone does not decide which of the two that is.
        SSQL &= " inner join HENY092F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' DIV is the category number. Rows outside 1 to 15 are dropped here, which is what lets
        ' the fifteen branches in each group below cover every row the loop sees.
        SSQL &= " where tb2.DIV between 1 and 15"

        ' The year is compared as a quoted text literal, with any apostrophe doubled so it stays
        ' inside the literal.
        SSQL &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' The region value is appended unquoted through ToString, so TCD is compared as a number.
        SSQL &= " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows arrive in ascending DIV order, so categories are written 1 through 15. Each
        ' category writes its own columns, so the order only matters when two rows share a key and
        ' DIV.
        SSQL &= " order by tb2.DIV;"

        ' One Try covers both the SELECT and every UPDATE, so a failure in either reaches the same
        ' Catch and ends the method. Rows after the failing one are not processed, while
        ' statements already run stay applied.
        Try
            ' The same db object serves this SELECT and every UPDATE inside the loop. The reader
            ' it returns stays open across all of those UPDATE calls until the Finally block
            ' disposes of it.
            dr = db.ExecuteSql2(SSQL, -1)

            ' With no matching rows nothing is written, and the method still returns True.
            If dr.HasRows = True Then
                ' Read moves forward one row and returns False after the last one, which ends the
                ' loop. Each joined row is therefore handled exactly once, in the DIV order set by
                ' the query.
                Do While dr.Read

                    ' One UPDATE is issued per detail row, and it touches only the ten columns for
                    ' that row's DIV. A summary row joined to DIV 2, 5 and 9 gets three separate
                    ' statements. Columns for categories with no detail row keep whatever they
                    ' held before.
                    Dim sup_ssql As String = "UPDATE HENYFINP12 SET "
                    ' The SET list has to open with this self-assignment of NENDO. Every category
                    ' assignment below starts with a comma, and without a first item the statement
                    ' would read "SET ,H101001 = ..." and fail. NENDO keeps its own value, so the
                    ' row is still found by the WHERE clause at the end.
                    sup_ssql += " NENDO =  " & "'" + dr("tb1_NENDO") + "'"

                    ' Target names are a prefix plus the two-digit DIV, so DIV 7 with H0010 writes
                    ' H101007 and DIV 12 writes H101012. The query admits only DIV 1 to 15, so for
                    ' an integer DIV exactly one branch in each group of fifteen matches. H0010 is
                    ' the only source value wrapped in quotes, so it is written as a text literal.
                    ' The comparison of the Object field with an Integer is late-bound.
                    If dr("tb2_DIV") = 1 Then
                        ' Doubling apostrophes keeps the value inside its quoted literal, so a
                        ' text such as A'B is written as 'A''B'. A null H0010 becomes an empty
                        ' string through ToString. This group then writes '' and the statement
                        ' stays valid, unlike a null in the unquoted groups.
                        sup_ssql += ",H101001 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' The fifteen tests in each group are separate If blocks with no Else, so all
                    ' of them run for every row. If DIV held a fraction such as 2.5, it would pass
                    ' the BETWEEN filter but match no branch. The statement would then only
                    ' reassign NENDO.
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101002 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101003 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101004 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101005 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101006 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101007 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101008 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101009 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101010 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101011 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101012 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101013 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101014 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr("tb2_DIV") = 15 Then
                        ' Fifteen is the highest value the BETWEEN filter admits, so this branch
                        ' closes the group. A detail row with DIV 16 never reaches the loop at
                        ' all.
                        sup_ssql += ",H101015 =  " & "'" + Replace(dr("tb2_H0010").ToString, "'", "''") + "'"
                    End If

                    ' H0011 goes to H1011dd, so DIV 3 writes H101103. Numeric values are appended
                    ' unquoted through ToString, so their text must already be a literal the
                    ' database accepts. A null reads as an empty string here, which leaves
                    ' "H101103 =  ," in the statement; the UPDATE then fails and the Catch below
                    ' handles it.
                    If dr("tb2_DIV") = 1 Then
                        ' For DIV 5 with H0011 holding 120, this group appends ",H101105 =  120".
                        ' The two spaces after the equals sign come from the string literal and
                        ' are plain whitespace to SQL.
                        sup_ssql += ",H101101 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101102 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101103 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101104 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101105 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101106 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101107 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101108 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101109 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101110 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101111 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101112 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101113 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101114 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101115 =  " & dr("tb2_H0011").ToString
                    End If

                    ' H0012 goes to H1012dd, so DIV 15 writes H101215.
                    If dr("tb2_DIV") = 1 Then
                        ' Negative numbers need no quoting. With DIV 2 and H0012 holding -4, the
                        ' appended text ",H101202 =  -4" is a valid assignment.
                        sup_ssql += ",H101201 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101202 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101203 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101204 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101205 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101206 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101207 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101208 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101209 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101210 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101211 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101212 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101213 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101214 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101215 =  " & dr("tb2_H0012").ToString
                    End If

                    ' H0013 goes to H1013dd, so DIV 7 writes H101307.
                    If dr("tb2_DIV") = 1 Then
                        ' Within one row each group adds at most one assignment, and every group
                        ' targets different column names. The finished SET list therefore never
                        ' names the same column twice.
                        sup_ssql += ",H101301 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101302 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101303 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101304 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101305 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101306 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101307 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101308 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101309 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101310 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101311 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101312 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101313 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101314 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101315 =  " & dr("tb2_H0013").ToString
                    End If

                    ' H0014 goes to H1014dd, so DIV 1 writes H101401.
                    If dr("tb2_DIV") = 1 Then
                        ' The late-bound comparison converts the field and the Integer to a common
                        ' numeric type, so a DIV read as the decimal 4.0 still matches the branch
                        ' for 4. This late binding compiles only with Option Strict Off.
                        sup_ssql += ",H101401 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101402 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101403 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101404 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101405 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101406 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101407 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101408 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101409 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101410 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101411 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101412 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101413 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101414 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101415 =  " & dr("tb2_H0014").ToString
                    End If

                    ' H0015 goes to H1015dd, so DIV 10 writes H101510.
                    If dr("tb2_DIV") = 1 Then
                        ' A null DIV makes the BETWEEN test unknown, and the WHERE clause drops
                        ' such rows. So dr("tb2_DIV") is not DBNull when these comparisons run.
                        sup_ssql += ",H101501 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101502 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101503 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101504 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101505 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101506 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101507 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101508 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101509 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101510 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101511 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101512 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101513 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101514 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101515 =  " & dr("tb2_H0015").ToString
                    End If

                    ' H0016 goes to H1016dd, so DIV 6 writes H101606.
                    If dr("tb2_DIV") = 1 Then
                        ' Only the target column name changes from branch to branch. The source
                        ' field is H0016 in all fifteen, so the value lands in whichever slot
                        ' matches its row's DIV.
                        sup_ssql += ",H101601 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101602 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101603 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101604 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101605 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101606 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101607 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101608 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101609 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101610 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101611 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101612 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101613 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101614 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101615 =  " & dr("tb2_H0016").ToString
                    End If

                    ' H0017 goes to H1017dd, so DIV 11 writes H101711.
                    If dr("tb2_DIV") = 1 Then
                        ' ToString formats numbers with the current thread culture. The decimal
                        ' separator written into these unquoted assignments therefore follows that
                        ' setting.
                        sup_ssql += ",H101701 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101702 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101703 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101704 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101705 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101706 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101707 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101708 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101709 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101710 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101711 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101712 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101713 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101714 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101715 =  " & dr("tb2_H0017").ToString
                    End If

                    ' H0018 goes to H1018dd, so DIV 8 writes H101808.
                    If dr("tb2_DIV") = 1 Then
                        ' By this point a row with DIV 8 has appended H101008 through H101708 in
                        ' group order. This group adds H101808, and two more groups follow before
                        ' the key filter.
                        sup_ssql += ",H101801 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101802 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101803 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101804 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101805 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101806 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101807 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101808 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101809 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101810 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101811 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101812 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101813 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101814 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101815 =  " & dr("tb2_H0018").ToString
                    End If

                    ' H0019 goes to H1019dd, the last of the H101 groups, so DIV 15 writes
                    ' H101915.
                    If dr("tb2_DIV") = 1 Then
                        ' For a row with DIV 15 every group takes its last branch. The assignments
                        ' written are H101015, H101115 and so on up to H101915, followed by
                        ' H116115 from the next group.
                        sup_ssql += ",H101901 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H101902 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H101903 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H101904 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H101905 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H101906 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H101907 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H101908 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H101909 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H101910 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H101911 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H101912 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H101913 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H101914 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sup_ssql += ",H101915 =  " & dr("tb2_H0019").ToString
                    End If

                    ' H0161 does not follow the H001g pattern. It maps to H1161dd, so DIV 4 writes
                    ' H116104, not an H101 column.
                    If dr("tb2_DIV") = 1 Then
                        ' Take a key of n, t and h with DIV 4. The finished text reads UPDATE
                        ' HENYFINP12 SET NENDO = 'n',H101004 = '…',H101104 = …, through H101904,
                        ' then H116104 = …, where NENDO = 'n' and TCD = t and HCD = h. That is
                        ' NENDO plus eleven category columns.
                        sup_ssql += ",H116101 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sup_ssql += ",H116102 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sup_ssql += ",H116103 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sup_ssql += ",H116104 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sup_ssql += ",H116105 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sup_ssql += ",H116106 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sup_ssql += ",H116107 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sup_ssql += ",H116108 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sup_ssql += ",H116109 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 10 Then
                        sup_ssql += ",H116110 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sup_ssql += ",H116111 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sup_ssql += ",H116112 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sup_ssql += ",H116113 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sup_ssql += ",H116114 =  " & dr("tb2_H0161").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        ' This is the last branch of the last group. After it the SET list is
                        ' complete and only the key filter and terminator remain to be added.
                        sup_ssql += ",H116115 =  " & dr("tb2_H0161").ToString
                    End If

                    ' The key comes from the summary side of the join, so each statement targets
                    ' the same HENYFINP12 row that the detail row matched. NENDO is quoted and TCD
                    ' and HCD are not, which matches how the SELECT compares them. Nothing in the
                    ' SET list changes these key values, so later rows from the reader still find
                    ' their targets.
                    sup_ssql += " where NENDO = " & "'" & dr("tb1_NENDO") & "'"
                    ' TCD is appended with & and no quotes, so its text goes in as a bare literal.
                    ' This matches how the SELECT compared it against gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.
                    sup_ssql += " and TCD = " & dr("tb1_TCD")
                    ' HCD is also unquoted. It comes from the joined row, so it is the same value
                    ' under which this detail row was found.
                    sup_ssql += " and HCD = " & dr("tb1_HCD")

                    ' Each UPDATE is closed with a semicolon and sent on its own. One call carries
                    ' one statement for one joined row.
                    sup_ssql += ";"

                    ' Each statement runs as soon as it is built, while the reader is still open.
                    ' Nothing in this method rolls back statements that already ran if a later one
                    ' fails.
                    db.ExecuteSql(sup_ssql, -1)

                Loop
            End If

            ' This is reached only after the reader is exhausted without any exception. True
            ' therefore means every joined row produced an UPDATE that ran.
            rtn = True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' the inner exception. Callers therefore see both which method failed and the
            ' underlying database error.
            Throw New Exception("H081FZS5 " & ex.Message, ex)

        Finally
            ' This runs on success and on failure, so the reader is released even when an UPDATE
            ' throws partway through the loop.
            If dr IsNot Nothing Then
                ' Dispose closes the reader. It runs before the method returns True, and also
                ' before the wrapped exception leaves the method.
                dr.Dispose()
            End If
        End Try

        ' This is always True here, because every failure path leaves through the Throw above.
        Return rtn
    End Function

End Class
