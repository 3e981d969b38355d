Imports System.Data.Odbc
Imports SELNETIX.ClsDB

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Copies divisions 16 to 30 of HENY09F11 into the per-slot columns of HENYFINP22. Only rows
    ''' whose NENDO equals gﾈﾝﾄﾞ and whose TCD equals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ are read. Returns True once
    ''' every UPDATE has run, including when no rows match. Any failure is rethrown rather than
    ''' returned as False.
    ''' </summary>
    Public Function H081FS6() As Boolean
        '================================================================================
        '処理概要／Function Overview    :  HENY09データ更新（16~30Div）
        '引数／Arguments                :  
        '戻り値／Return                 :  戻り値／Return	True:正常 False:エラー

        '備考／Note                     :  
        '================================================================================
        Dim myOdbcReader As OdbcDataReader = Nothing

        ' False is the result only until the Try block completes. Because the Catch rethrows,
        ' callers see either True or an exception.
        H081FS6 = False

        ' The select text is assembled in this one string and sent once, before any row is read.
        ' The UPDATE for each row is built separately inside the loop in UpSql, so changing one
        ' statement does not change the other.
        Dim sql As String

        ' Only tb1.NENDO follows select without a leading comma, and each later column piece opens
        ' with its own comma, so a column added anywhere after the first must bring one. The
        ' finished list has 180 columns: 168 from tb1 (three keys plus eleven groups of fifteen)
        ' and 12 from tb2.
        sql = "select "
        ' Each selected H2 column group has fifteen slots, 01 to 15, one for each division from 16
        ' to 30. The H2161xx group follows the same slot numbering as the H2010xx to H2019xx
        ' groups.
        sql += " tb1.NENDO as tb1_NENDO"
        ' NENDO, TCD and HCD exist in both tables, so the tb1_ and tb2_ prefixes keep the names
        ' the reader sees distinct. TCD is read back under tb1_TCD when each UPDATE's where clause
        ' is built, and there it is written without quotes.
        sql += ",tb1.TCD as tb1_TCD"
        ' HCD is not part of the select filter, so every HCD under the chosen NENDO and TCD takes
        ' part. It narrows only the join and, read back as tb1_HCD, the where clause of each
        ' UPDATE. Because the rows are ordered by DIV alone, the UPDATEs for different HCD values
        ' are interleaved rather than grouped by HCD.
        sql += ",tb1.HCD as tb1_HCD"
        ' H201001 to H201015 receive H0010, one column per DIV. For a DIV 20 row the slot is 20
        ' minus 15, which is 5, so its H0010 lands in H201005, and the other fourteen columns of
        ' this group keep their values.
        sql += ",tb1.H201001 as tb1_H201001"
        sql += ",tb1.H201002 as tb1_H201002"
        sql += ",tb1.H201003 as tb1_H201003"
        sql += ",tb1.H201004 as tb1_H201004"
        sql += ",tb1.H201005 as tb1_H201005"
        sql += ",tb1.H201006 as tb1_H201006"
        sql += ",tb1.H201007 as tb1_H201007"
        sql += ",tb1.H201008 as tb1_H201008"
        sql += ",tb1.H201009 as tb1_H201009"
        sql += ",tb1.H201010 as tb1_H201010"
        sql += ",tb1.H201011 as tb1_H201011"
        sql += ",tb1.H201012 as tb1_H201012"
        sql += ",tb1.H201013 as tb1_H201013"
        sql += ",tb1.H201014 as tb1_H201014"
        sql += ",tb1.H201015 as tb1_H201015"
        ' The H2011xx group receives H0011. A DIV 27 row gives slot 12, so its H0011 is written to
        ' H201112.
        sql += ",tb1.H201101 as tb1_H201101"
        sql += ",tb1.H201102 as tb1_H201102"
        sql += ",tb1.H201103 as tb1_H201103"
        sql += ",tb1.H201104 as tb1_H201104"
        sql += ",tb1.H201105 as tb1_H201105"
        sql += ",tb1.H201106 as tb1_H201106"
        sql += ",tb1.H201107 as tb1_H201107"
        sql += ",tb1.H201108 as tb1_H201108"
        sql += ",tb1.H201109 as tb1_H201109"
        sql += ",tb1.H201110 as tb1_H201110"
        sql += ",tb1.H201111 as tb1_H201111"
        sql += ",tb1.H201112 as tb1_H201112"
        sql += ",tb1.H201113 as tb1_H201113"
        sql += ",tb1.H201114 as tb1_H201114"
        sql += ",tb1.H201115 as tb1_H201115"
        ' H2012xx receives H0012. For DIV 17 the slot is 02, so the target is H201202.
        sql += ",tb1.H201201 as tb1_H201201"
        sql += ",tb1.H201202 as tb1_H201202"
        sql += ",tb1.H201203 as tb1_H201203"
        sql += ",tb1.H201204 as tb1_H201204"
        sql += ",tb1.H201205 as tb1_H201205"
        sql += ",tb1.H201206 as tb1_H201206"
        sql += ",tb1.H201207 as tb1_H201207"
        sql += ",tb1.H201208 as tb1_H201208"
        sql += ",tb1.H201209 as tb1_H201209"
        sql += ",tb1.H201210 as tb1_H201210"
        sql += ",tb1.H201211 as tb1_H201211"
        sql += ",tb1.H201212 as tb1_H201212"
        sql += ",tb1.H201213 as tb1_H201213"
        sql += ",tb1.H201214 as tb1_H201214"
        sql += ",tb1.H201215 as tb1_H201215"
        ' H2013xx receives H0013. A DIV 29 row gives slot 14, which is column H201314.
        sql += ",tb1.H201301 as tb1_H201301"
        sql += ",tb1.H201302 as tb1_H201302"
        sql += ",tb1.H201303 as tb1_H201303"
        sql += ",tb1.H201304 as tb1_H201304"
        sql += ",tb1.H201305 as tb1_H201305"
        sql += ",tb1.H201306 as tb1_H201306"
        sql += ",tb1.H201307 as tb1_H201307"
        sql += ",tb1.H201308 as tb1_H201308"
        sql += ",tb1.H201309 as tb1_H201309"
        sql += ",tb1.H201310 as tb1_H201310"
        sql += ",tb1.H201311 as tb1_H201311"
        sql += ",tb1.H201312 as tb1_H201312"
        sql += ",tb1.H201313 as tb1_H201313"
        sql += ",tb1.H201314 as tb1_H201314"
        sql += ",tb1.H201315 as tb1_H201315"
        ' H2014xx receives H0014. DIV 19 maps to slot 04, so H201404 is the column that is set.
        sql += ",tb1.H201401 as tb1_H201401"
        sql += ",tb1.H201402 as tb1_H201402"
        sql += ",tb1.H201403 as tb1_H201403"
        sql += ",tb1.H201404 as tb1_H201404"
        sql += ",tb1.H201405 as tb1_H201405"
        sql += ",tb1.H201406 as tb1_H201406"
        sql += ",tb1.H201407 as tb1_H201407"
        sql += ",tb1.H201408 as tb1_H201408"
        sql += ",tb1.H201409 as tb1_H201409"
        sql += ",tb1.H201410 as tb1_H201410"
        sql += ",tb1.H201411 as tb1_H201411"
        sql += ",tb1.H201412 as tb1_H201412"
        sql += ",tb1.H201413 as tb1_H201413"
        sql += ",tb1.H201414 as tb1_H201414"
        sql += ",tb1.H201415 as tb1_H201415"
        ' H2015xx receives H0015. DIV 25 maps to slot 10, which is column H201510.
        sql += ",tb1.H201501 as tb1_H201501"
        sql += ",tb1.H201502 as tb1_H201502"
        sql += ",tb1.H201503 as tb1_H201503"
        sql += ",tb1.H201504 as tb1_H201504"
        sql += ",tb1.H201505 as tb1_H201505"
        sql += ",tb1.H201506 as tb1_H201506"
        sql += ",tb1.H201507 as tb1_H201507"
        sql += ",tb1.H201508 as tb1_H201508"
        sql += ",tb1.H201509 as tb1_H201509"
        sql += ",tb1.H201510 as tb1_H201510"
        sql += ",tb1.H201511 as tb1_H201511"
        sql += ",tb1.H201512 as tb1_H201512"
        sql += ",tb1.H201513 as tb1_H201513"
        sql += ",tb1.H201514 as tb1_H201514"
        sql += ",tb1.H201515 as tb1_H201515"
        ' H2016xx receives H0016. With DIV 21 the slot is 06, and H201606 is written.
        sql += ",tb1.H201601 as tb1_H201601"
        sql += ",tb1.H201602 as tb1_H201602"
        sql += ",tb1.H201603 as tb1_H201603"
        sql += ",tb1.H201604 as tb1_H201604"
        sql += ",tb1.H201605 as tb1_H201605"
        sql += ",tb1.H201606 as tb1_H201606"
        sql += ",tb1.H201607 as tb1_H201607"
        sql += ",tb1.H201608 as tb1_H201608"
        sql += ",tb1.H201609 as tb1_H201609"
        sql += ",tb1.H201610 as tb1_H201610"
        sql += ",tb1.H201611 as tb1_H201611"
        sql += ",tb1.H201612 as tb1_H201612"
        sql += ",tb1.H201613 as tb1_H201613"
        sql += ",tb1.H201614 as tb1_H201614"
        sql += ",tb1.H201615 as tb1_H201615"
        ' H2017xx receives H0017. DIV 28 gives slot 13, which is column H201713.
        sql += ",tb1.H201701 as tb1_H201701"
        sql += ",tb1.H201702 as tb1_H201702"
        sql += ",tb1.H201703 as tb1_H201703"
        sql += ",tb1.H201704 as tb1_H201704"
        sql += ",tb1.H201705 as tb1_H201705"
        sql += ",tb1.H201706 as tb1_H201706"
        sql += ",tb1.H201707 as tb1_H201707"
        sql += ",tb1.H201708 as tb1_H201708"
        sql += ",tb1.H201709 as tb1_H201709"
        sql += ",tb1.H201710 as tb1_H201710"
        sql += ",tb1.H201711 as tb1_H201711"
        sql += ",tb1.H201712 as tb1_H201712"
        sql += ",tb1.H201713 as tb1_H201713"
        sql += ",tb1.H201714 as tb1_H201714"
        sql += ",tb1.H201715 as tb1_H201715"
        ' H2018xx receives H0018. DIV 18 gives slot 03, which is column H201803.
        sql += ",tb1.H201801 as tb1_H201801"
        sql += ",tb1.H201802 as tb1_H201802"
        sql += ",tb1.H201803 as tb1_H201803"
        sql += ",tb1.H201804 as tb1_H201804"
        sql += ",tb1.H201805 as tb1_H201805"
        sql += ",tb1.H201806 as tb1_H201806"
        sql += ",tb1.H201807 as tb1_H201807"
        sql += ",tb1.H201808 as tb1_H201808"
        sql += ",tb1.H201809 as tb1_H201809"
        sql += ",tb1.H201810 as tb1_H201810"
        sql += ",tb1.H201811 as tb1_H201811"
        sql += ",tb1.H201812 as tb1_H201812"
        sql += ",tb1.H201813 as tb1_H201813"
        sql += ",tb1.H201814 as tb1_H201814"
        sql += ",tb1.H201815 as tb1_H201815"
        ' H2019xx receives H0019. DIV 26 gives slot 11, which is column H201911. This is the last
        ' of the ten consecutive groups before the separately numbered H2161xx group.
        sql += ",tb1.H201901 as tb1_H201901"
        sql += ",tb1.H201902 as tb1_H201902"
        sql += ",tb1.H201903 as tb1_H201903"
        sql += ",tb1.H201904 as tb1_H201904"
        sql += ",tb1.H201905 as tb1_H201905"
        sql += ",tb1.H201906 as tb1_H201906"
        sql += ",tb1.H201907 as tb1_H201907"
        sql += ",tb1.H201908 as tb1_H201908"
        sql += ",tb1.H201909 as tb1_H201909"
        sql += ",tb1.H201910 as tb1_H201910"
        sql += ",tb1.H201911 as tb1_H201911"
        sql += ",tb1.H201912 as tb1_H201912"
        sql += ",tb1.H201913 as tb1_H201913"
        sql += ",tb1.H201914 as tb1_H201914"
        sql += ",tb1.H201915 as tb1_H201915"

        ' The H2161xx group is paired with H0161 rather than with an H00nn field from the 10 to 19
        ' run. A DIV 22 row therefore writes its H0161 into H216107.
        sql += ",tb1.H216101 as tb1_H216101"
        sql += ",tb1.H216102 as tb1_H216102"
        sql += ",tb1.H216103 as tb1_H216103"
        sql += ",tb1.H216104 as tb1_H216104"
        sql += ",tb1.H216105 as tb1_H216105"
        sql += ",tb1.H216106 as tb1_H216106"
        sql += ",tb1.H216107 as tb1_H216107"
        sql += ",tb1.H216108 as tb1_H216108"
        sql += ",tb1.H216109 as tb1_H216109"
        sql += ",tb1.H216110 as tb1_H216110"
        sql += ",tb1.H216111 as tb1_H216111"
        sql += ",tb1.H216112 as tb1_H216112"
        sql += ",tb1.H216113 as tb1_H216113"
        sql += ",tb1.H216114 as tb1_H216114"
        sql += ",tb1.H216115 as tb1_H216115"

        ' tb2_DIV picks the target slot. tb2_H0010 to tb2_H0019 and tb2_H0161 are the eleven
        ' values copied into that slot. These aliases must match the names read in the loop.
        sql += ",tb2.DIV as tb2_DIV"
        ' H0010 is the only copied value written as quoted text, and its apostrophes are doubled
        ' first. ToString on DBNull returns an empty string, so a null H0010 is written as the
        ' empty literal ''.
        sql += ",tb2.H0010 as tb2_H0010"
        ' H0011 and the fields that follow are pasted into the UPDATE unquoted, as whatever text
        ' their ToString returns, so the value's own formatting becomes part of the SQL.
        sql += ",tb2.H0011 as tb2_H0011"
        sql += ",tb2.H0012 as tb2_H0012"
        sql += ",tb2.H0013 as tb2_H0013"
        sql += ",tb2.H0014 as tb2_H0014"
        sql += ",tb2.H0015 as tb2_H0015"
        sql += ",tb2.H0016 as tb2_H0016"
        sql += ",tb2.H0017 as tb2_H0017"
        sql += ",tb2.H0018 as tb2_H0018"
        sql += ",tb2.H0019 as tb2_H0019"
        ' H0161 is the eleventh copied value and the only one outside H0010 to H0019. It feeds the
        ' H2161xx group, so renaming it means changing this alias and all fifteen reads of
        ' tb2_H0161 in the last block.
        sql += ",tb2.H0161 as tb2_H0161"

        ' HENYFINP22 both drives the join and receives the updates. Because the join is inner, a
        ' HENY09F11 row whose NENDO, TCD and HCD have no HENYFINP22 row is not returned, and
        ' nothing is inserted for it. Only existing HENYFINP22 rows are changed.
        sql += " from HENYFINP22 as tb1"
        ' The join key is NENDO, TCD and HCD and does not include DIV. A HENYFINP22 row therefore
        ' comes back once for every HENY09F11 row that has its key and a DIV in range.
        sql += " inner join HENY09F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' This range must stay in step with the fifteen DIV branches in the loop. A DIV without a
        ' branch would produce an UPDATE that only reassigns NENDO.
        sql += " where tb2.DIV between 16 and 30"
        ' NENDO is compared as quoted text and TCD as a bare number. gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ are
        ' read when this string is built, so they must be set before the call. Ordering by DIV
        ' means that, within one run, slot 01 is written before slot 02, and so on up to slot 15.
        sql += " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " order by tb2.DIV;"

        ' The select text is complete before this point, so the Try covers opening the reader,
        ' reading every row and running every UPDATE. A failure in any of these passes through the
        ' Catch and then the Finally.
        Try

            ' The reader stays open for the whole loop while each UPDATE is sent through
            ' db.ExecuteSql. It must remain assigned to myOdbcReader so the Finally block can
            ' release it.
            myOdbcReader = db.ExecuteSql2(sql, -1)

            ' With no matching rows, nothing is updated and the function still returns True.
            If myOdbcReader.HasRows Then

                ' Each pass handles one joined row and sends exactly one UPDATE.
                While myOdbcReader.Read = True

                    ' Update
                    Dim UpSql As String = "UPDATE HENYFINP22 SET "

                    ' The row's own NENDO is assigned back to itself so that the SET list always
                    ' starts with a real assignment. Every column added below begins with a comma,
                    ' and without this first item the statement would read "SET ,".
                    UpSql += " NENDO =  " & "'" + myOdbcReader.Item("tb1_NENDO") + "'"

                    ' Each block below holds fifteen DIV tests, and only one of them matches for a
                    ' given row, because the select returns only DIV 16 to 30. The target slot is
                    ' DIV minus 15, written as two digits: DIV 16 writes slot 01, DIV 23 writes
                    ' slot 08 and DIV 30 writes slot 15. Each UPDATE therefore sets NENDO plus
                    ' eleven columns, one for each copied field.
                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0010 is wrapped in single quotes and written as text. Every other field
                        ' below is written unquoted through ToString, so those target columns must
                        ' accept the value as a bare literal.
                        UpSql += ",H201001 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' Item returns Object, so each comparison with an integer literal is resolved
                    ' at run time by converting tb2_DIV to a number. A DIV 17 row makes this the
                    ' matching test, and it writes slot 02.
                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        ' Doubling each apostrophe keeps a quote inside the value from ending the
                        ' SQL literal early. For example, the value ab'c is written as 'ab''c'.
                        UpSql += ",H201002 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 18 minus 15 is 3, so this test appends the H0010 value to H201003.
                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201003 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' These are separate If statements, not an ElseIf chain, so all fifteen tests
                    ' are evaluated for every row, even after one has matched. Because each test
                    ' uses a different DIV value, at most one of them appends.
                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201004 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' A DIV 20 row matches here. 20 minus 15 gives slot 05, so H201005 receives
                    ' the quoted H0010 text.
                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201005 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' For DIV 21 the slot is 06, so H201006 is written as quoted text with its
                    ' apostrophes doubled.
                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201006 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 22 maps to slot 07, which is column H201007.
                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201007 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201008 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 24 maps to slot 09. Each of these tests reads tb2_DIV from the reader
                    ' again rather than from a local copy.
                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201009 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201010 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 26 maps to slot 11, so H201011 is the target.
                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201011 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201012 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 28 maps to slot 13, so H201013 is the target.
                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201013 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201014 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' DIV 30 is the upper bound of the where range and maps to the last slot, 15.
                    ' This test closes the H0010 block, and each later block repeats the same
                    ' fifteen tests for its own field.
                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201015 =  " & "'" + myOdbcReader.Item("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' From here on, each block follows the same rule: H20nnxx receives H00nn
                        ' for nn from 11 to 19, with xx being the slot. For example, DIV 23 puts
                        ' H0014 into H201408.
                        UpSql += ",H201101 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    ' H0011 is appended without quotes. For numeric types, ToString follows the
                    ' current culture, so the decimal separator that ends up in the SQL text
                    ' depends on the thread's culture settings. A DIV 17 row writes slot 02, which
                    ' is H201102.
                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        ' Each DIV value appears once in every one of the eleven blocks. Changing
                        ' the slot for one DIV means editing that DIV's test in all eleven blocks,
                        ' or the fields of a single row would land in different slots.
                        UpSql += ",H201102 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201103 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        ' DIV 19 gives slot 04 in this group, which is column H201104.
                        UpSql += ",H201104 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201105 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201106 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201107 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    ' A DIV 23 row appends H201108 here, right after its quoted H201008 assignment
                    ' from the block above.
                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201108 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201109 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201110 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    ' DIV 26 gives slot 11, which is column H201111.
                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201111 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201112 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201113 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201114 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    ' DIV 30 closes the H0011 block by writing H201115. After all eleven blocks,
                    ' the SET list for a DIV 30 row holds NENDO, then H201015, H201115 and so on
                    ' through H201915, and finally H216115.
                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201115 =  " + myOdbcReader.Item("tb2_H0011").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' The slot suffix is typed into each column name rather than computed from
                        ' DIV, so a column name and its DIV test must be kept matching by hand.
                        ' Here, 16 pairs with suffix 01.
                        UpSql += ",H201201 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201202 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    ' DIV 18 writes H0012 into H201203.
                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201203 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201204 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201205 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201206 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    ' DIV 22 writes H0012 into H201207.
                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201207 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201208 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201209 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201210 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    ' DIV 26 writes H0012 into H201211.
                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201211 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201212 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201213 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201214 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201215 =  " + myOdbcReader.Item("tb2_H0012").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0013 follows the same unquoted pattern as H0012. A DIV 16 row puts it
                        ' into H201301.
                        UpSql += ",H201301 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201302 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201303 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201304 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201305 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201306 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201307 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    ' A DIV 23 row matches here and writes H201308, as 23 minus 15 is 8.
                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201308 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201309 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201310 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201311 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201312 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    ' DIV 28 writes H0013 into H201313.
                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201313 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201314 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201315 =  " + myOdbcReader.Item("tb2_H0013").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' The blocks run in field order, H0010 first and H0161 last, so every
                        ' row's SET list has the same column order. Only the slot suffix changes
                        ' with DIV.
                        UpSql += ",H201401 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201402 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201403 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201404 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201405 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    ' DIV 21 writes H0014 into H201406.
                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201406 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201407 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201408 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201409 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201410 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201411 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201412 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    ' DIV 28 writes H0014 into H201413.
                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201413 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201414 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201415 =  " + myOdbcReader.Item("tb2_H0014").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' For a DIV 16 row, H201501 is the sixth assignment after NENDO. It
                        ' follows H201001, H201101, H201201, H201301 and H201401 from the earlier
                        ' blocks.
                        UpSql += ",H201501 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201502 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201503 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201504 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201505 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201506 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    ' DIV 22 writes H0015 into H201507.
                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201507 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201508 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201509 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201510 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201511 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201512 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201513 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    ' DIV 29 writes H0015 into H201514.
                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201514 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201515 =  " + myOdbcReader.Item("tb2_H0015").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0016 goes to the H2016xx columns. A DIV 16 row now has seven copied
                        ' assignments in its SET list.
                        UpSql += ",H201601 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201602 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201603 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201604 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201605 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    ' DIV 21 writes H0016 into H201606.
                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201606 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201607 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201608 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201609 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201610 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201611 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201612 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    ' DIV 28 writes H0016 into H201613.
                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201613 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201614 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201615 =  " + myOdbcReader.Item("tb2_H0016").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0017 is written unquoted into H201701 for a DIV 16 row, which makes it
                        ' the eighth copied assignment.
                        UpSql += ",H201701 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201702 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201703 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201704 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201705 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201706 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    ' DIV 22 writes H0017 into H201707.
                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201707 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201708 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201709 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201710 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201711 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201712 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    ' DIV 28 writes H0017 into H201713.
                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201713 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201714 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201715 =  " + myOdbcReader.Item("tb2_H0017").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0018 is written unquoted into H201801 for a DIV 16 row, which makes it
                        ' the ninth copied assignment.
                        UpSql += ",H201801 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201802 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201803 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201804 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201805 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201806 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201807 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201808 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    ' DIV 24 writes H0018 into H201809.
                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201809 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201810 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201811 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201812 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201813 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201814 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    ' DIV 30 writes H0018 into H201815.
                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201815 =  " + myOdbcReader.Item("tb2_H0018").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' H0019 is the last field of the consecutive H0010 to H0019 run. For DIV
                        ' 16 it fills H201901, and the next block handles H0161.
                        UpSql += ",H201901 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H201902 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H201903 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H201904 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H201905 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H201906 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H201907 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    ' DIV 23 writes H0019 into H201908.
                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H201908 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H201909 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H201910 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H201911 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H201912 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H201913 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H201914 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    ' DIV 30 writes H0019 into H201915.
                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        UpSql += ",H201915 =  " + myOdbcReader.Item("tb2_H0019").ToString()
                    End If

                    '--------------------------------------------------------------------------
                    If myOdbcReader.Item("tb2_DIV") = 16 Then
                        ' The H2161xx columns take H0161 under the same slot rule, so DIV 23
                        ' writes H216108.
                        UpSql += ",H216101 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    ' DIV 17 puts H0161 into H216102. That is the eleventh and final copied
                    ' assignment for the row before the where clause is appended.
                    If myOdbcReader.Item("tb2_DIV") = 17 Then
                        UpSql += ",H216102 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 18 Then
                        UpSql += ",H216103 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 19 Then
                        UpSql += ",H216104 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 20 Then
                        UpSql += ",H216105 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 21 Then
                        UpSql += ",H216106 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 22 Then
                        UpSql += ",H216107 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    ' DIV 23 writes H0161 into H216108.
                    If myOdbcReader.Item("tb2_DIV") = 23 Then
                        UpSql += ",H216108 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 24 Then
                        UpSql += ",H216109 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 25 Then
                        UpSql += ",H216110 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 26 Then
                        UpSql += ",H216111 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 27 Then
                        UpSql += ",H216112 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 28 Then
                        UpSql += ",H216113 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 29 Then
                        UpSql += ",H216114 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    If myOdbcReader.Item("tb2_DIV") = 30 Then
                        ' DIV 30 writes H0161 into H216115. After this last test, the where clause
                        ' is added using the key read from the tb1 columns.
                        UpSql += ",H216115 =  " + myOdbcReader.Item("tb2_H0161").ToString()
                    End If

                    '--------------------------------------------------------------------------

                    UpSql += " where NENDO = " & "'" & myOdbcReader.Item("tb1_NENDO") & "'" & " and TCD = " & myOdbcReader.Item("tb1_TCD") & " and HCD = " & myOdbcReader.Item("tb1_HCD") & ";"

                    ' The key comes from the tb1 columns, so this UPDATE touches only the
                    ' HENYFINP22 row that was joined to the current HENY09F11 row. One HENYFINP22
                    ' row can be joined to several DIV values, and it then receives one UPDATE per
                    ' DIV, each filling only its own slot. If the same key repeats a DIV, the
                    ' UPDATE that runs later overwrites that slot. The ORDER BY does not fix the
                    ' order among equal DIV values. The where clause quotes NENDO and leaves TCD
                    ' and HCD bare, the same way the select filter does.
                    db.ExecuteSql(UpSql, -1)

                End While

            End If

            ' This line is reached only after every joined row has had its UPDATE run. If an
            ' UPDATE throws partway through, the rows already updated keep their new values,
            ' because nothing in this method undoes them.
            H081FS6 = True
        Catch ex As Exception
            ' The method name is prefixed to the message, and the original exception is kept as
            ' InnerException, so its type and stack survive the rethrow.
            Throw New Exception("H081FS6 " & ex.Message, ex)
        Finally
            ' This runs on both success and failure, so the reader is released even when an UPDATE
            ' throws mid-loop. It is still Nothing if ExecuteSql2 itself throws before returning.
            If myOdbcReader IsNot Nothing Then
                ' This is the only place in the method that releases the reader. Once it runs, no
                ' more rows can be read, so any code that reads the result set must stay inside
                ' the Try.
                myOdbcReader.Dispose()
            End If
        End Try

    End Function

End Class
