' Copies values from HENY092F21 rows into numbered slot columns of the matching HENYFINP32 rows,
' for the single NENDO and TCD held in gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H082FZS7 reads the inner join of
' the two tables through db.ExecuteSql2. For each joined row it builds one UPDATE and runs it
' through db.ExecuteSql, and that row's DIV decides which slot columns are written. QuoteText is
' the shared helper that turns a value into a quoted SQL text literal for both the select and the
' updates. The updates run while the select's reader is still open, and the reader is disposed
' only after the loop ends or an exception escapes.
Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Needs gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and db to be ready before the call. It returns True once every
    ''' joined row has been processed, and that includes the case where the join yields no rows at
    ''' all. Any exception is rethrown with the method name prefixed, so in the shown paths a caller
    ''' gets either True or an exception, never False.
    ''' </summary>
    Public Function H082FZS7() As Boolean

        ' Declared outside the Try so the Finally block can reach it. It stays Nothing if
        ' ExecuteSql2 throws before returning, which is why Finally tests for Nothing before
        ' disposing.
        Dim db_reader As OdbcDataReader = Nothing
        ' Starts False and is set to True only after the read loop completes. The Catch always
        ' rethrows, so this initial False is not what the method returns on any shown path.
        Dim rtn As Boolean = False

        ' Every selected column is aliased with its table prefix (tb1_ or tb2_), so columns of
        ' both tables can be read by unique names even where the bare names could clash, such as
        ' NENDO, TCD and HCD, which exist in both tables.
        Dim Sql As String = "select "
        Sql &= " tb1.NENDO as tb1_NENDO"
        Sql &= ",tb1.TCD as tb1_TCD"
        Sql &= ",tb1.HCD as tb1_HCD"
        ' The tb1 slot columns follow the pattern H30, a two-digit group, then a two-digit slot.
        ' The groups are 10 to 15 and 17 to 19, and the slots are 01 to 15, so the nine groups
        ' give 135 columns. For example, H301407 is group 14, slot 07.
        Sql &= ",tb1.H301001 as tb1_H301001"
        Sql &= ",tb1.H301002 as tb1_H301002"
        Sql &= ",tb1.H301003 as tb1_H301003"
        Sql &= ",tb1.H301004 as tb1_H301004"
        Sql &= ",tb1.H301005 as tb1_H301005"
        Sql &= ",tb1.H301006 as tb1_H301006"
        Sql &= ",tb1.H301007 as tb1_H301007"
        Sql &= ",tb1.H301008 as tb1_H301008"
        Sql &= ",tb1.H301009 as tb1_H301009"
        Sql &= ",tb1.H301010 as tb1_H301010"
        Sql &= ",tb1.H301011 as tb1_H301011"
        Sql &= ",tb1.H301012 as tb1_H301012"
        Sql &= ",tb1.H301013 as tb1_H301013"
        Sql &= ",tb1.H301014 as tb1_H301014"
        Sql &= ",tb1.H301015 as tb1_H301015"
        Sql &= ",tb1.H301101 as tb1_H301101"
        Sql &= ",tb1.H301102 as tb1_H301102"
        Sql &= ",tb1.H301103 as tb1_H301103"
        Sql &= ",tb1.H301104 as tb1_H301104"
        Sql &= ",tb1.H301105 as tb1_H301105"
        Sql &= ",tb1.H301106 as tb1_H301106"
        Sql &= ",tb1.H301107 as tb1_H301107"
        Sql &= ",tb1.H301108 as tb1_H301108"
        Sql &= ",tb1.H301109 as tb1_H301109"
        Sql &= ",tb1.H301110 as tb1_H301110"
        Sql &= ",tb1.H301111 as tb1_H301111"
        Sql &= ",tb1.H301112 as tb1_H301112"
        Sql &= ",tb1.H301113 as tb1_H301113"
        Sql &= ",tb1.H301114 as tb1_H301114"
        Sql &= ",tb1.H301115 as tb1_H301115"
        Sql &= ",tb1.H301201 as tb1_H301201"
        Sql &= ",tb1.H301202 as tb1_H301202"
        Sql &= ",tb1.H301203 as tb1_H301203"
        Sql &= ",tb1.H301204 as tb1_H301204"
        Sql &= ",tb1.H301205 as tb1_H301205"
        Sql &= ",tb1.H301206 as tb1_H301206"
        Sql &= ",tb1.H301207 as tb1_H301207"
        Sql &= ",tb1.H301208 as tb1_H301208"
        Sql &= ",tb1.H301209 as tb1_H301209"
        Sql &= ",tb1.H301210 as tb1_H301210"
        Sql &= ",tb1.H301211 as tb1_H301211"
        Sql &= ",tb1.H301212 as tb1_H301212"
        Sql &= ",tb1.H301213 as tb1_H301213"
        Sql &= ",tb1.H301214 as tb1_H301214"
        Sql &= ",tb1.H301215 as tb1_H301215"
        Sql &= ",tb1.H301301 as tb1_H301301"
        Sql &= ",tb1.H301302 as tb1_H301302"
        Sql &= ",tb1.H301303 as tb1_H301303"
        Sql &= ",tb1.H301304 as tb1_H301304"
        Sql &= ",tb1.H301305 as tb1_H301305"
        Sql &= ",tb1.H301306 as tb1_H301306"
        Sql &= ",tb1.H301307 as tb1_H301307"
        Sql &= ",tb1.H301308 as tb1_H301308"
        Sql &= ",tb1.H301309 as tb1_H301309"
        Sql &= ",tb1.H301310 as tb1_H301310"
        Sql &= ",tb1.H301311 as tb1_H301311"
        Sql &= ",tb1.H301312 as tb1_H301312"
        Sql &= ",tb1.H301313 as tb1_H301313"
        Sql &= ",tb1.H301314 as tb1_H301314"
        Sql &= ",tb1.H301315 as tb1_H301315"
        Sql &= ",tb1.H301401 as tb1_H301401"
        Sql &= ",tb1.H301402 as tb1_H301402"
        Sql &= ",tb1.H301403 as tb1_H301403"
        Sql &= ",tb1.H301404 as tb1_H301404"
        Sql &= ",tb1.H301405 as tb1_H301405"
        Sql &= ",tb1.H301406 as tb1_H301406"
        Sql &= ",tb1.H301407 as tb1_H301407"
        Sql &= ",tb1.H301408 as tb1_H301408"
        Sql &= ",tb1.H301409 as tb1_H301409"
        Sql &= ",tb1.H301410 as tb1_H301410"
        Sql &= ",tb1.H301411 as tb1_H301411"
        Sql &= ",tb1.H301412 as tb1_H301412"
        Sql &= ",tb1.H301413 as tb1_H301413"
        Sql &= ",tb1.H301414 as tb1_H301414"
        Sql &= ",tb1.H301415 as tb1_H301415"
        Sql &= ",tb1.H301501 as tb1_H301501"
        Sql &= ",tb1.H301502 as tb1_H301502"
        Sql &= ",tb1.H301503 as tb1_H301503"
        Sql &= ",tb1.H301504 as tb1_H301504"
        Sql &= ",tb1.H301505 as tb1_H301505"
        Sql &= ",tb1.H301506 as tb1_H301506"
        Sql &= ",tb1.H301507 as tb1_H301507"
        Sql &= ",tb1.H301508 as tb1_H301508"
        Sql &= ",tb1.H301509 as tb1_H301509"
        Sql &= ",tb1.H301510 as tb1_H301510"
        Sql &= ",tb1.H301511 as tb1_H301511"
        Sql &= ",tb1.H301512 as tb1_H301512"
        Sql &= ",tb1.H301513 as tb1_H301513"
        Sql &= ",tb1.H301514 as tb1_H301514"
        Sql &= ",tb1.H301515 as tb1_H301515"
        Sql &= ",tb1.H301701 as tb1_H301701"
        Sql &= ",tb1.H301702 as tb1_H301702"
        Sql &= ",tb1.H301703 as tb1_H301703"
        Sql &= ",tb1.H301704 as tb1_H301704"
        Sql &= ",tb1.H301705 as tb1_H301705"
        Sql &= ",tb1.H301706 as tb1_H301706"
        Sql &= ",tb1.H301707 as tb1_H301707"
        Sql &= ",tb1.H301708 as tb1_H301708"
        Sql &= ",tb1.H301709 as tb1_H301709"
        Sql &= ",tb1.H301710 as tb1_H301710"
        Sql &= ",tb1.H301711 as tb1_H301711"
        Sql &= ",tb1.H301712 as tb1_H301712"
        Sql &= ",tb1.H301713 as tb1_H301713"
        Sql &= ",tb1.H301714 as tb1_H301714"
        Sql &= ",tb1.H301715 as tb1_H301715"
        Sql &= ",tb1.H301801 as tb1_H301801"
        Sql &= ",tb1.H301802 as tb1_H301802"
        Sql &= ",tb1.H301803 as tb1_H301803"
        Sql &= ",tb1.H301804 as tb1_H301804"
        Sql &= ",tb1.H301805 as tb1_H301805"
        Sql &= ",tb1.H301806 as tb1_H301806"
        Sql &= ",tb1.H301807 as tb1_H301807"
        Sql &= ",tb1.H301808 as tb1_H301808"
        Sql &= ",tb1.H301809 as tb1_H301809"
        Sql &= ",tb1.H301810 as tb1_H301810"
        Sql &= ",tb1.H301811 as tb1_H301811"
        Sql &= ",tb1.H301812 as tb1_H301812"
        Sql &= ",tb1.H301813 as tb1_H301813"
        Sql &= ",tb1.H301814 as tb1_H301814"
        Sql &= ",tb1.H301815 as tb1_H301815"
        Sql &= ",tb1.H301901 as tb1_H301901"
        Sql &= ",tb1.H301902 as tb1_H301902"
        Sql &= ",tb1.H301903 as tb1_H301903"
        Sql &= ",tb1.H301904 as tb1_H301904"
        Sql &= ",tb1.H301905 as tb1_H301905"
        Sql &= ",tb1.H301906 as tb1_H301906"
        Sql &= ",tb1.H301907 as tb1_H301907"
        Sql &= ",tb1.H301908 as tb1_H301908"
        Sql &= ",tb1.H301909 as tb1_H301909"
        Sql &= ",tb1.H301910 as tb1_H301910"
        Sql &= ",tb1.H301911 as tb1_H301911"
        Sql &= ",tb1.H301912 as tb1_H301912"
        Sql &= ",tb1.H301913 as tb1_H301913"
        Sql &= ",tb1.H301914 as tb1_H301914"
        Sql &= ",tb1.H301915 as tb1_H301915"
        ' tb2 supplies DIV, which selects the slot, and nine value columns: H0010 to H0015 and
        ' H0017 to H0019. Each value column feeds the tb1 group with the same last two digits, and
        ' there is no H0016 and no group 16 on either side.
        Sql &= ",tb2.DIV as tb2_DIV"
        Sql &= ",tb2.H0010 as tb2_H0010"
        Sql &= ",tb2.H0011 as tb2_H0011"
        Sql &= ",tb2.H0012 as tb2_H0012"
        Sql &= ",tb2.H0013 as tb2_H0013"
        Sql &= ",tb2.H0014 as tb2_H0014"
        Sql &= ",tb2.H0015 as tb2_H0015"
        Sql &= ",tb2.H0017 as tb2_H0017"
        Sql &= ",tb2.H0018 as tb2_H0018"
        Sql &= ",tb2.H0019 as tb2_H0019"
        ' HENYFINP32 is both the source of the key read here and the table the loop later updates,
        ' under its bare name rather than the tb1 alias.
        Sql &= " from HENYFINP32 as tb1"
        ' The inner join matches on the full three-part key NENDO, TCD and HCD. A HENYFINP32 row
        ' with no HENY092F21 partner in the DIV range yields no joined row and is left untouched.
        ' Several tb2 rows with the same key but different DIV values each yield their own joined
        ' row, so one tb1 row can receive several updates, each filling a different slot.
        Sql &= " inner join HENY092F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' The range 31 to 45 is exactly the fifteen slots: slot = DIV - 30, so DIV 31 gives slot
        ' 01 and DIV 45 gives slot 15. Because no other DIV value reaches the loop, each If chain
        ' below needs no fallback branch.
        Sql &= " where tb2.DIV between 31 and 45"
        ' NENDO is compared as a quoted literal built by QuoteText, while TCD is concatenated from
        ' its ToString text without quotes. Ordering by DIV makes the updates for a given key run
        ' in ascending slot order.
        Sql &= " and tb1.NENDO = " & QuoteText(gﾈﾝﾄﾞ) & " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' The returned OdbcDataReader stays open for the whole loop below, and it is the only
            ' source of the keys and values used to build each update.
            db_reader = db.ExecuteSql2(Sql, -1)
            ' With no joined rows, no update is issued, and execution falls straight through to
            ' setting rtn to True.
            If db_reader.HasRows = True Then
                ' Each Read moves to one joined row. One complete UPDATE is built and executed for
                ' that row before the next Read, so the number of updates equals the number of
                ' joined rows.
                While db_reader.Read()
                    ' SqlSub is declared inside the loop, so each row starts from a fresh
                    ' statement and no assignments carry over from the previous row.
                    Dim SqlSub As String = "UPDATE HENYFINP32 SET "
                    ' NENDO is set to the value the where clause already matches on, so this
                    ' assignment changes nothing. It gives the SET list a first item, which lets
                    ' every slot assignment below begin with a comma. For example, the statement
                    ' so far reads SET NENDO = 'n', and the next piece appends ,H301005 = ...
                    SqlSub += " NENDO =  " & QuoteText(db_reader("tb1_NENDO"))

                    ' Each run of fifteen Ifs tests DIV against 31 through 45, and exactly one
                    ' test matches. That test appends the single assignment for the column whose
                    ' slot is DIV - 30 written with two digits. For DIV 33 the slot is 03, so this
                    ' group writes H301003 from H0010. The boxed reader value is compared to an
                    ' integer through Visual Basic's late-bound Object comparison.
                    If db_reader("tb2_DIV") = 31 Then
                        ' H0010 is the only value wrapped by QuoteText, so it becomes a quoted
                        ' text literal with any apostrophes doubled. The other eight groups append
                        ' the raw ToString output of their value without quotes.
                        SqlSub += ",H301001 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301002 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301003 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301004 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301005 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301006 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301007 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301008 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301009 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301010 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301011 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301012 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301013 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301014 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301015 =  " & QuoteText(db_reader("tb2_H0010"))
                    End If


                    ' Group 11 uses the same slot mapping: H0011 goes unquoted into H3011 plus the
                    ' slot. For DIV 40 (slot 10) this appends ",H301110 =  " followed by the H0011
                    ' value as text.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301101 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301102 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301103 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301104 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301105 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301106 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301107 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301108 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301109 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301110 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301111 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301112 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301113 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301114 =  " + db_reader("tb2_H0011").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301115 =  " + db_reader("tb2_H0011").ToString
                    End If

                    ' Group 12 copies H0012 into H3012 plus the slot. For DIV 45 (slot 15) the
                    ' column is H301215, the last column of this group.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301201 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301202 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301203 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301204 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301205 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301206 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301207 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301208 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301209 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301210 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301211 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301212 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301213 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301214 =  " + db_reader("tb2_H0012").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301215 =  " + db_reader("tb2_H0012").ToString
                    End If

                    ' Group 13 copies H0013 into H3013 plus the slot. For DIV 31 (slot 01) the
                    ' column is H301301, the first column of this group.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301301 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301302 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301303 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301304 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301305 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301306 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301307 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301308 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301309 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301310 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301311 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301312 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301313 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301314 =  " + db_reader("tb2_H0013").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301315 =  " + db_reader("tb2_H0013").ToString
                    End If

                    ' Group 14 copies H0014 into H3014 plus the slot, with the same fifteen-way
                    ' DIV test, so exactly one of these columns is written per row.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301401 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301402 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301403 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301404 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301405 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301406 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301407 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301408 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301409 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301410 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301411 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301412 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301413 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301414 =  " + db_reader("tb2_H0014").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301415 =  " + db_reader("tb2_H0014").ToString
                    End If

                    ' Group 15 copies H0015 into H3015 plus the slot. After this group the
                    ' numbering jumps straight to 17 on both sides, so nothing is written for a
                    ' group 16.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301501 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301502 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301503 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301504 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301505 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301506 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301507 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301508 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301509 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301510 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301511 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301512 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301513 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301514 =  " + db_reader("tb2_H0015").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301515 =  " + db_reader("tb2_H0015").ToString
                    End If

                    ' Group 17 pairs H0017 with H3017 plus the slot. For DIV 38 (slot 08) the
                    ' column is H301708.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301701 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301702 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301703 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301704 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301705 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301706 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301707 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301708 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301709 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301710 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301711 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301712 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301713 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301714 =  " + db_reader("tb2_H0017").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301715 =  " + db_reader("tb2_H0017").ToString
                    End If


                    ' Group 18 pairs H0018 with H3018 plus the slot. For DIV 36 (slot 06) the
                    ' column is H301806.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301801 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301802 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301803 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301804 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301805 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301806 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301807 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301808 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301809 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301810 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301811 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301812 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301813 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301814 =  " + db_reader("tb2_H0018").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301815 =  " + db_reader("tb2_H0018").ToString
                    End If

                    ' Group 19 is the last of the nine. After it, the SET list for any row holds
                    ' exactly ten items: NENDO plus one column per group. For DIV 35 those are
                    ' H301005, H301105, H301205, H301305, H301405, H301505, H301705, H301805 and
                    ' H301905.
                    If db_reader("tb2_DIV") = 31 Then
                        SqlSub += ",H301901 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 32 Then
                        SqlSub += ",H301902 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 33 Then
                        SqlSub += ",H301903 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 34 Then
                        SqlSub += ",H301904 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 35 Then
                        SqlSub += ",H301905 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 36 Then
                        SqlSub += ",H301906 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 37 Then
                        SqlSub += ",H301907 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 38 Then
                        SqlSub += ",H301908 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 39 Then
                        SqlSub += ",H301909 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 40 Then
                        SqlSub += ",H301910 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 41 Then
                        SqlSub += ",H301911 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 42 Then
                        SqlSub += ",H301912 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 43 Then
                        SqlSub += ",H301913 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 44 Then
                        SqlSub += ",H301914 =  " + db_reader("tb2_H0019").ToString
                    End If
                    If db_reader("tb2_DIV") = 45 Then
                        SqlSub += ",H301915 =  " + db_reader("tb2_H0019").ToString
                    End If

                    ' The where clause uses the key of the joined row just read, so each statement
                    ' targets only the HENYFINP32 row that the joined row came from. As in the
                    ' select, NENDO is quoted through QuoteText, while TCD and HCD are inserted as
                    ' their unquoted text.
                    SqlSub += " where NENDO = " & QuoteText(db_reader("tb1_NENDO")) & " and TCD = " & db_reader("tb1_TCD") & " and HCD = " & db_reader("tb1_HCD") & ";"


                    ' Runs while db_reader is still open on the select. If it throws, the loop
                    ' stops and the exception goes to the Catch. The shown code opens no
                    ' transaction, so updates already executed for earlier rows are not undone by
                    ' this method.
                    db.ExecuteSql(SqlSub, -1)
                End While
            End If

            ' Reached only when every row's update has run without an exception, or when there
            ' were no rows to process.
            rtn = True

        Catch ex As Exception
            ' Keeps the original exception as InnerException, so its stack trace is preserved, and
            ' prefixes the method name to the message so a caller can tell which step failed.
            Throw New Exception("H082FZS7 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure. The Nothing check covers the case where
            ' ExecuteSql2 threw before any reader was assigned.
            If db_reader IsNot Nothing Then
                db_reader.Dispose()
            End If

        End Try

        ' This line is reached only on the success path, so the value returned here is True.
        Return rtn
    End Function

    ''' <summary>
    ''' Builds a SQL string literal: it converts the value with Convert.ToString, doubles each
    ''' apostrophe inside it, and wraps the result in single quotes. For example, ab'c becomes
    ''' 'ab''c'. Because it takes Object, it accepts a reader column or a variable directly, with no
    ''' cast at the call site.
    ''' </summary>
    Private Shared Function QuoteText(ByVal value As Object) As String
        ' The Replace runs before the outer quotes are added, so only apostrophes that belong to
        ' the value are doubled and the enclosing delimiters stay single.
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

End Class
