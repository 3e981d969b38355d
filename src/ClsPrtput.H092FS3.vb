' Copies per-DIV figures from HENY101F21 into matching columns of HENYFINP1, for the rows whose
' NENDO equals gﾈﾝﾄﾞ and whose TCD equals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H092FS3 first builds one SELECT that
' inner-joins the two tables on NENDO, TCD and HCD, keeps tb2 rows with DIV from 1 to 30, and
' orders them by DIV. It then reads that result row by row. For each row it builds and sends one
' UPDATE to the HENYFINP1 row with the same key, writing tb2's H0010 to H0019 into ten column
' groups whose last two digits follow DIV. The method returns True when the loop ends and
' otherwise throws.
Imports System.Data.Odbc

Partial Public Class ClsPrtput

 
    ''' <summary>
    ''' Returns True once every joined row has been turned into an UPDATE and handed on. Any
    ''' exception is rethrown wrapped, so a caller never receives False from a failed run. Nothing
    ''' in this method rolls back updates already sent for earlier rows when a later one fails.
    ''' </summary>
    Public Function H092FS3() As Boolean

        ' Starts as Nothing so the Finally block can tell whether a reader was ever obtained
        ' before it disposes it.
        Dim myReader As OdbcDataReader = Nothing
        ' Stays False until the loop completes. Because the Catch rethrows, this initial False is
        ' never what the method actually returns.
        Dim pRtn As Boolean = False

        'Select文
        Dim myStrSQLSelect As String = "select "
        'フィールド
        myStrSQLSelect += " tb1.NENDO as tb1_NENDO"
        ' The key columns get a tb1_ prefix because tb2 has columns with the same names. The
        ' prefixed names keep the reader lookups unambiguous, and the UPDATE's WHERE clause reads
        ' the key from these aliases.
        myStrSQLSelect += ",tb1.TCD as tb1_TCD"
        ' HCD completes the three-part key used both in the join below and in the WHERE clause of
        ' every UPDATE.
        myStrSQLSelect += ",tb1.HCD as tb1_HCD"

        ' tb1 column names follow the pattern H101, then a group digit 0 to 9, then a slot 01 to
        ' 09. Group digit g lines up with tb2 column H001g, and these are the same names the
        ' UPDATE writes.
        myStrSQLSelect += ",tb1.H101001 as tb1_H101001"
        myStrSQLSelect += ",tb1.H101002 as tb1_H101002"
        myStrSQLSelect += ",tb1.H101003 as tb1_H101003"
        myStrSQLSelect += ",tb1.H101004 as tb1_H101004"
        myStrSQLSelect += ",tb1.H101005 as tb1_H101005"
        myStrSQLSelect += ",tb1.H101006 as tb1_H101006"
        myStrSQLSelect += ",tb1.H101007 as tb1_H101007"
        myStrSQLSelect += ",tb1.H101008 as tb1_H101008"
        myStrSQLSelect += ",tb1.H101009 as tb1_H101009"

        ' Group 1 of the H10 block; the UPDATE fills its slots from tb2_H0011.
        myStrSQLSelect += ",tb1.H101101 as tb1_H101101"
        myStrSQLSelect += ",tb1.H101102 as tb1_H101102"
        myStrSQLSelect += ",tb1.H101103 as tb1_H101103"
        myStrSQLSelect += ",tb1.H101104 as tb1_H101104"
        myStrSQLSelect += ",tb1.H101105 as tb1_H101105"
        myStrSQLSelect += ",tb1.H101106 as tb1_H101106"
        myStrSQLSelect += ",tb1.H101107 as tb1_H101107"
        myStrSQLSelect += ",tb1.H101108 as tb1_H101108"
        myStrSQLSelect += ",tb1.H101109 as tb1_H101109"

        ' Group 2 of the H10 block, the target of tb2_H0012.
        myStrSQLSelect += ",tb1.H101201 as tb1_H101201"
        myStrSQLSelect += ",tb1.H101202 as tb1_H101202"
        myStrSQLSelect += ",tb1.H101203 as tb1_H101203"
        myStrSQLSelect += ",tb1.H101204 as tb1_H101204"
        myStrSQLSelect += ",tb1.H101205 as tb1_H101205"
        myStrSQLSelect += ",tb1.H101206 as tb1_H101206"
        myStrSQLSelect += ",tb1.H101207 as tb1_H101207"
        myStrSQLSelect += ",tb1.H101208 as tb1_H101208"
        myStrSQLSelect += ",tb1.H101209 as tb1_H101209"

        ' Group 3 of the H10 block, the target of tb2_H0013.
        myStrSQLSelect += ",tb1.H101301 as tb1_H101301"
        myStrSQLSelect += ",tb1.H101302 as tb1_H101302"
        myStrSQLSelect += ",tb1.H101303 as tb1_H101303"
        myStrSQLSelect += ",tb1.H101304 as tb1_H101304"
        myStrSQLSelect += ",tb1.H101305 as tb1_H101305"
        myStrSQLSelect += ",tb1.H101306 as tb1_H101306"
        myStrSQLSelect += ",tb1.H101307 as tb1_H101307"
        myStrSQLSelect += ",tb1.H101308 as tb1_H101308"
        myStrSQLSelect += ",tb1.H101309 as tb1_H101309"

        ' Group 4 of the H10 block, the target of tb2_H0014.
        myStrSQLSelect += ",tb1.H101401 as tb1_H101401"
        myStrSQLSelect += ",tb1.H101402 as tb1_H101402"
        myStrSQLSelect += ",tb1.H101403 as tb1_H101403"
        myStrSQLSelect += ",tb1.H101404 as tb1_H101404"
        myStrSQLSelect += ",tb1.H101405 as tb1_H101405"
        myStrSQLSelect += ",tb1.H101406 as tb1_H101406"
        myStrSQLSelect += ",tb1.H101407 as tb1_H101407"
        myStrSQLSelect += ",tb1.H101408 as tb1_H101408"
        myStrSQLSelect += ",tb1.H101409 as tb1_H101409"

        ' Group 5 of the H10 block, the target of tb2_H0015.
        myStrSQLSelect += ",tb1.H101501 as tb1_H101501"
        myStrSQLSelect += ",tb1.H101502 as tb1_H101502"
        myStrSQLSelect += ",tb1.H101503 as tb1_H101503"
        myStrSQLSelect += ",tb1.H101504 as tb1_H101504"
        myStrSQLSelect += ",tb1.H101505 as tb1_H101505"
        myStrSQLSelect += ",tb1.H101506 as tb1_H101506"
        myStrSQLSelect += ",tb1.H101507 as tb1_H101507"
        myStrSQLSelect += ",tb1.H101508 as tb1_H101508"
        myStrSQLSelect += ",tb1.H101509 as tb1_H101509"

        ' Group 6 of the H10 block, the target of tb2_H0016.
        myStrSQLSelect += ",tb1.H101601 as tb1_H101601"
        myStrSQLSelect += ",tb1.H101602 as tb1_H101602"
        myStrSQLSelect += ",tb1.H101603 as tb1_H101603"
        myStrSQLSelect += ",tb1.H101604 as tb1_H101604"
        myStrSQLSelect += ",tb1.H101605 as tb1_H101605"
        myStrSQLSelect += ",tb1.H101606 as tb1_H101606"
        myStrSQLSelect += ",tb1.H101607 as tb1_H101607"
        myStrSQLSelect += ",tb1.H101608 as tb1_H101608"
        myStrSQLSelect += ",tb1.H101609 as tb1_H101609"

        ' Group 7 of the H10 block, the target of tb2_H0017.
        myStrSQLSelect += ",tb1.H101701 as tb1_H101701"
        myStrSQLSelect += ",tb1.H101702 as tb1_H101702"
        myStrSQLSelect += ",tb1.H101703 as tb1_H101703"
        myStrSQLSelect += ",tb1.H101704 as tb1_H101704"
        myStrSQLSelect += ",tb1.H101705 as tb1_H101705"
        myStrSQLSelect += ",tb1.H101706 as tb1_H101706"
        myStrSQLSelect += ",tb1.H101707 as tb1_H101707"
        myStrSQLSelect += ",tb1.H101708 as tb1_H101708"
        myStrSQLSelect += ",tb1.H101709 as tb1_H101709"

        ' Group 8 of the H10 block, the target of tb2_H0018.
        myStrSQLSelect += ",tb1.H101801 as tb1_H101801"
        myStrSQLSelect += ",tb1.H101802 as tb1_H101802"
        myStrSQLSelect += ",tb1.H101803 as tb1_H101803"
        myStrSQLSelect += ",tb1.H101804 as tb1_H101804"
        myStrSQLSelect += ",tb1.H101805 as tb1_H101805"
        myStrSQLSelect += ",tb1.H101806 as tb1_H101806"
        myStrSQLSelect += ",tb1.H101807 as tb1_H101807"
        myStrSQLSelect += ",tb1.H101808 as tb1_H101808"
        myStrSQLSelect += ",tb1.H101809 as tb1_H101809"

        ' Group 9 of the H10 block, the target of tb2_H0019.
        myStrSQLSelect += ",tb1.H101901 as tb1_H101901"
        myStrSQLSelect += ",tb1.H101902 as tb1_H101902"
        myStrSQLSelect += ",tb1.H101903 as tb1_H101903"
        myStrSQLSelect += ",tb1.H101904 as tb1_H101904"
        myStrSQLSelect += ",tb1.H101905 as tb1_H101905"
        myStrSQLSelect += ",tb1.H101906 as tb1_H101906"
        myStrSQLSelect += ",tb1.H101907 as tb1_H101907"
        myStrSQLSelect += ",tb1.H101908 as tb1_H101908"
        myStrSQLSelect += ",tb1.H101909 as tb1_H101909"

        ' The H20 block repeats the H10 layout with prefix H201. The same group digit maps to the
        ' same tb2 source column, but its slots are filled by DIV 16 to 24 instead of 1 to 9.
        myStrSQLSelect += ",tb1.H201001 as tb1_H201001"
        myStrSQLSelect += ",tb1.H201002 as tb1_H201002"
        myStrSQLSelect += ",tb1.H201003 as tb1_H201003"
        myStrSQLSelect += ",tb1.H201004 as tb1_H201004"
        myStrSQLSelect += ",tb1.H201005 as tb1_H201005"
        myStrSQLSelect += ",tb1.H201006 as tb1_H201006"
        myStrSQLSelect += ",tb1.H201007 as tb1_H201007"
        myStrSQLSelect += ",tb1.H201008 as tb1_H201008"
        myStrSQLSelect += ",tb1.H201009 as tb1_H201009"

        ' Group 1 of the H20 block, filled from tb2_H0011.
        myStrSQLSelect += ",tb1.H201101 as tb1_H201101"
        myStrSQLSelect += ",tb1.H201102 as tb1_H201102"
        myStrSQLSelect += ",tb1.H201103 as tb1_H201103"
        myStrSQLSelect += ",tb1.H201104 as tb1_H201104"
        myStrSQLSelect += ",tb1.H201105 as tb1_H201105"
        myStrSQLSelect += ",tb1.H201106 as tb1_H201106"
        myStrSQLSelect += ",tb1.H201107 as tb1_H201107"
        myStrSQLSelect += ",tb1.H201108 as tb1_H201108"
        myStrSQLSelect += ",tb1.H201109 as tb1_H201109"

        ' Group 2 of the H20 block, filled from tb2_H0012.
        myStrSQLSelect += ",tb1.H201201 as tb1_H201201"
        myStrSQLSelect += ",tb1.H201202 as tb1_H201202"
        myStrSQLSelect += ",tb1.H201203 as tb1_H201203"
        myStrSQLSelect += ",tb1.H201204 as tb1_H201204"
        myStrSQLSelect += ",tb1.H201205 as tb1_H201205"
        myStrSQLSelect += ",tb1.H201206 as tb1_H201206"
        myStrSQLSelect += ",tb1.H201207 as tb1_H201207"
        myStrSQLSelect += ",tb1.H201208 as tb1_H201208"
        myStrSQLSelect += ",tb1.H201209 as tb1_H201209"

        ' Group 3 of the H20 block, filled from tb2_H0013.
        myStrSQLSelect += ",tb1.H201301 as tb1_H201301"
        myStrSQLSelect += ",tb1.H201302 as tb1_H201302"
        myStrSQLSelect += ",tb1.H201303 as tb1_H201303"
        myStrSQLSelect += ",tb1.H201304 as tb1_H201304"
        myStrSQLSelect += ",tb1.H201305 as tb1_H201305"
        myStrSQLSelect += ",tb1.H201306 as tb1_H201306"
        myStrSQLSelect += ",tb1.H201307 as tb1_H201307"
        myStrSQLSelect += ",tb1.H201308 as tb1_H201308"
        myStrSQLSelect += ",tb1.H201309 as tb1_H201309"

        ' Group 4 of the H20 block, filled from tb2_H0014.
        myStrSQLSelect += ",tb1.H201401 as tb1_H201401"
        myStrSQLSelect += ",tb1.H201402 as tb1_H201402"
        myStrSQLSelect += ",tb1.H201403 as tb1_H201403"
        myStrSQLSelect += ",tb1.H201404 as tb1_H201404"
        myStrSQLSelect += ",tb1.H201405 as tb1_H201405"
        myStrSQLSelect += ",tb1.H201406 as tb1_H201406"
        myStrSQLSelect += ",tb1.H201407 as tb1_H201407"
        myStrSQLSelect += ",tb1.H201408 as tb1_H201408"
        myStrSQLSelect += ",tb1.H201409 as tb1_H201409"

        ' Group 5 of the H20 block, filled from tb2_H0015.
        myStrSQLSelect += ",tb1.H201501 as tb1_H201501"
        myStrSQLSelect += ",tb1.H201502 as tb1_H201502"
        myStrSQLSelect += ",tb1.H201503 as tb1_H201503"
        myStrSQLSelect += ",tb1.H201504 as tb1_H201504"
        myStrSQLSelect += ",tb1.H201505 as tb1_H201505"
        myStrSQLSelect += ",tb1.H201506 as tb1_H201506"
        myStrSQLSelect += ",tb1.H201507 as tb1_H201507"
        myStrSQLSelect += ",tb1.H201508 as tb1_H201508"
        myStrSQLSelect += ",tb1.H201509 as tb1_H201509"

        ' Group 6 of the H20 block, filled from tb2_H0016.
        myStrSQLSelect += ",tb1.H201601 as tb1_H201601"
        myStrSQLSelect += ",tb1.H201602 as tb1_H201602"
        myStrSQLSelect += ",tb1.H201603 as tb1_H201603"
        myStrSQLSelect += ",tb1.H201604 as tb1_H201604"
        myStrSQLSelect += ",tb1.H201605 as tb1_H201605"
        myStrSQLSelect += ",tb1.H201606 as tb1_H201606"
        myStrSQLSelect += ",tb1.H201607 as tb1_H201607"
        myStrSQLSelect += ",tb1.H201608 as tb1_H201608"
        myStrSQLSelect += ",tb1.H201609 as tb1_H201609"

        ' Group 7 of the H20 block, filled from tb2_H0017.
        myStrSQLSelect += ",tb1.H201701 as tb1_H201701"
        myStrSQLSelect += ",tb1.H201702 as tb1_H201702"
        myStrSQLSelect += ",tb1.H201703 as tb1_H201703"
        myStrSQLSelect += ",tb1.H201704 as tb1_H201704"
        myStrSQLSelect += ",tb1.H201705 as tb1_H201705"
        myStrSQLSelect += ",tb1.H201706 as tb1_H201706"
        myStrSQLSelect += ",tb1.H201707 as tb1_H201707"
        myStrSQLSelect += ",tb1.H201708 as tb1_H201708"
        myStrSQLSelect += ",tb1.H201709 as tb1_H201709"

        ' Group 8 of the H20 block, filled from tb2_H0018.
        myStrSQLSelect += ",tb1.H201801 as tb1_H201801"
        myStrSQLSelect += ",tb1.H201802 as tb1_H201802"
        myStrSQLSelect += ",tb1.H201803 as tb1_H201803"
        myStrSQLSelect += ",tb1.H201804 as tb1_H201804"
        myStrSQLSelect += ",tb1.H201805 as tb1_H201805"
        myStrSQLSelect += ",tb1.H201806 as tb1_H201806"
        myStrSQLSelect += ",tb1.H201807 as tb1_H201807"
        myStrSQLSelect += ",tb1.H201808 as tb1_H201808"
        myStrSQLSelect += ",tb1.H201809 as tb1_H201809"

        ' Group 9 of the H20 block, filled from tb2_H0019.
        myStrSQLSelect += ",tb1.H201901 as tb1_H201901"
        myStrSQLSelect += ",tb1.H201902 as tb1_H201902"
        myStrSQLSelect += ",tb1.H201903 as tb1_H201903"
        myStrSQLSelect += ",tb1.H201904 as tb1_H201904"
        myStrSQLSelect += ",tb1.H201905 as tb1_H201905"
        myStrSQLSelect += ",tb1.H201906 as tb1_H201906"
        myStrSQLSelect += ",tb1.H201907 as tb1_H201907"
        myStrSQLSelect += ",tb1.H201908 as tb1_H201908"
        myStrSQLSelect += ",tb1.H201909 as tb1_H201909"

        ' DIV decides which slot every value lands in. It is read through the tb2_DIV alias in
        ' each If test of the loop.
        myStrSQLSelect += ",tb2.DIV as tb2_DIV"
        ' The ten columns H0010 to H0019 are the values copied. The last digit of each name is the
        ' group digit of the HENYFINP1 column it is written to.
        myStrSQLSelect += ",tb2.H0010 as tb2_H0010"
        myStrSQLSelect += ",tb2.H0011 as tb2_H0011"
        myStrSQLSelect += ",tb2.H0012 as tb2_H0012"
        myStrSQLSelect += ",tb2.H0013 as tb2_H0013"
        myStrSQLSelect += ",tb2.H0014 as tb2_H0014"
        myStrSQLSelect += ",tb2.H0015 as tb2_H0015"
        myStrSQLSelect += ",tb2.H0016 as tb2_H0016"
        myStrSQLSelect += ",tb2.H0017 as tb2_H0017"
        myStrSQLSelect += ",tb2.H0018 as tb2_H0018"
        ' H0019 feeds the last group, slots H101901 to H101909 and H201901 to H201909.
        myStrSQLSelect += ",tb2.H0019 as tb2_H0019"

        ' Selected under the same tb2_ prefix as the other tb2 columns.
        myStrSQLSelect += ",tb2.H0161 as tb2_H0161"

        'From
        myStrSQLSelect += " from HENYFINP1 as tb1"
        'Join
        myStrSQLSelect += " inner join HENY101F21 as tb2 on "
        ' An inner join on all three key parts. A HENYFINP1 row with no HENY101F21 match is never
        ' returned and so never updated. A row with several DIV rows comes back once per DIV,
        ' receiving several separate UPDATEs.
        myStrSQLSelect += "tb1.NENDO =  tb2.NENDO and "
        ' TCD is compared column to column here. The literal filter on tb1.TCD in the WHERE clause
        ' narrows both sides at once.
        myStrSQLSelect += "tb1.TCD =  tb2.TCD and "
        ' HCD closes the key, so each result row names exactly one HENYFINP1 row for the UPDATE to
        ' target.
        myStrSQLSelect += "tb1.HCD =  tb2.HCD"
        'Where
        myStrSQLSelect += " where "
        ' BETWEEN is inclusive, so DIV 1 and DIV 30 both pass, and a NULL DIV never passes. The
        ' loop only acts on DIV 1 to 9 and 16 to 24. A row with DIV 10 to 15 or 25 to 30 still
        ' produces an UPDATE, but it only sets NENDO to its current value.
        myStrSQLSelect += "tb2.DIV between 1 and 30"

        ' gﾈﾝﾄﾞ is converted with CStr and has each single quote doubled before being wrapped in
        ' quotes, so the comparison is against a string literal.
        myStrSQLSelect += " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is appended as its ToString text with no quotes, so TCD is compared as a
        ' bare literal. The UPDATE's WHERE clause treats TCD the same way.
        myStrSQLSelect += " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        'Order By
        myStrSQLSelect += " order by tb2.DIV;"

        ' The Try covers both the read and every UPDATE, so a failure at any point reaches the
        ' same Catch and the same Finally.
        Try

            '読取
            myReader = db.ExecuteSql2(myStrSQLSelect, -1)

            ' With no matching rows, the loop is skipped and execution falls through to setting
            ' pRtn True, so an empty result counts as success.
            If myReader.HasRows = True Then

                ' Rows arrive in ascending DIV order. For one key, the DIV 1 update runs before
                ' the DIV 2 update, and so on, with rows for other HCD values interleaved between
                ' them.
                While myReader.Read

                    ' The statement is rebuilt from scratch for each row, so fragments appended
                    ' for the previous DIV never carry over into this one.
                    Dim myStrSQLUpdate = "UPDATE HENYFINP1 SET "
                    ' Setting NENDO to its own value gives the SET list a fixed first item. Every
                    ' conditional fragment below can then start with a comma whether zero, one or
                    ' several of them match.
                    myStrSQLUpdate += " NENDO =  " & "'" + myReader("tb1_NENDO") & "'"


                    'H10
                    '土地　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Each If below tests DIV on its own, with no ElseIf. VB compares the
                        ' reader's Object with the Integer at run time. DIV 1 to 9 choose the slot
                        ' in every H10 group. This first group is the only one written as a quoted
                        ' string, with any single quote inside doubled.
                        myStrSQLUpdate += ",H101001 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '土地　不起農
                    If myReader("tb2_DIV") = 2 Then
                        ' Worked case: a row with DIV 2 matches only the DIV 2 test in each of the
                        ' ten H10 groups. Its UPDATE therefore gets exactly ten assignments,
                        ' H101002, H101102, and so on up to H101902.
                        myStrSQLUpdate += ",H101002 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '土地　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        ' Slot 03 is written only by a DIV 3 row. No other DIV value reaches this
                        ' column.
                        myStrSQLUpdate += ",H101003 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '土地　合計
                    If myReader("tb2_DIV") = 4 Then
                        ' The slot-04 value is copied from the DIV 4 row like any other slot.
                        ' Nothing in this method sums slots 01 to 03 to produce it.
                        myStrSQLUpdate += ",H101004 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '毛田
                    If myReader("tb2_DIV") = 5 Then
                        ' Slots 05 to 08 follow the same rule: the slot number equals DIV.
                        myStrSQLUpdate += ",H101005 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '新開田
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101006 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '開田予定地（荒廃農地）
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101007 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '開田予定地（農地以外）
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101008 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 is likewise a plain copy from the DIV 9 row, not a total
                        ' computed here. If that row is missing, the column keeps its previous
                        ' value.
                        myStrSQLUpdate += ",H101009 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' From group 1 onward the value goes in as its ToString text with no
                        ' quotes, so the stored value must already read as a valid SQL literal for
                        ' the target column.
                        myStrSQLUpdate += ",H101101 =  " & myReader("tb2_H0011").ToString
                    End If

                    '畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        ' DIV 2 again, now writing group 1's slot 02 from tb2_H0011 within the
                        ' same UPDATE as H101002.
                        myStrSQLUpdate += ",H101102 =  " & myReader("tb2_H0011").ToString
                    End If


                    '畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101103 =  " & myReader("tb2_H0011").ToString
                    End If

                    '畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101104 =  " & myReader("tb2_H0011").ToString
                    End If

                    '園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101105 =  " & myReader("tb2_H0011").ToString
                    End If

                    '樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101106 =  " & myReader("tb2_H0011").ToString
                    End If

                    '山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101107 =  " & myReader("tb2_H0011").ToString
                    End If

                    '宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101108 =  " & myReader("tb2_H0011").ToString
                    End If

                    '計
                    If myReader("tb2_DIV") = 9 Then
                        ' The DIV 9 row also writes slot 09 of group 1. Each DIV row updates one
                        ' slot in all ten groups at once, never a whole group.
                        myStrSQLUpdate += ",H101109 =  " & myReader("tb2_H0011").ToString
                    End If


                    '地代　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 2 copies tb2_H0012. The group fixes which tb2 column is read, and
                        ' DIV alone fixes the two-digit suffix, so the two choices are
                        ' independent.
                        myStrSQLUpdate += ",H101201 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101202 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101203 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101204 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101205 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101206 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101207 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101208 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 2 comes straight from the DIV 9 row's H0012.
                        myStrSQLUpdate += ",H101209 =  " & myReader("tb2_H0012").ToString
                    End If


                    '物件　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 3 copies tb2_H0013 into H101301 to H101309, one slot per DIV.
                        myStrSQLUpdate += ",H101301 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101302 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101303 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101304 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101305 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101306 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101307 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101308 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　計
                    If myReader("tb2_DIV") = 9 Then
                        ' H0013 from the DIV 9 row lands in slot 09 of group 3.
                        myStrSQLUpdate += ",H101309 =  " & myReader("tb2_H0013").ToString
                    End If

                    '補助調整　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 4 copies tb2_H0014 unquoted into H101401 to H101409.
                        myStrSQLUpdate += ",H101401 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101402 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101403 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101404 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101405 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101406 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101407 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101408 =  " & myReader("tb2_H0014").ToString
                    End If


                    '補助調整　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 4, from the DIV 9 row.
                        myStrSQLUpdate += ",H101409 =  " & myReader("tb2_H0014").ToString
                    End If

                    '10％調整　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 5 copies tb2_H0015 as stored. No percentage or other arithmetic is
                        ' applied to it in this method.
                        myStrSQLUpdate += ",H101501 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101502 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101503 =  " & myReader("tb2_H0015").ToString
                    End If


                    '10％調整　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101504 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101505 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101506 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101507 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101508 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 5, from the DIV 9 row.
                        myStrSQLUpdate += ",H101509 =  " & myReader("tb2_H0015").ToString
                    End If

                    '地価　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 6 copies tb2_H0016 into H101601 to H101609.
                        myStrSQLUpdate += ",H101601 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101602 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101603 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101604 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　園 
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101605 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101606 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101607 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101608 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 6, from the DIV 9 row.
                        myStrSQLUpdate += ",H101609 =  " & myReader("tb2_H0016").ToString
                    End If

                    '課税標準額　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 7 copies tb2_H0017 into H101701 to H101709.
                        myStrSQLUpdate += ",H101701 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101702 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101703 =  " & myReader("tb2_H0017").ToString
                    End If


                    '課税標準額　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101704 =  " & myReader("tb2_H0017").ToString
                    End If


                    '課税標準額　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101705 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101706 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101707 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101708 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 7, from the DIV 9 row.
                        myStrSQLUpdate += ",H101709 =  " & myReader("tb2_H0017").ToString
                    End If

                    '賃貸　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 8 copies tb2_H0018 into H101801 to H101809.
                        myStrSQLUpdate += ",H101801 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101802 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101803 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101804 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101805 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101806 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101807 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101808 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　計
                    If myReader("tb2_DIV") = 9 Then
                        ' Slot 09 of group 8, from the DIV 9 row.
                        myStrSQLUpdate += ",H101809 =  " & myReader("tb2_H0018").ToString
                    End If

                    '課税地積　畑　農地
                    If myReader("tb2_DIV") = 1 Then
                        ' Group 9 copies tb2_H0019 and is the last H10 group. After it, a DIV 1 to
                        ' 9 row has appended its ten assignments and matches none of the H20
                        ' tests.
                        myStrSQLUpdate += ",H101901 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　不起農
                    If myReader("tb2_DIV") = 2 Then
                        myStrSQLUpdate += ",H101902 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　農地以外
                    If myReader("tb2_DIV") = 3 Then
                        myStrSQLUpdate += ",H101903 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　合計
                    If myReader("tb2_DIV") = 4 Then
                        myStrSQLUpdate += ",H101904 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　園
                    If myReader("tb2_DIV") = 5 Then
                        myStrSQLUpdate += ",H101905 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　樹園
                    If myReader("tb2_DIV") = 6 Then
                        myStrSQLUpdate += ",H101906 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　山林
                    If myReader("tb2_DIV") = 7 Then
                        myStrSQLUpdate += ",H101907 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　宅地・工場敷地他
                    If myReader("tb2_DIV") = 8 Then
                        myStrSQLUpdate += ",H101908 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　計
                    If myReader("tb2_DIV") = 9 Then
                        ' The final H10 assignment. DIV 9 is the highest value that writes into
                        ' the H10 block.
                        myStrSQLUpdate += ",H101909 =  " & myReader("tb2_H0019").ToString
                    End If

                    'H20
                    '①　納付猶予分
                    '土地　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' DIV 16 to 24 target the H20 block, with slot equal to DIV minus 15. For
                        ' example, DIV 18 gives 18 − 15 = 3, so it writes H201003 from tb2_H0010
                        ' (quoted, quotes doubled) and H201103 to H201903 from H0011 to H0019.
                        myStrSQLUpdate += ",H201001 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '土地　不起農
                    If myReader("tb2_DIV") = 17 Then
                        ' DIV 17 maps to slot 02 (17 − 15 = 2), the H20 counterpart of DIV 2 in
                        ' the H10 block.
                        myStrSQLUpdate += ",H201002 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '土地　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201003 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '土地　合計
                    If myReader("tb2_DIV") = 19 Then
                        ' Slot 04 of the H20 block is copied from the DIV 19 row, not summed from
                        ' slots 01 to 03.
                        myStrSQLUpdate += ",H201004 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '毛田
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201005 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '新開田
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201006 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '開田予定地（荒廃農地）
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201007 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '開田予定地（農地以外）
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201008 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If

                    '計
                    If myReader("tb2_DIV") = 24 Then
                        ' DIV 24 is the highest DIV that writes anything. It fills slot 09 of
                        ' every H20 group.
                        myStrSQLUpdate += ",H201009 =  " & "'" + Replace(myReader("tb2_H0010").ToString, "'", "''") & "'"
                    End If


                    '畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 1 of the H20 block, unquoted from tb2_H0011. The slot is chosen
                        ' the same way as group 0's.
                        myStrSQLUpdate += ",H201101 =  " & myReader("tb2_H0011").ToString
                    End If

                    '畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201102 =  " & myReader("tb2_H0011").ToString
                    End If


                    '畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201103 =  " & myReader("tb2_H0011").ToString
                    End If

                    '畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201104 =  " & myReader("tb2_H0011").ToString
                    End If

                    '園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201105 =  " & myReader("tb2_H0011").ToString
                    End If

                    '樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201106 =  " & myReader("tb2_H0011").ToString
                    End If

                    '山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201107 =  " & myReader("tb2_H0011").ToString
                    End If

                    '宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201108 =  " & myReader("tb2_H0011").ToString
                    End If

                    '計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 1, from the DIV 24 row.
                        myStrSQLUpdate += ",H201109 =  " & myReader("tb2_H0011").ToString
                    End If

                    '地代　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 2 of the H20 block copies tb2_H0012 into H201201 to H201209.
                        myStrSQLUpdate += ",H201201 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201202 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201203 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201204 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201205 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201206 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201207 =  " & myReader("tb2_H0012").ToString
                    End If


                    '地代　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201208 =  " & myReader("tb2_H0012").ToString
                    End If

                    '地代　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 2, from the DIV 24 row.
                        myStrSQLUpdate += ",H201209 =  " & myReader("tb2_H0012").ToString
                    End If


                    '物件　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 3 of the H20 block copies tb2_H0013.
                        myStrSQLUpdate += ",H201301 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201302 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201303 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201304 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201305 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201306 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201307 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201308 =  " & myReader("tb2_H0013").ToString
                    End If

                    '物件　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 3, from the DIV 24 row.
                        myStrSQLUpdate += ",H201309 =  " & myReader("tb2_H0013").ToString
                    End If

                    '補助調整　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 4 of the H20 block copies tb2_H0014.
                        myStrSQLUpdate += ",H201401 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201402 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201403 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201404 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201405 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201406 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201407 =  " & myReader("tb2_H0014").ToString
                    End If


                    '補助調整　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201408 =  " & myReader("tb2_H0014").ToString
                    End If

                    '補助調整　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 4, from the DIV 24 row.
                        myStrSQLUpdate += ",H201409 =  " & myReader("tb2_H0014").ToString
                    End If

                    '10％調整　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 5 of the H20 block copies tb2_H0015 unchanged.
                        myStrSQLUpdate += ",H201501 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201502 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201503 =  " & myReader("tb2_H0015").ToString
                    End If


                    '10％調整　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201504 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201505 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201506 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201507 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201508 =  " & myReader("tb2_H0015").ToString
                    End If

                    '10％調整　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 5, from the DIV 24 row.
                        myStrSQLUpdate += ",H201509 =  " & myReader("tb2_H0015").ToString
                    End If


                    '地価　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 6 of the H20 block copies tb2_H0016.
                        myStrSQLUpdate += ",H201601 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201602 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201603 =  " & myReader("tb2_H0016").ToString
                    End If


                    '地価　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201604 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　園 
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201605 =  " & myReader("tb2_H0016").ToString
                    End If
                    '地価　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201606 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201607 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201608 =  " & myReader("tb2_H0016").ToString
                    End If

                    '地価　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 6, from the DIV 24 row.
                        myStrSQLUpdate += ",H201609 =  " & myReader("tb2_H0016").ToString
                    End If

                    '課税標準額　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 7 of the H20 block copies tb2_H0017.
                        myStrSQLUpdate += ",H201701 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201702 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201703 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201704 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201705 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201706 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201707 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201708 =  " & myReader("tb2_H0017").ToString
                    End If

                    '課税標準額　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 7, from the DIV 24 row.
                        myStrSQLUpdate += ",H201709 =  " & myReader("tb2_H0017").ToString
                    End If

                    '賃貸　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 8 of the H20 block copies tb2_H0018.
                        myStrSQLUpdate += ",H201801 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201802 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201803 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201804 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201805 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201806 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201807 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201808 =  " & myReader("tb2_H0018").ToString
                    End If

                    '賃貸　計
                    If myReader("tb2_DIV") = 24 Then
                        ' Slot 09 of H20 group 8, from the DIV 24 row.
                        myStrSQLUpdate += ",H201809 =  " & myReader("tb2_H0018").ToString
                    End If


                    '課税地積　畑　農地
                    If myReader("tb2_DIV") = 16 Then
                        ' Group 9 of the H20 block copies tb2_H0019. After this, a DIV 16 to 24
                        ' row has exactly ten assignments after the NENDO one.
                        myStrSQLUpdate += ",H201901 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　不起農
                    If myReader("tb2_DIV") = 17 Then
                        myStrSQLUpdate += ",H201902 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　農地以外
                    If myReader("tb2_DIV") = 18 Then
                        myStrSQLUpdate += ",H201903 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　畑　合計
                    If myReader("tb2_DIV") = 19 Then
                        myStrSQLUpdate += ",H201904 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　園
                    If myReader("tb2_DIV") = 20 Then
                        myStrSQLUpdate += ",H201905 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　樹園
                    If myReader("tb2_DIV") = 21 Then
                        myStrSQLUpdate += ",H201906 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　山林
                    If myReader("tb2_DIV") = 22 Then
                        myStrSQLUpdate += ",H201907 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　宅地・工場敷地他
                    If myReader("tb2_DIV") = 23 Then
                        myStrSQLUpdate += ",H201908 =  " & myReader("tb2_H0019").ToString
                    End If

                    '課税地積　計
                    If myReader("tb2_DIV") = 24 Then
                        ' The last conditional fragment. Any DIV outside 1 to 9 and 16 to 24
                        ' reaches this point with only the NENDO assignment in its SET list.
                        myStrSQLUpdate += ",H201909 =  " & myReader("tb2_H0019").ToString
                    End If



                    ' The target row is named by the tb1 key of the same reader row. NENDO is
                    ' quoted, while TCD and HCD are appended bare, matching how the SELECT
                    ' filtered TCD. Every UPDATE therefore touches only the HENYFINP1 row that
                    ' produced this joined row.
                    myStrSQLUpdate += " where NENDO = '" & myReader("tb1_NENDO") & "'" & " and TCD = " & myReader("tb1_TCD") & " and HCD = " & myReader("tb1_HCD") & ";"
                    ' The statement goes to db.ExecuteSql with -1 while the reader is still on the
                    ' current row, and the next Read happens only after this call returns. If two
                    ' rows share a key and DIV, the later one overwrites the earlier.
                    db.ExecuteSql(myStrSQLUpdate, -1)

                End While
            End If

            ' Reached only after every row's UPDATE call has returned without an exception, or
            ' immediately when HasRows was False.
            pRtn = True
        Catch ex As Exception
            ' The original exception is kept as InnerException, and the message gains the method
            ' name as a prefix so the caller can see which step failed. The exception is thrown
            ' on, so pRtn is never returned in this path.
            Throw New Exception("H092FS3 " + ex.Message, ex)
        Finally
            ' myReader is still Nothing if db.ExecuteSql2 threw before assigning it. This test
            ' stops the Finally block from raising a second exception over the first.
            If myReader IsNot Nothing Then
                ' Disposing here closes the reader on success, on an empty result and on failure
                ' alike.
                myReader.Dispose()
            End If
        End Try

        ' Always True at this point: the only path with pRtn still False leaves through the throw
        ' in the Catch.
        Return pRtn

    End Function

 End Class
