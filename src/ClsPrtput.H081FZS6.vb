' Copies per-slot figures from HENY092F11 into the numbered slot columns of HENYFINP22 for one
' NENDO and TCD, all inside a single function. A SELECT joins the two tables on NENDO, TCD and
' HCD, keeps only tb2 rows whose DIV lies from 16 to 30, and sorts them by DIV. Each joined row
' then drives one UPDATE of the matching HENYFINP22 row. DIV picks a two-digit slot suffix (DIV
' minus 15), and eleven tb2 values land in the eleven column families that carry that suffix. The
' key values come from gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ at the moment the query is built.
Imports System.Data.SqlClient
Imports System.Data.Odbc

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Returns True once every joined row has been turned into an UPDATE and passed to ExecuteSql,
    ''' and also when the join yields no rows at all. Any failure is rethrown as a new Exception
    ''' whose message starts with the function name. A caller therefore never sees False from this
    ''' function: it either gets True or an exception.
    ''' </summary>
    Public Function H081FZS6() As Boolean
        ' Declared outside the Try so the Finally block can reach it and dispose it. It stays
        ' Nothing if ExecuteSql2 throws before returning, which is why Finally checks for Nothing
        ' first.
        Dim rd As OdbcDataReader = Nothing
        ' Starts False and is set to True only after the read loop finishes. Because the Catch
        ' block always throws, this False value is never actually returned.
        Dim rtn As Boolean = False

        ' The SELECT is built by plain concatenation, one column per statement. Each column's
        ' alias is tb1_ or tb2_ plus the column name, and that alias is the exact name the loop
        ' below must pass to rd(...).
        Dim SqlSTRx As String
        '合成支出面の集計
        SqlSTRx = "select "
        ' The key columns NENDO, TCD and HCD come back as tb1_NENDO, tb1_TCD and tb1_HCD. They are
        ' the values the UPDATE's WHERE clause copies, so each update addresses exactly the
        ' HENYFINP22 row that matched the join.
        SqlSTRx = SqlSTRx & " tb1.NENDO as tb1_NENDO"
        SqlSTRx = SqlSTRx & ",tb1.TCD as tb1_TCD"
        ' With NENDO and TCD fixed by the WHERE clause, HCD is what tells apart the HENYFINP22
        ' rows that one run can update.
        SqlSTRx = SqlSTRx & ",tb1.HCD as tb1_HCD"
        ' The H2010xx through H2019xx families follow, fifteen columns each with suffixes 01 to
        ' 15. A suffix is the slot the update writes for DIV equal to that suffix plus 15: H201001
        ' pairs with DIV 16 and H201015 with DIV 30.
        SqlSTRx = SqlSTRx & ",tb1.H201001 as tb1_H201001"
        SqlSTRx = SqlSTRx & ",tb1.H201002 as tb1_H201002"
        SqlSTRx = SqlSTRx & ",tb1.H201003 as tb1_H201003"
        SqlSTRx = SqlSTRx & ",tb1.H201004 as tb1_H201004"
        SqlSTRx = SqlSTRx & ",tb1.H201005 as tb1_H201005"
        SqlSTRx = SqlSTRx & ",tb1.H201006 as tb1_H201006"
        SqlSTRx = SqlSTRx & ",tb1.H201007 as tb1_H201007"
        SqlSTRx = SqlSTRx & ",tb1.H201008 as tb1_H201008"
        SqlSTRx = SqlSTRx & ",tb1.H201009 as tb1_H201009"
        SqlSTRx = SqlSTRx & ",tb1.H201010 as tb1_H201010"
        SqlSTRx = SqlSTRx & ",tb1.H201011 as tb1_H201011"
        SqlSTRx = SqlSTRx & ",tb1.H201012 as tb1_H201012"
        SqlSTRx = SqlSTRx & ",tb1.H201013 as tb1_H201013"
        SqlSTRx = SqlSTRx & ",tb1.H201014 as tb1_H201014"
        SqlSTRx = SqlSTRx & ",tb1.H201015 as tb1_H201015"
        ' The H2011xx family is the target for tb2.H0011 in the update loop. The same 01 to 15
        ' suffix order repeats here and in every family after it.
        SqlSTRx = SqlSTRx & ",tb1.H201101 as tb1_H201101"
        SqlSTRx = SqlSTRx & ",tb1.H201102 as tb1_H201102"
        SqlSTRx = SqlSTRx & ",tb1.H201103 as tb1_H201103"
        SqlSTRx = SqlSTRx & ",tb1.H201104 as tb1_H201104"
        SqlSTRx = SqlSTRx & ",tb1.H201105 as tb1_H201105"
        SqlSTRx = SqlSTRx & ",tb1.H201106 as tb1_H201106"
        SqlSTRx = SqlSTRx & ",tb1.H201107 as tb1_H201107"
        SqlSTRx = SqlSTRx & ",tb1.H201108 as tb1_H201108"
        SqlSTRx = SqlSTRx & ",tb1.H201109 as tb1_H201109"
        SqlSTRx = SqlSTRx & ",tb1.H201110 as tb1_H201110"
        SqlSTRx = SqlSTRx & ",tb1.H201111 as tb1_H201111"
        SqlSTRx = SqlSTRx & ",tb1.H201112 as tb1_H201112"
        SqlSTRx = SqlSTRx & ",tb1.H201113 as tb1_H201113"
        SqlSTRx = SqlSTRx & ",tb1.H201114 as tb1_H201114"
        SqlSTRx = SqlSTRx & ",tb1.H201115 as tb1_H201115"
        SqlSTRx = SqlSTRx & ",tb1.H201201 as tb1_H201201"
        SqlSTRx = SqlSTRx & ",tb1.H201202 as tb1_H201202"
        SqlSTRx = SqlSTRx & ",tb1.H201203 as tb1_H201203"
        SqlSTRx = SqlSTRx & ",tb1.H201204 as tb1_H201204"
        SqlSTRx = SqlSTRx & ",tb1.H201205 as tb1_H201205"
        SqlSTRx = SqlSTRx & ",tb1.H201206 as tb1_H201206"
        SqlSTRx = SqlSTRx & ",tb1.H201207 as tb1_H201207"
        SqlSTRx = SqlSTRx & ",tb1.H201208 as tb1_H201208"
        SqlSTRx = SqlSTRx & ",tb1.H201209 as tb1_H201209"
        SqlSTRx = SqlSTRx & ",tb1.H201210 as tb1_H201210"
        SqlSTRx = SqlSTRx & ",tb1.H201211 as tb1_H201211"
        SqlSTRx = SqlSTRx & ",tb1.H201212 as tb1_H201212"
        SqlSTRx = SqlSTRx & ",tb1.H201213 as tb1_H201213"
        SqlSTRx = SqlSTRx & ",tb1.H201214 as tb1_H201214"
        SqlSTRx = SqlSTRx & ",tb1.H201215 as tb1_H201215"
        ' The H2013xx family is filled from tb2.H0013. Its fifteen columns are listed in the same
        ' suffix order as the families before it.
        SqlSTRx = SqlSTRx & ",tb1.H201301 as tb1_H201301"
        SqlSTRx = SqlSTRx & ",tb1.H201302 as tb1_H201302"
        SqlSTRx = SqlSTRx & ",tb1.H201303 as tb1_H201303"
        SqlSTRx = SqlSTRx & ",tb1.H201304 as tb1_H201304"
        SqlSTRx = SqlSTRx & ",tb1.H201305 as tb1_H201305"
        SqlSTRx = SqlSTRx & ",tb1.H201306 as tb1_H201306"
        SqlSTRx = SqlSTRx & ",tb1.H201307 as tb1_H201307"
        SqlSTRx = SqlSTRx & ",tb1.H201308 as tb1_H201308"
        SqlSTRx = SqlSTRx & ",tb1.H201309 as tb1_H201309"
        SqlSTRx = SqlSTRx & ",tb1.H201310 as tb1_H201310"
        SqlSTRx = SqlSTRx & ",tb1.H201311 as tb1_H201311"
        SqlSTRx = SqlSTRx & ",tb1.H201312 as tb1_H201312"
        SqlSTRx = SqlSTRx & ",tb1.H201313 as tb1_H201313"
        SqlSTRx = SqlSTRx & ",tb1.H201314 as tb1_H201314"
        SqlSTRx = SqlSTRx & ",tb1.H201315 as tb1_H201315"
        SqlSTRx = SqlSTRx & ",tb1.H201401 as tb1_H201401"
        SqlSTRx = SqlSTRx & ",tb1.H201402 as tb1_H201402"
        SqlSTRx = SqlSTRx & ",tb1.H201403 as tb1_H201403"
        SqlSTRx = SqlSTRx & ",tb1.H201404 as tb1_H201404"
        SqlSTRx = SqlSTRx & ",tb1.H201405 as tb1_H201405"
        SqlSTRx = SqlSTRx & ",tb1.H201406 as tb1_H201406"
        SqlSTRx = SqlSTRx & ",tb1.H201407 as tb1_H201407"
        SqlSTRx = SqlSTRx & ",tb1.H201408 as tb1_H201408"
        SqlSTRx = SqlSTRx & ",tb1.H201409 as tb1_H201409"
        SqlSTRx = SqlSTRx & ",tb1.H201410 as tb1_H201410"
        SqlSTRx = SqlSTRx & ",tb1.H201411 as tb1_H201411"
        SqlSTRx = SqlSTRx & ",tb1.H201412 as tb1_H201412"
        SqlSTRx = SqlSTRx & ",tb1.H201413 as tb1_H201413"
        SqlSTRx = SqlSTRx & ",tb1.H201414 as tb1_H201414"
        SqlSTRx = SqlSTRx & ",tb1.H201415 as tb1_H201415"
        SqlSTRx = SqlSTRx & ",tb1.H201501 as tb1_H201501"
        SqlSTRx = SqlSTRx & ",tb1.H201502 as tb1_H201502"
        SqlSTRx = SqlSTRx & ",tb1.H201503 as tb1_H201503"
        SqlSTRx = SqlSTRx & ",tb1.H201504 as tb1_H201504"
        SqlSTRx = SqlSTRx & ",tb1.H201505 as tb1_H201505"
        SqlSTRx = SqlSTRx & ",tb1.H201506 as tb1_H201506"
        SqlSTRx = SqlSTRx & ",tb1.H201507 as tb1_H201507"
        SqlSTRx = SqlSTRx & ",tb1.H201508 as tb1_H201508"
        SqlSTRx = SqlSTRx & ",tb1.H201509 as tb1_H201509"
        SqlSTRx = SqlSTRx & ",tb1.H201510 as tb1_H201510"
        SqlSTRx = SqlSTRx & ",tb1.H201511 as tb1_H201511"
        SqlSTRx = SqlSTRx & ",tb1.H201512 as tb1_H201512"
        SqlSTRx = SqlSTRx & ",tb1.H201513 as tb1_H201513"
        SqlSTRx = SqlSTRx & ",tb1.H201514 as tb1_H201514"
        SqlSTRx = SqlSTRx & ",tb1.H201515 as tb1_H201515"
        SqlSTRx = SqlSTRx & ",tb1.H201601 as tb1_H201601"
        SqlSTRx = SqlSTRx & ",tb1.H201602 as tb1_H201602"
        SqlSTRx = SqlSTRx & ",tb1.H201603 as tb1_H201603"
        SqlSTRx = SqlSTRx & ",tb1.H201604 as tb1_H201604"
        SqlSTRx = SqlSTRx & ",tb1.H201605 as tb1_H201605"
        SqlSTRx = SqlSTRx & ",tb1.H201606 as tb1_H201606"
        SqlSTRx = SqlSTRx & ",tb1.H201607 as tb1_H201607"
        SqlSTRx = SqlSTRx & ",tb1.H201608 as tb1_H201608"
        SqlSTRx = SqlSTRx & ",tb1.H201609 as tb1_H201609"
        SqlSTRx = SqlSTRx & ",tb1.H201610 as tb1_H201610"
        SqlSTRx = SqlSTRx & ",tb1.H201611 as tb1_H201611"
        SqlSTRx = SqlSTRx & ",tb1.H201612 as tb1_H201612"
        SqlSTRx = SqlSTRx & ",tb1.H201613 as tb1_H201613"
        SqlSTRx = SqlSTRx & ",tb1.H201614 as tb1_H201614"
        SqlSTRx = SqlSTRx & ",tb1.H201615 as tb1_H201615"
        ' The H2017xx family is filled from tb2.H0017, keeping the same 01 to 15 suffix order.
        SqlSTRx = SqlSTRx & ",tb1.H201701 as tb1_H201701"
        SqlSTRx = SqlSTRx & ",tb1.H201702 as tb1_H201702"
        SqlSTRx = SqlSTRx & ",tb1.H201703 as tb1_H201703"
        SqlSTRx = SqlSTRx & ",tb1.H201704 as tb1_H201704"
        SqlSTRx = SqlSTRx & ",tb1.H201705 as tb1_H201705"
        SqlSTRx = SqlSTRx & ",tb1.H201706 as tb1_H201706"
        SqlSTRx = SqlSTRx & ",tb1.H201707 as tb1_H201707"
        SqlSTRx = SqlSTRx & ",tb1.H201708 as tb1_H201708"
        SqlSTRx = SqlSTRx & ",tb1.H201709 as tb1_H201709"
        SqlSTRx = SqlSTRx & ",tb1.H201710 as tb1_H201710"
        SqlSTRx = SqlSTRx & ",tb1.H201711 as tb1_H201711"
        SqlSTRx = SqlSTRx & ",tb1.H201712 as tb1_H201712"
        SqlSTRx = SqlSTRx & ",tb1.H201713 as tb1_H201713"
        SqlSTRx = SqlSTRx & ",tb1.H201714 as tb1_H201714"
        SqlSTRx = SqlSTRx & ",tb1.H201715 as tb1_H201715"
        SqlSTRx = SqlSTRx & ",tb1.H201801 as tb1_H201801"
        SqlSTRx = SqlSTRx & ",tb1.H201802 as tb1_H201802"
        SqlSTRx = SqlSTRx & ",tb1.H201803 as tb1_H201803"
        SqlSTRx = SqlSTRx & ",tb1.H201804 as tb1_H201804"
        SqlSTRx = SqlSTRx & ",tb1.H201805 as tb1_H201805"
        SqlSTRx = SqlSTRx & ",tb1.H201806 as tb1_H201806"
        SqlSTRx = SqlSTRx & ",tb1.H201807 as tb1_H201807"
        SqlSTRx = SqlSTRx & ",tb1.H201808 as tb1_H201808"
        SqlSTRx = SqlSTRx & ",tb1.H201809 as tb1_H201809"
        SqlSTRx = SqlSTRx & ",tb1.H201810 as tb1_H201810"
        SqlSTRx = SqlSTRx & ",tb1.H201811 as tb1_H201811"
        SqlSTRx = SqlSTRx & ",tb1.H201812 as tb1_H201812"
        SqlSTRx = SqlSTRx & ",tb1.H201813 as tb1_H201813"
        SqlSTRx = SqlSTRx & ",tb1.H201814 as tb1_H201814"
        SqlSTRx = SqlSTRx & ",tb1.H201815 as tb1_H201815"
        SqlSTRx = SqlSTRx & ",tb1.H201901 as tb1_H201901"
        SqlSTRx = SqlSTRx & ",tb1.H201902 as tb1_H201902"
        SqlSTRx = SqlSTRx & ",tb1.H201903 as tb1_H201903"
        SqlSTRx = SqlSTRx & ",tb1.H201904 as tb1_H201904"
        SqlSTRx = SqlSTRx & ",tb1.H201905 as tb1_H201905"
        SqlSTRx = SqlSTRx & ",tb1.H201906 as tb1_H201906"
        SqlSTRx = SqlSTRx & ",tb1.H201907 as tb1_H201907"
        SqlSTRx = SqlSTRx & ",tb1.H201908 as tb1_H201908"
        SqlSTRx = SqlSTRx & ",tb1.H201909 as tb1_H201909"
        SqlSTRx = SqlSTRx & ",tb1.H201910 as tb1_H201910"
        SqlSTRx = SqlSTRx & ",tb1.H201911 as tb1_H201911"
        SqlSTRx = SqlSTRx & ",tb1.H201912 as tb1_H201912"
        SqlSTRx = SqlSTRx & ",tb1.H201913 as tb1_H201913"
        SqlSTRx = SqlSTRx & ",tb1.H201914 as tb1_H201914"
        SqlSTRx = SqlSTRx & ",tb1.H201915 as tb1_H201915"
        ' The H2161xx family is filled from tb2.H0161. Across all eleven families the rule is H2
        ' plus the last three digits of the tb2 column name, then the suffix. For example, H0161
        ' gives H2161 and H0010 gives H2010.
        SqlSTRx = SqlSTRx & ",tb1.H216101 as tb1_H216101"
        SqlSTRx = SqlSTRx & ",tb1.H216102 as tb1_H216102"
        SqlSTRx = SqlSTRx & ",tb1.H216103 as tb1_H216103"
        SqlSTRx = SqlSTRx & ",tb1.H216104 as tb1_H216104"
        SqlSTRx = SqlSTRx & ",tb1.H216105 as tb1_H216105"
        SqlSTRx = SqlSTRx & ",tb1.H216106 as tb1_H216106"
        SqlSTRx = SqlSTRx & ",tb1.H216107 as tb1_H216107"
        SqlSTRx = SqlSTRx & ",tb1.H216108 as tb1_H216108"
        SqlSTRx = SqlSTRx & ",tb1.H216109 as tb1_H216109"
        SqlSTRx = SqlSTRx & ",tb1.H216110 as tb1_H216110"
        SqlSTRx = SqlSTRx & ",tb1.H216111 as tb1_H216111"
        SqlSTRx = SqlSTRx & ",tb1.H216112 as tb1_H216112"
        SqlSTRx = SqlSTRx & ",tb1.H216113 as tb1_H216113"
        SqlSTRx = SqlSTRx & ",tb1.H216114 as tb1_H216114"
        SqlSTRx = SqlSTRx & ",tb1.H216115 as tb1_H216115"

        ' tb2_DIV is the value the loop compares against 16 to 30 to choose which suffix to write.
        ' It is also the sort key of the whole result.
        SqlSTRx = SqlSTRx & ",tb2.DIV as tb2_DIV"
        ' tb2.H0010 is the only source value the update writes as a quoted string literal. H0011
        ' through H0019 and H0161 are spliced into the SQL without quotes.
        SqlSTRx = SqlSTRx & ",tb2.H0010 as tb2_H0010"
        SqlSTRx = SqlSTRx & ",tb2.H0011 as tb2_H0011"
        SqlSTRx = SqlSTRx & ",tb2.H0012 as tb2_H0012"
        SqlSTRx = SqlSTRx & ",tb2.H0013 as tb2_H0013"
        SqlSTRx = SqlSTRx & ",tb2.H0014 as tb2_H0014"
        SqlSTRx = SqlSTRx & ",tb2.H0015 as tb2_H0015"
        SqlSTRx = SqlSTRx & ",tb2.H0016 as tb2_H0016"
        SqlSTRx = SqlSTRx & ",tb2.H0017 as tb2_H0017"
        SqlSTRx = SqlSTRx & ",tb2.H0018 as tb2_H0018"
        SqlSTRx = SqlSTRx & ",tb2.H0019 as tb2_H0019"
        ' H0161 is the last source column selected. Adding a source column here also needs a
        ' matching block of fifteen DIV checks in the loop before any target column receives its
        ' value.
        SqlSTRx = SqlSTRx & ",tb2.H0161 as tb2_H0161"

        ' HENYFINP22 supplies the key columns here and is also the table the loop updates, so the
        ' rows being read and the rows being written belong to the same table.
        SqlSTRx = SqlSTRx & " from HENYFINP22 as tb1"
        ' Because this is an inner join, an HENYFINP22 row with no HENY092F11 partner on all three
        ' keys produces no result row and is left untouched. An HENYFINP22 row with several
        ' partners (different DIV values) yields several result rows, and so several UPDATEs
        ' against that same row.
        SqlSTRx = SqlSTRx & " inner join HENY092F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' BETWEEN is inclusive, so DIV 16 and DIV 30 are both kept. These fifteen values are
        ' exactly the ones the If blocks below test, so each whole-number DIV returned matches one
        ' check in every block.
        SqlSTRx = SqlSTRx & " where tb2.DIV between 16 and 30"
        ' The year value is wrapped in single quotes after Replace doubles any embedded quote, so
        ' a value like 20'1 would be sent as '20''1'. The TCD value is appended with ToString and
        ' no quotes, so its text goes into the SQL as is and must form a valid literal on its own.
        ' Ordering by DIV makes the updates for a key run from slot 01 upward.
        SqlSTRx = SqlSTRx & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' The reader returned by ExecuteSql2 is held across the whole loop, while each UPDATE
            ' string is handed to ExecuteSql. The updates are therefore issued while rows of this
            ' result are still being read.
            rd = db.ExecuteSql2(SqlSTRx, -1)
            ' When there are no matching rows, the loop is skipped, nothing in HENYFINP22 changes,
            ' and the function still reports True.
            If rd.HasRows = True Then
                ' Each Read advances one joined row. Every iteration builds its own UPDATE string
                ' from scratch, so nothing carries over from one DIV to the next.
                While rd.Read
                    '共通更新条件
                    Dim SqlUPDATE As String = "UPDATE HENYFINP22 SET "
                    '更新データ
                    SqlUPDATE += " NENDO =  " & "'" & Replace(rd("tb1_NENDO").ToString, "'", "''") & "'"
                    ' Setting NENDO to its own value gives the SET list a first item, so every
                    ' conditional piece below can safely start with a comma. Each If compares the
                    ' boxed tb2_DIV value with an integer through late binding. For a given row,
                    ' one check per block is true and appends one assignment, eleven in all.
                    ' Example: DIV 16 appends H201001, H201101 and so on up to H216101.
                    If rd("tb2_DIV") = 16 Then
                        ' The H0010 value is wrapped in quotes with embedded quotes doubled, so it
                        ' is written as a string literal whatever its type. A value of 5 becomes
                        ' '5', and a DBNull becomes the empty literal ''.
                        SqlUPDATE += ",H201001 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    ' DIV 17 targets suffix 02. The rule throughout is suffix = DIV - 15, written
                    ' with two digits.
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201002 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201003 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201004 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201005 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201006 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201007 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201008 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201009 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201010 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201011 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201012 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201013 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201014 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    If rd("tb2_DIV") = 30 Then
                        ' DIV 30 is the top of the filter range and maps to suffix 15, the last
                        ' column in each family.
                        SqlUPDATE += ",H201015 =  " & "'" & Replace(rd("tb2_H0010").ToString, "'", "''") & "'"
                    End If
                    ' From here on, source values are appended without quotes via ToString, so a
                    ' numeric 1234.5 goes in as 1234.5. A DBNull source value becomes an empty
                    ' string, which leaves nothing after the equals sign for that column.
                    If rd("tb2_DIV") = 16 Then
                        ' With DIV 16, this row's tb2.H0011 goes into slot 01 of the H2011 family
                        ' in the HENYFINP22 row with the same key.
                        SqlUPDATE += ",H201101 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201102 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201103 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201104 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201105 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201106 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201107 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201108 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201109 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201110 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201111 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201112 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201113 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201114 =  " & rd("tb2_H0011").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201115 =  " & rd("tb2_H0011").ToString
                    End If
                    ' The order of these blocks only sets the order of assignments in the SET
                    ' list. Each block assigns a different column, so reordering them would not
                    ' change the stored result.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201201 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201202 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201203 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201204 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201205 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201206 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201207 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201208 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201209 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201210 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201211 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201212 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201213 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201214 =  " & rd("tb2_H0012").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201215 =  " & rd("tb2_H0012").ToString
                    End If
                    ' Worked example for this block: a row with DIV 23 appends ",H201308 =  "
                    ' followed by that row's H0013 text, since 23 - 15 = 8.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201301 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201302 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201303 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201304 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201305 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201306 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201307 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201308 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201309 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201310 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201311 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201312 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201313 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201314 =  " & rd("tb2_H0013").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201315 =  " & rd("tb2_H0013").ToString
                    End If
                    ' H0014 feeds the H2014xx family. For DIV 29 the appended piece is ",H201414 =
                    ' " plus the value, since 29 - 15 = 14.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201401 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201402 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201403 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201404 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201405 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201406 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201407 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201408 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201409 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201410 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201411 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201412 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201413 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201414 =  " & rd("tb2_H0014").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201415 =  " & rd("tb2_H0014").ToString
                    End If
                    ' H0015 feeds the H2015xx family. Together with the other blocks, it is one of
                    ' eleven assignments added per row, all sharing the suffix chosen by DIV.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201501 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201502 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201503 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201504 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201505 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201506 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201507 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201508 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201509 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201510 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201511 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201512 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201513 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201514 =  " & rd("tb2_H0015").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201515 =  " & rd("tb2_H0015").ToString
                    End If
                    ' H0016 feeds the H2016xx family. This UPDATE leaves the family's other
                    ' suffixes in the same HENYFINP22 row untouched; they are written only by
                    ' result rows that carry their own DIV.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201601 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201602 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201603 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201604 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201605 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201606 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201607 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201608 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201609 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201610 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201611 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201612 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201613 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201614 =  " & rd("tb2_H0016").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201615 =  " & rd("tb2_H0016").ToString
                    End If
                    ' H0017 feeds the H2017xx family. For example, DIV 25 writes H201710.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201701 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201702 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201703 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201704 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201705 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201706 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201707 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201708 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201709 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201710 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201711 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201712 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201713 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201714 =  " & rd("tb2_H0017").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201715 =  " & rd("tb2_H0017").ToString
                    End If
                    ' H0018 feeds the H2018xx family under the same suffix rule.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201801 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201802 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201803 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201804 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201805 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201806 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201807 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201808 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201809 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201810 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201811 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201812 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201813 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201814 =  " & rd("tb2_H0018").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201815 =  " & rd("tb2_H0018").ToString
                    End If
                    ' H0019 feeds the H2019xx family, the last of the H201x families.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H201901 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H201902 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H201903 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H201904 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H201905 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H201906 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H201907 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H201908 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H201909 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H201910 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H201911 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H201912 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H201913 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H201914 =  " & rd("tb2_H0019").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H201915 =  " & rd("tb2_H0019").ToString
                    End If
                    ' H0161 is the eleventh and last source value. Its target family H2161xx
                    ' follows the same suffix rule: DIV 16 writes H216101 and DIV 30 writes
                    ' H216115.
                    If rd("tb2_DIV") = 16 Then
                        SqlUPDATE += ",H216101 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 17 Then
                        SqlUPDATE += ",H216102 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 18 Then
                        SqlUPDATE += ",H216103 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 19 Then
                        SqlUPDATE += ",H216104 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 20 Then
                        SqlUPDATE += ",H216105 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 21 Then
                        SqlUPDATE += ",H216106 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 22 Then
                        SqlUPDATE += ",H216107 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 23 Then
                        SqlUPDATE += ",H216108 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 24 Then
                        SqlUPDATE += ",H216109 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 25 Then
                        SqlUPDATE += ",H216110 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 26 Then
                        SqlUPDATE += ",H216111 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 27 Then
                        SqlUPDATE += ",H216112 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 28 Then
                        SqlUPDATE += ",H216113 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 29 Then
                        SqlUPDATE += ",H216114 =  " & rd("tb2_H0161").ToString
                    End If
                    If rd("tb2_DIV") = 30 Then
                        SqlUPDATE += ",H216115 =  " & rd("tb2_H0161").ToString
                    End If
                    ' The WHERE clause uses the row's own NENDO, TCD and HCD, so each UPDATE hits
                    ' the HENYFINP22 row the join matched. NENDO is quoted and escaped, while TCD
                    ' and HCD are appended as they are. If two result rows share both a key and a
                    ' DIV, the later UPDATE overwrites the same columns.
                    SqlUPDATE += " where NENDO = " & "'" & Replace(rd("tb1_NENDO").ToString, "'", "''") & "'" & " and TCD = " & rd("tb1_TCD") & " and HCD = " & rd("tb1_HCD") & ";"
                    ' One UPDATE is sent per result row. With N rows for the same key (one per
                    ' DIV), that HENYFINP22 row is written N times, each time filling a different
                    ' suffix. This function opens no transaction of its own, so if it fails part
                    ' way, it does not undo the updates already sent.
                    db.ExecuteSql(SqlUPDATE, -1)
                End While
            End If
            ' Reached only when the loop ends without an exception, including the case where no
            ' rows were returned.
            rtn = True
        Catch ex As Exception
            ' Wraps any failure in a new Exception whose message starts with "H081FZS6 " and whose
            ' InnerException is the original. This covers the query, a late-bound DIV comparison,
            ' or any single UPDATE, so callers can see both where and why it failed.
            Throw New Exception("H081FZS6 " & ex.Message, ex)
        Finally
            ' Runs on both success and failure. The Nothing check covers the case where
            ' ExecuteSql2 threw before rd was assigned.
            If rd IsNot Nothing Then
                rd.Dispose()
            End If
        End Try

        ' Can only be True at this point, since every failure path leaves through the throw in the
        ' Catch block.
        Return rtn
    End Function

End Class
