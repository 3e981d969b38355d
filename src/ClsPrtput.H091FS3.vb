Imports System.Data.Odbc

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Copies per-division figures from HENY101F11 into the matching slots of the HENYFINP1 row for
    ''' the year in gﾈﾝﾄﾞ and the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. When it returns, it returns True.
    ''' Every failure leaves as an exception, so a caller never sees False.
    ''' </summary>
    Public Function H091FS3() As Boolean
        ' The reader starts as Nothing so the Finally block can tell whether ExecuteSql2 ever
        ' returned one. If the SELECT itself throws, dc is still Nothing there and no Dispose is
        ' attempted.
        Dim dc As OdbcDataReader = Nothing
        ' flag stays False until the loop has finished. Any exception is rethrown from the Catch,
        ' so a caller never receives this initial False.
        Dim flag As Boolean = False
        ' SQL holds the single SELECT that drives the whole method. It is built by plain
        ' concatenation and sent once, before any UPDATE text is built.
        Dim SQL As String
        ' SQLUPD is reassigned at the top of every loop pass, so no text from one row's UPDATE
        ' carries into the next row's statement.
        Dim SQLUPD As String
        ' The loop reads the result only through these aliases. Renaming an alias here means
        ' changing the matching dc("...") lookup below, or the lookup throws at run time for every
        ' row.
        SQL = "select "
        ' The year read back here is used twice for each row: in the self-assignment that opens
        ' the SET list, and as the first condition of the UPDATE's WHERE clause.
        SQL = SQL & " tb1.NENDO as tb1_NENDO"
        ' The outer WHERE fixes tb1.TCD to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so every row read carries that same
        ' prefecture number here. It is then written unquoted into each UPDATE's WHERE clause.
        SQL = SQL & ",tb1.TCD as tb1_TCD"
        ' HCD is the only key part the filter does not fix, so it is what tells the target rows
        ' apart within one call. Ordering is by DIV alone, so rows for different HCD values arrive
        ' interleaved rather than grouped.
        SQL = SQL & ",tb1.HCD as tb1_HCD"
        ' First-set slot names are "H1", then the three digits after "H0" in the source column,
        ' then the division as two digits. For example, H0010 with DIV 1 gives H101001, and H0013
        ' with DIV 7 gives H101307.
        SQL = SQL & ",tb1.H101001 as tb1_H101001"
        ' DIV 2 lands in this column, taking the quoted H0010 text, because its last two digits
        ' are the division number.
        SQL = SQL & ",tb1.H101002 as tb1_H101002"
        SQL = SQL & ",tb1.H101003 as tb1_H101003"
        SQL = SQL & ",tb1.H101004 as tb1_H101004"
        SQL = SQL & ",tb1.H101005 as tb1_H101005"
        SQL = SQL & ",tb1.H101006 as tb1_H101006"
        SQL = SQL & ",tb1.H101007 as tb1_H101007"
        SQL = SQL & ",tb1.H101008 as tb1_H101008"
        SQL = SQL & ",tb1.H101009 as tb1_H101009"
        ' The H1011 group takes H0011, one column per division. DIV 1 lands in H101101 and DIV 9
        ' in H101109.
        SQL = SQL & ",tb1.H101101 as tb1_H101101"
        SQL = SQL & ",tb1.H101102 as tb1_H101102"
        SQL = SQL & ",tb1.H101103 as tb1_H101103"
        SQL = SQL & ",tb1.H101104 as tb1_H101104"
        SQL = SQL & ",tb1.H101105 as tb1_H101105"
        SQL = SQL & ",tb1.H101106 as tb1_H101106"
        SQL = SQL & ",tb1.H101107 as tb1_H101107"
        SQL = SQL & ",tb1.H101108 as tb1_H101108"
        SQL = SQL & ",tb1.H101109 as tb1_H101109"
        ' The H1012 group takes H0012. For example, DIV 6 lands in H101206.
        SQL = SQL & ",tb1.H101201 as tb1_H101201"
        SQL = SQL & ",tb1.H101202 as tb1_H101202"
        SQL = SQL & ",tb1.H101203 as tb1_H101203"
        SQL = SQL & ",tb1.H101204 as tb1_H101204"
        SQL = SQL & ",tb1.H101205 as tb1_H101205"
        SQL = SQL & ",tb1.H101206 as tb1_H101206"
        SQL = SQL & ",tb1.H101207 as tb1_H101207"
        SQL = SQL & ",tb1.H101208 as tb1_H101208"
        SQL = SQL & ",tb1.H101209 as tb1_H101209"
        ' The H1013 group takes H0013. For example, DIV 2 lands in H101302.
        SQL = SQL & ",tb1.H101301 as tb1_H101301"
        SQL = SQL & ",tb1.H101302 as tb1_H101302"
        SQL = SQL & ",tb1.H101303 as tb1_H101303"
        SQL = SQL & ",tb1.H101304 as tb1_H101304"
        SQL = SQL & ",tb1.H101305 as tb1_H101305"
        SQL = SQL & ",tb1.H101306 as tb1_H101306"
        SQL = SQL & ",tb1.H101307 as tb1_H101307"
        SQL = SQL & ",tb1.H101308 as tb1_H101308"
        SQL = SQL & ",tb1.H101309 as tb1_H101309"
        ' The H1014 group takes H0014. For example, DIV 8 lands in H101408.
        SQL = SQL & ",tb1.H101401 as tb1_H101401"
        SQL = SQL & ",tb1.H101402 as tb1_H101402"
        SQL = SQL & ",tb1.H101403 as tb1_H101403"
        SQL = SQL & ",tb1.H101404 as tb1_H101404"
        SQL = SQL & ",tb1.H101405 as tb1_H101405"
        SQL = SQL & ",tb1.H101406 as tb1_H101406"
        SQL = SQL & ",tb1.H101407 as tb1_H101407"
        SQL = SQL & ",tb1.H101408 as tb1_H101408"
        SQL = SQL & ",tb1.H101409 as tb1_H101409"
        ' The H1015 group takes H0015. For example, DIV 3 lands in H101503.
        SQL = SQL & ",tb1.H101501 as tb1_H101501"
        SQL = SQL & ",tb1.H101502 as tb1_H101502"
        SQL = SQL & ",tb1.H101503 as tb1_H101503"
        SQL = SQL & ",tb1.H101504 as tb1_H101504"
        SQL = SQL & ",tb1.H101505 as tb1_H101505"
        SQL = SQL & ",tb1.H101506 as tb1_H101506"
        SQL = SQL & ",tb1.H101507 as tb1_H101507"
        SQL = SQL & ",tb1.H101508 as tb1_H101508"
        SQL = SQL & ",tb1.H101509 as tb1_H101509"
        ' The H1016 group takes H0016. For example, DIV 9 lands in H101609.
        SQL = SQL & ",tb1.H101601 as tb1_H101601"
        SQL = SQL & ",tb1.H101602 as tb1_H101602"
        SQL = SQL & ",tb1.H101603 as tb1_H101603"
        SQL = SQL & ",tb1.H101604 as tb1_H101604"
        SQL = SQL & ",tb1.H101605 as tb1_H101605"
        SQL = SQL & ",tb1.H101606 as tb1_H101606"
        SQL = SQL & ",tb1.H101607 as tb1_H101607"
        SQL = SQL & ",tb1.H101608 as tb1_H101608"
        SQL = SQL & ",tb1.H101609 as tb1_H101609"
        ' The H1017 group takes H0017. For example, DIV 4 lands in H101704.
        SQL = SQL & ",tb1.H101701 as tb1_H101701"
        SQL = SQL & ",tb1.H101702 as tb1_H101702"
        SQL = SQL & ",tb1.H101703 as tb1_H101703"
        SQL = SQL & ",tb1.H101704 as tb1_H101704"
        SQL = SQL & ",tb1.H101705 as tb1_H101705"
        SQL = SQL & ",tb1.H101706 as tb1_H101706"
        SQL = SQL & ",tb1.H101707 as tb1_H101707"
        SQL = SQL & ",tb1.H101708 as tb1_H101708"
        SQL = SQL & ",tb1.H101709 as tb1_H101709"
        ' The H1018 group takes H0018. For example, DIV 5 lands in H101805.
        SQL = SQL & ",tb1.H101801 as tb1_H101801"
        SQL = SQL & ",tb1.H101802 as tb1_H101802"
        SQL = SQL & ",tb1.H101803 as tb1_H101803"
        SQL = SQL & ",tb1.H101804 as tb1_H101804"
        SQL = SQL & ",tb1.H101805 as tb1_H101805"
        SQL = SQL & ",tb1.H101806 as tb1_H101806"
        SQL = SQL & ",tb1.H101807 as tb1_H101807"
        SQL = SQL & ",tb1.H101808 as tb1_H101808"
        SQL = SQL & ",tb1.H101809 as tb1_H101809"
        ' The H1019 group takes H0019, the last column of the H0010 to H0019 run. For example, DIV
        ' 1 lands in H101901.
        SQL = SQL & ",tb1.H101901 as tb1_H101901"
        SQL = SQL & ",tb1.H101902 as tb1_H101902"
        SQL = SQL & ",tb1.H101903 as tb1_H101903"
        SQL = SQL & ",tb1.H101904 as tb1_H101904"
        SQL = SQL & ",tb1.H101905 as tb1_H101905"
        SQL = SQL & ",tb1.H101906 as tb1_H101906"
        SQL = SQL & ",tb1.H101907 as tb1_H101907"
        SQL = SQL & ",tb1.H101908 as tb1_H101908"
        SQL = SQL & ",tb1.H101909 as tb1_H101909"
        ' This group is fed from tb2.H0161 and follows the same pattern: "161" plus the division
        ' gives H116101 to H116109.
        SQL = SQL & ",tb1.H116101 as tb1_H116101"
        SQL = SQL & ",tb1.H116102 as tb1_H116102"
        SQL = SQL & ",tb1.H116103 as tb1_H116103"
        SQL = SQL & ",tb1.H116104 as tb1_H116104"
        SQL = SQL & ",tb1.H116105 as tb1_H116105"
        SQL = SQL & ",tb1.H116106 as tb1_H116106"
        SQL = SQL & ",tb1.H116107 as tb1_H116107"
        SQL = SQL & ",tb1.H116108 as tb1_H116108"
        SQL = SQL & ",tb1.H116109 as tb1_H116109"
        ' Second-set slots use "H2" with the same middle digits. The last two digits are DIV minus
        ' 15, so DIV 16 to 24 map to 01 to 09.
        SQL = SQL & ",tb1.H201001 as tb1_H201001"
        ' DIV 17 writes this column with the quoted H0010 text, since 17 - 15 = 2.
        SQL = SQL & ",tb1.H201002 as tb1_H201002"
        SQL = SQL & ",tb1.H201003 as tb1_H201003"
        SQL = SQL & ",tb1.H201004 as tb1_H201004"
        SQL = SQL & ",tb1.H201005 as tb1_H201005"
        SQL = SQL & ",tb1.H201006 as tb1_H201006"
        SQL = SQL & ",tb1.H201007 as tb1_H201007"
        SQL = SQL & ",tb1.H201008 as tb1_H201008"
        SQL = SQL & ",tb1.H201009 as tb1_H201009"
        ' The H2011 group takes H0011 for the second set. DIV 16 lands in H201101 and DIV 24 in
        ' H201109.
        SQL = SQL & ",tb1.H201101 as tb1_H201101"
        SQL = SQL & ",tb1.H201102 as tb1_H201102"
        SQL = SQL & ",tb1.H201103 as tb1_H201103"
        SQL = SQL & ",tb1.H201104 as tb1_H201104"
        SQL = SQL & ",tb1.H201105 as tb1_H201105"
        SQL = SQL & ",tb1.H201106 as tb1_H201106"
        SQL = SQL & ",tb1.H201107 as tb1_H201107"
        SQL = SQL & ",tb1.H201108 as tb1_H201108"
        SQL = SQL & ",tb1.H201109 as tb1_H201109"
        ' The H2012 group takes H0012. For example, DIV 22 lands in H201207, since 22 - 15 = 7.
        SQL = SQL & ",tb1.H201201 as tb1_H201201"
        SQL = SQL & ",tb1.H201202 as tb1_H201202"
        SQL = SQL & ",tb1.H201203 as tb1_H201203"
        SQL = SQL & ",tb1.H201204 as tb1_H201204"
        SQL = SQL & ",tb1.H201205 as tb1_H201205"
        SQL = SQL & ",tb1.H201206 as tb1_H201206"
        SQL = SQL & ",tb1.H201207 as tb1_H201207"
        SQL = SQL & ",tb1.H201208 as tb1_H201208"
        SQL = SQL & ",tb1.H201209 as tb1_H201209"
        ' The H2013 group takes H0013. For example, DIV 18 lands in H201303.
        SQL = SQL & ",tb1.H201301 as tb1_H201301"
        SQL = SQL & ",tb1.H201302 as tb1_H201302"
        SQL = SQL & ",tb1.H201303 as tb1_H201303"
        SQL = SQL & ",tb1.H201304 as tb1_H201304"
        SQL = SQL & ",tb1.H201305 as tb1_H201305"
        SQL = SQL & ",tb1.H201306 as tb1_H201306"
        SQL = SQL & ",tb1.H201307 as tb1_H201307"
        SQL = SQL & ",tb1.H201308 as tb1_H201308"
        SQL = SQL & ",tb1.H201309 as tb1_H201309"
        ' The H2014 group takes H0014. For example, DIV 23 lands in H201408.
        SQL = SQL & ",tb1.H201401 as tb1_H201401"
        SQL = SQL & ",tb1.H201402 as tb1_H201402"
        SQL = SQL & ",tb1.H201403 as tb1_H201403"
        SQL = SQL & ",tb1.H201404 as tb1_H201404"
        SQL = SQL & ",tb1.H201405 as tb1_H201405"
        SQL = SQL & ",tb1.H201406 as tb1_H201406"
        SQL = SQL & ",tb1.H201407 as tb1_H201407"
        SQL = SQL & ",tb1.H201408 as tb1_H201408"
        SQL = SQL & ",tb1.H201409 as tb1_H201409"
        ' The H2015 group takes H0015. For example, DIV 20 lands in H201505.
        SQL = SQL & ",tb1.H201501 as tb1_H201501"
        SQL = SQL & ",tb1.H201502 as tb1_H201502"
        SQL = SQL & ",tb1.H201503 as tb1_H201503"
        SQL = SQL & ",tb1.H201504 as tb1_H201504"
        SQL = SQL & ",tb1.H201505 as tb1_H201505"
        SQL = SQL & ",tb1.H201506 as tb1_H201506"
        SQL = SQL & ",tb1.H201507 as tb1_H201507"
        SQL = SQL & ",tb1.H201508 as tb1_H201508"
        SQL = SQL & ",tb1.H201509 as tb1_H201509"
        ' The H2016 group takes H0016. For example, DIV 21 lands in H201606.
        SQL = SQL & ",tb1.H201601 as tb1_H201601"
        SQL = SQL & ",tb1.H201602 as tb1_H201602"
        SQL = SQL & ",tb1.H201603 as tb1_H201603"
        SQL = SQL & ",tb1.H201604 as tb1_H201604"
        SQL = SQL & ",tb1.H201605 as tb1_H201605"
        SQL = SQL & ",tb1.H201606 as tb1_H201606"
        SQL = SQL & ",tb1.H201607 as tb1_H201607"
        SQL = SQL & ",tb1.H201608 as tb1_H201608"
        SQL = SQL & ",tb1.H201609 as tb1_H201609"
        ' The H2017 group takes H0017. For example, DIV 24 lands in H201709.
        SQL = SQL & ",tb1.H201701 as tb1_H201701"
        SQL = SQL & ",tb1.H201702 as tb1_H201702"
        SQL = SQL & ",tb1.H201703 as tb1_H201703"
        SQL = SQL & ",tb1.H201704 as tb1_H201704"
        SQL = SQL & ",tb1.H201705 as tb1_H201705"
        SQL = SQL & ",tb1.H201706 as tb1_H201706"
        SQL = SQL & ",tb1.H201707 as tb1_H201707"
        SQL = SQL & ",tb1.H201708 as tb1_H201708"
        SQL = SQL & ",tb1.H201709 as tb1_H201709"
        ' The H2018 group takes H0018. For example, DIV 17 lands in H201802.
        SQL = SQL & ",tb1.H201801 as tb1_H201801"
        SQL = SQL & ",tb1.H201802 as tb1_H201802"
        SQL = SQL & ",tb1.H201803 as tb1_H201803"
        SQL = SQL & ",tb1.H201804 as tb1_H201804"
        SQL = SQL & ",tb1.H201805 as tb1_H201805"
        SQL = SQL & ",tb1.H201806 as tb1_H201806"
        SQL = SQL & ",tb1.H201807 as tb1_H201807"
        SQL = SQL & ",tb1.H201808 as tb1_H201808"
        SQL = SQL & ",tb1.H201809 as tb1_H201809"
        ' The H2019 group takes H0019. For example, DIV 16 lands in H201901.
        SQL = SQL & ",tb1.H201901 as tb1_H201901"
        SQL = SQL & ",tb1.H201902 as tb1_H201902"
        SQL = SQL & ",tb1.H201903 as tb1_H201903"
        SQL = SQL & ",tb1.H201904 as tb1_H201904"
        SQL = SQL & ",tb1.H201905 as tb1_H201905"
        SQL = SQL & ",tb1.H201906 as tb1_H201906"
        SQL = SQL & ",tb1.H201907 as tb1_H201907"
        SQL = SQL & ",tb1.H201908 as tb1_H201908"
        SQL = SQL & ",tb1.H201909 as tb1_H201909"
        ' The H2161 group mirrors H1161 and takes H0161 for DIV 16 to 24. For example, DIV 16
        ' lands in H216101.
        SQL = SQL & ",tb1.H216101 as tb1_H216101"
        SQL = SQL & ",tb1.H216102 as tb1_H216102"
        SQL = SQL & ",tb1.H216103 as tb1_H216103"
        SQL = SQL & ",tb1.H216104 as tb1_H216104"
        SQL = SQL & ",tb1.H216105 as tb1_H216105"
        SQL = SQL & ",tb1.H216106 as tb1_H216106"
        SQL = SQL & ",tb1.H216107 as tb1_H216107"
        SQL = SQL & ",tb1.H216108 as tb1_H216108"
        SQL = SQL & ",tb1.H216109 as tb1_H216109"
        ' DIV picks which slot of each group a row fills. H0010 to H0019 and H0161 supply the
        ' eleven values written for that slot.
        SQL = SQL & ",tb2.DIV as tb2_DIV"
        ' Both sets read these same eleven source columns. Only DIV decides whether a row's values
        ' land in the H1 columns or the H2 columns of its target row.
        SQL = SQL & ",tb2.H0010 as tb2_H0010"
        SQL = SQL & ",tb2.H0011 as tb2_H0011"
        SQL = SQL & ",tb2.H0012 as tb2_H0012"
        SQL = SQL & ",tb2.H0013 as tb2_H0013"
        SQL = SQL & ",tb2.H0014 as tb2_H0014"
        SQL = SQL & ",tb2.H0015 as tb2_H0015"
        SQL = SQL & ",tb2.H0016 as tb2_H0016"
        SQL = SQL & ",tb2.H0017 as tb2_H0017"
        SQL = SQL & ",tb2.H0018 as tb2_H0018"
        SQL = SQL & ",tb2.H0019 as tb2_H0019"
        ' H0161 sits apart from the H0010 to H0019 run in the source. Its target groups, H1161 and
        ' H2161, likewise come after the H1019 and H2019 groups.
        SQL = SQL & ",tb2.H0161 as tb2_H0161"

        ' The inner join on NENDO, TCD and HCD means a HENYFINP1 row with no HENY101F11 rows is
        ' never updated. Source rows with no HENYFINP1 row are never read.
        SQL = SQL & " from HENYFINP1 as tb1"
        ' Joining on all three columns pairs each HENYFINP1 row with every HENY101F11 row of the
        ' same year, prefecture and HCD. A key with nine source divisions therefore yields nine
        ' joined rows.
        SQL = SQL & " inner join HENY101F11 as tb2 on tb1.NENDO =  tb2.NENDO"
        SQL = SQL & " and tb1.TCD =  tb2.TCD"
        ' If HENYFINP1 holds two rows with the same key, each source row is returned once per
        ' target row. Its UPDATE then runs that many times with identical text.
        SQL = SQL & " and tb1.HCD =  tb2.HCD"

        ' Only DIV 1 to 9 and 16 to 24 have slots. Rows with DIV 10 to 15 or 25 to 30 still pass
        ' this filter and still produce an UPDATE, but that UPDATE writes back only NENDO's own
        ' value.
        SQL = SQL & " where tb2.DIV between 1 and 30"
        ' The year is compared as text, so embedded single quotes are doubled to keep the literal
        ' closed.
        SQL = SQL & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' The prefecture number goes in without quotes, so its ToString must produce a plain
        ' numeric literal.
        SQL = SQL & " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Rows arrive in ascending DIV order. If two rows share the same key and the same DIV, the
        ' one read later overwrites the slot written by the earlier one.
        SQL = SQL & " order by tb2.DIV;"

        ' The Try covers both the SELECT and every UPDATE inside the loop. This method opens no
        ' transaction and issues no rollback itself, so statements sent before a failing one are
        ' left however db leaves them.
        Try
            ' The reader stays open for the whole loop, while each row's UPDATE runs in between
            ' reads.
            dc = db.ExecuteSql2(SQL, -1)
            ' With no matching rows, nothing is updated and the method still returns True.
            If dc.HasRows Then
                ' Each Read moves to the next joined row in DIV order, and the loop ends when Read
                ' returns False. The HasRows test above only decides whether the loop is entered
                ' at all.
                Do While dc.Read

                    ' Each source row builds and runs its own UPDATE. A key with nine divisions
                    ' therefore gets nine statements, and each fills one slot in every group.
                    SQLUPD = "UPDATE HENYFINP1 SET "

                    ' NENDO is set to the value it already has. This gives the SET list a fixed
                    ' first item, so every later piece can start with a comma whichever DIV
                    ' matched. For an unmapped DIV it is the only assignment and leaves the row
                    ' unchanged.
                    SQLUPD = SQLUPD & " NENDO =  " & "'" & dc("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' For DIV 1 to 9, exactly one test in each block matches. The row then adds
                    ' one assignment per group, eleven in all, after the NENDO item.
                    If dc("tb2_DIV") = 1 Then
                        ' H0010 is written as a quoted text literal with doubled quotes. Every
                        ' other source column below is written unquoted.
                        SQLUPD = SQLUPD & ",H101001 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' These tests are separate If blocks rather than ElseIf, so every row
                    ' evaluates all of them. The value of DIV decides which one, if any, adds
                    ' text. The outer WHERE keeps NULL DIV values out, so these comparisons always
                    ' see a number.
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101002 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' Example: DIV 3 with H0010 holding ab'c appends ",H101003 =  'ab''c'". The
                    ' apostrophe is doubled so the literal stays closed.
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101003 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101004 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101005 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101006 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101007 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101008 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101009 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If

                    ' These values are pasted without quotes, so each must render as a numeric
                    ' literal. A DBNull renders as an empty string, which leaves nothing after "="
                    ' and makes the statement fail.
                    If dc("tb2_DIV") = 1 Then
                        ' Example: DIV 1 with H0011 = 250 appends ",H101101 =  250".
                        SQLUPD = SQLUPD & ",H101101 =  " & dc("tb2_H0011").ToString
                    End If
                    ' Example: DIV 2 with H0011 = 0 appends ",H101102 =  0". Zero is written like
                    ' any other value, not skipped.
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101102 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101103 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101104 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101105 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101106 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101107 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101108 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101109 =  " & dc("tb2_H0011").ToString
                    End If

                    ' Same division-to-slot mapping as the block above, with source H0012 going to
                    ' the H1012 slots.
                    If dc("tb2_DIV") = 1 Then
                        ' Example: DIV 1 with H0012 = 12 appends ",H101201 =  12". The digits come
                        ' straight from ToString, so a fractional value is written with the
                        ' current culture's decimal separator.
                        SQLUPD = SQLUPD & ",H101201 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101202 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101203 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101204 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101205 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101206 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101207 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101208 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101209 =  " & dc("tb2_H0012").ToString
                    End If

                    ' H0013 fills the H1013 slots. For example, DIV 4 appends ",H101304 =  "
                    ' followed by the H0013 value.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101301 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101302 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101303 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101304 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101305 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101306 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101307 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101308 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101309 =  " & dc("tb2_H0013").ToString
                    End If

                    ' H0014 fills the H1014 slots. A DIV 16 row runs through all nine tests in
                    ' this block without a match and adds nothing here.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101401 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101402 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101403 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101404 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101405 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101406 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101407 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101408 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101409 =  " & dc("tb2_H0014").ToString
                    End If

                    ' H0015 fills the H1015 slots. For example, DIV 2 writes H101502.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101501 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101502 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101503 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101504 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101505 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101506 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101507 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101508 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101509 =  " & dc("tb2_H0015").ToString
                    End If

                    ' H0016 fills the H1016 slots. For example, DIV 6 writes H101606.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101601 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101602 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101603 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101604 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101605 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101606 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101607 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101608 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101609 =  " & dc("tb2_H0016").ToString
                    End If

                    ' H0017 fills the H1017 slots. For example, DIV 8 writes H101708.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101701 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101702 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101703 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101704 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101705 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101706 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101707 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101708 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101709 =  " & dc("tb2_H0017").ToString
                    End If

                    ' H0018 fills the H1018 slots. For example, DIV 9 writes H101809.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101801 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101802 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101803 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101804 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101805 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101806 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101807 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101808 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101809 =  " & dc("tb2_H0018").ToString
                    End If

                    ' H0019 fills the H1019 slots and ends the H0010 to H0019 run. For example,
                    ' DIV 3 writes H101903.
                    If dc("tb2_DIV") = 1 Then
                        SQLUPD = SQLUPD & ",H101901 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H101902 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H101903 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H101904 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H101905 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H101906 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H101907 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H101908 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H101909 =  " & dc("tb2_H0019").ToString
                    End If

                    ' H0161 is the only source outside the H0010 to H0019 run. DIV 5 writes it to
                    ' H116105.
                    If dc("tb2_DIV") = 1 Then
                        ' After this block, a DIV 1 to 9 row carries eleven assignments beyond
                        ' NENDO: one quoted text value from H0010 and ten unquoted values.
                        SQLUPD = SQLUPD & ",H116101 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 2 Then
                        SQLUPD = SQLUPD & ",H116102 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 3 Then
                        SQLUPD = SQLUPD & ",H116103 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 4 Then
                        SQLUPD = SQLUPD & ",H116104 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 5 Then
                        SQLUPD = SQLUPD & ",H116105 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 6 Then
                        SQLUPD = SQLUPD & ",H116106 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 7 Then
                        SQLUPD = SQLUPD & ",H116107 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 8 Then
                        SQLUPD = SQLUPD & ",H116108 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 9 Then
                        SQLUPD = SQLUPD & ",H116109 =  " & dc("tb2_H0161").ToString
                    End If

                    ' Second set: the slot number is DIV minus 15. DIV 16 writes H201001 and DIV
                    ' 24 writes H201009, each holding the quoted text from H0010.
                    If dc("tb2_DIV") = 16 Then
                        ' For DIV 16 to 24, none of the first-set tests above matched. Each of
                        ' these rows therefore adds only the eleven second-set assignments.
                        SQLUPD = SQLUPD & ",H201001 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' DIV 17 writes H201002, since 17 - 15 = 2. The H0010 text is quoted, with
                    ' apostrophes doubled, just as in the first set.
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201002 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201003 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201004 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201005 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201006 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201007 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201008 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201009 =  " & "'" & dc("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If

                    ' Example: DIV 19 with H0011 = 80 appends ",H201104 =  80", since 19 - 15 = 4.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201101 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201102 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201103 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201104 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201105 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201106 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201107 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201108 =  " & dc("tb2_H0011").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201109 =  " & dc("tb2_H0011").ToString
                    End If

                    ' H0012 fills the H2012 slots. For example, DIV 24 writes H201209, since 24 -
                    ' 15 = 9.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201201 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201202 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201203 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201204 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201205 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201206 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201207 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201208 =  " & dc("tb2_H0012").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201209 =  " & dc("tb2_H0012").ToString
                    End If

                    ' H0013 fills the H2013 slots. For example, DIV 16 writes H201301.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201301 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201302 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201303 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201304 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201305 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201306 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201307 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201308 =  " & dc("tb2_H0013").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201309 =  " & dc("tb2_H0013").ToString
                    End If

                    ' Example: DIV 19 writes H0014 to H201404.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201401 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201402 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201403 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201404 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201405 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201406 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201407 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201408 =  " & dc("tb2_H0014").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201409 =  " & dc("tb2_H0014").ToString
                    End If

                    ' H0015 fills the H2015 slots. For example, DIV 20 writes H201505.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201501 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201502 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201503 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201504 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201505 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201506 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201507 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201508 =  " & dc("tb2_H0015").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201509 =  " & dc("tb2_H0015").ToString
                    End If

                    ' H0016 fills the H2016 slots. For example, DIV 22 writes H201607.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201601 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201602 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201603 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201604 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201605 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201606 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201607 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201608 =  " & dc("tb2_H0016").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201609 =  " & dc("tb2_H0016").ToString
                    End If

                    ' H0017 fills the H2017 slots. For example, DIV 18 writes H201703.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201701 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201702 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201703 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201704 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201705 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201706 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201707 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201708 =  " & dc("tb2_H0017").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201709 =  " & dc("tb2_H0017").ToString
                    End If

                    ' H0018 fills the H2018 slots. For example, DIV 23 writes H201808.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201801 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201802 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201803 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201804 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201805 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201806 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201807 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201808 =  " & dc("tb2_H0018").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201809 =  " & dc("tb2_H0018").ToString
                    End If

                    ' H0019 fills the H2019 slots. For example, DIV 17 writes H201902.
                    If dc("tb2_DIV") = 16 Then
                        SQLUPD = SQLUPD & ",H201901 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H201902 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H201903 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H201904 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H201905 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H201906 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H201907 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H201908 =  " & dc("tb2_H0019").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H201909 =  " & dc("tb2_H0019").ToString
                    End If

                    ' H0161 feeds the H2161 slots. DIV 21 writes it to H216106.
                    If dc("tb2_DIV") = 16 Then
                        ' After this block, a DIV 16 to 24 row carries its eleven second-set
                        ' assignments. A row with DIV 10 to 15 or 25 to 30 reaches this point with
                        ' only the NENDO item in its SET list.
                        SQLUPD = SQLUPD & ",H216101 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 17 Then
                        SQLUPD = SQLUPD & ",H216102 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 18 Then
                        SQLUPD = SQLUPD & ",H216103 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 19 Then
                        SQLUPD = SQLUPD & ",H216104 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 20 Then
                        SQLUPD = SQLUPD & ",H216105 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 21 Then
                        SQLUPD = SQLUPD & ",H216106 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 22 Then
                        SQLUPD = SQLUPD & ",H216107 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 23 Then
                        SQLUPD = SQLUPD & ",H216108 =  " & dc("tb2_H0161").ToString
                    End If
                    If dc("tb2_DIV") = 24 Then
                        SQLUPD = SQLUPD & ",H216109 =  " & dc("tb2_H0161").ToString
                    End If

                    ' The target row is identified by the tb1 side of the join. Every HENYFINP1
                    ' row carrying this NENDO, TCD and HCD receives the same assignments.
                    SQLUPD = SQLUPD & " where NENDO = '" & dc("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' TCD and HCD go in without quotes, so the stored values must render as
                    ' numeric literals.
                    SQLUPD = SQLUPD & " and TCD = " & dc("tb1_TCD")
                    ' Example: a row with HCD 3 ends the statement with " and HCD = 3;". The
                    ' semicolon closes the single UPDATE sent for this row.
                    SQLUPD = SQLUPD & " and HCD = " & dc("tb1_HCD") & ";"
                    ' Each statement runs as soon as it is built, before the next row is read.
                    ' Slots written for earlier divisions of the same key are not rewritten by
                    ' later rows, because each UPDATE names only its own slot columns.
                    db.ExecuteSql(SQLUPD, -1)

                Loop

            End If
            ' This is set only after every row has been read and its UPDATE run. A failure
            ' part-way through skips this line and leaves through the Catch.
            flag = True

        Catch ex As Exception
            ' The routine name is prefixed to the message so the failure can be traced to this
            ' routine. The original exception is kept as the inner exception.
            Throw New Exception("H091FS3 " & ex.Message, ex)
        Finally
            ' The reader is disposed on both the success path and the failure path.
            If dc IsNot Nothing Then dc.Dispose()
        End Try

        ' Control reaches this line only through the success path, so the value returned here is
        ' always True.
        Return flag

    End Function

End Class
