Option Explicit On

Imports System.Data.Odbc

Imports Microsoft.Reporting.WebForms
Imports System.Web.UI

Partial Public Class ClsPrtput

    ''' <summary>
    ''' 表示ﾃﾞｰﾀ移し
    ''' </summary>
    Public Function H083FS3() As Boolean
        ' Copies the per-division display values from HENY09F31 into the slot columns of HENYFINP1
        ' for the year in gﾈﾝﾄﾞ and the prefecture in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. Divisions 1 to 9 fill the H1
        ' columns and divisions 10 to 18 fill the H2 columns.
        Dim dr2 As OdbcDataReader = Nothing
        ' rtn is written in just one place, after the read loop has finished, so its False
        ' starting value only stands while statements are still being run and is dropped whenever
        ' an exception leaves the method.
        Dim rtn As Boolean = False
        ' SQL holds only the select that drives the loop. Each update is built in its own local
        ' string inside the loop, so this text is not touched again once ExecuteSql2 has received
        ' it.
        Dim SQL As String = ""

        '処理内容

        '部門別1としてデータがある場合
        'データの入っているフィールドをUPDATEする

        SQL = "select "
        ' Every column carries a tb1_ or tb2_ alias because both tables have NENDO, TCD and HCD.
        ' The loop reads fields only by these alias names, such as dr2("tb1_NENDO") and
        ' dr2("tb2_DIV"), so renaming an alias here means changing every matching lookup below.
        SQL += " tb1.NENDO as tb1_NENDO"
        ' tb1_TCD is read back in the loop and written unquoted into each update's WHERE clause,
        ' so its text form has to be a plain number for that statement to parse.
        SQL += ",tb1.TCD as tb1_TCD"
        ' tb1_HCD is the third part of the key that the loop puts in each update's WHERE clause.
        ' Without it an update would match every HCD under the same year and prefecture and copy
        ' one joined row's values onto all of them.
        SQL += ",tb1.HCD as tb1_HCD"
        ' The H1 columns come family by family: nine slots H1010xx, then nine H1011xx, and so on
        ' up to H1019xx, ninety columns in all. Within a family the last two digits are the slot
        ' 01 to 09, which the loop fills for DIV 1 to 9.
        SQL += ",tb1.H101001 as tb1_H101001"
        SQL += ",tb1.H101002 as tb1_H101002"
        SQL += ",tb1.H101003 as tb1_H101003"
        SQL += ",tb1.H101004 as tb1_H101004"
        SQL += ",tb1.H101005 as tb1_H101005"
        SQL += ",tb1.H101006 as tb1_H101006"
        SQL += ",tb1.H101007 as tb1_H101007"
        SQL += ",tb1.H101008 as tb1_H101008"
        SQL += ",tb1.H101009 as tb1_H101009"
        ' Family 1 of the H1 block. The loop fills these nine slots from H0011; a row with DIV 6,
        ' for instance, writes H101106 here and leaves the other eight untouched.
        SQL += ",tb1.H101101 as tb1_H101101"
        SQL += ",tb1.H101102 as tb1_H101102"
        SQL += ",tb1.H101103 as tb1_H101103"
        SQL += ",tb1.H101104 as tb1_H101104"
        SQL += ",tb1.H101105 as tb1_H101105"
        SQL += ",tb1.H101106 as tb1_H101106"
        SQL += ",tb1.H101107 as tb1_H101107"
        SQL += ",tb1.H101108 as tb1_H101108"
        SQL += ",tb1.H101109 as tb1_H101109"
        ' Family 2, slots H101201 to H101209, filled from H0012 for DIV 1 to 9. DIV 9 writes the
        ' last of them, H101209.
        SQL += ",tb1.H101201 as tb1_H101201"
        SQL += ",tb1.H101202 as tb1_H101202"
        SQL += ",tb1.H101203 as tb1_H101203"
        SQL += ",tb1.H101204 as tb1_H101204"
        SQL += ",tb1.H101205 as tb1_H101205"
        SQL += ",tb1.H101206 as tb1_H101206"
        SQL += ",tb1.H101207 as tb1_H101207"
        SQL += ",tb1.H101208 as tb1_H101208"
        SQL += ",tb1.H101209 as tb1_H101209"
        ' Family 3, filled from H0013. A row with DIV 3 writes H101303, the third slot of this
        ' group.
        SQL += ",tb1.H101301 as tb1_H101301"
        SQL += ",tb1.H101302 as tb1_H101302"
        SQL += ",tb1.H101303 as tb1_H101303"
        SQL += ",tb1.H101304 as tb1_H101304"
        SQL += ",tb1.H101305 as tb1_H101305"
        SQL += ",tb1.H101306 as tb1_H101306"
        SQL += ",tb1.H101307 as tb1_H101307"
        SQL += ",tb1.H101308 as tb1_H101308"
        SQL += ",tb1.H101309 as tb1_H101309"
        ' Family 4, filled from H0014, one slot per DIV. DIV 1 writes H101401 and DIV 8 writes
        ' H101408.
        SQL += ",tb1.H101401 as tb1_H101401"
        SQL += ",tb1.H101402 as tb1_H101402"
        SQL += ",tb1.H101403 as tb1_H101403"
        SQL += ",tb1.H101404 as tb1_H101404"
        SQL += ",tb1.H101405 as tb1_H101405"
        SQL += ",tb1.H101406 as tb1_H101406"
        SQL += ",tb1.H101407 as tb1_H101407"
        SQL += ",tb1.H101408 as tb1_H101408"
        SQL += ",tb1.H101409 as tb1_H101409"
        ' Family 5, filled from H0015. The source's last digit 5 becomes the digit right after
        ' H101, as in H101505 for DIV 5.
        SQL += ",tb1.H101501 as tb1_H101501"
        SQL += ",tb1.H101502 as tb1_H101502"
        SQL += ",tb1.H101503 as tb1_H101503"
        SQL += ",tb1.H101504 as tb1_H101504"
        SQL += ",tb1.H101505 as tb1_H101505"
        SQL += ",tb1.H101506 as tb1_H101506"
        SQL += ",tb1.H101507 as tb1_H101507"
        SQL += ",tb1.H101508 as tb1_H101508"
        SQL += ",tb1.H101509 as tb1_H101509"
        ' Family 6, filled from H0016. DIV 2 writes H101602.
        SQL += ",tb1.H101601 as tb1_H101601"
        SQL += ",tb1.H101602 as tb1_H101602"
        SQL += ",tb1.H101603 as tb1_H101603"
        SQL += ",tb1.H101604 as tb1_H101604"
        SQL += ",tb1.H101605 as tb1_H101605"
        SQL += ",tb1.H101606 as tb1_H101606"
        SQL += ",tb1.H101607 as tb1_H101607"
        SQL += ",tb1.H101608 as tb1_H101608"
        SQL += ",tb1.H101609 as tb1_H101609"
        ' Family 7, filled from H0017. DIV 7 writes H101707.
        SQL += ",tb1.H101701 as tb1_H101701"
        SQL += ",tb1.H101702 as tb1_H101702"
        SQL += ",tb1.H101703 as tb1_H101703"
        SQL += ",tb1.H101704 as tb1_H101704"
        SQL += ",tb1.H101705 as tb1_H101705"
        SQL += ",tb1.H101706 as tb1_H101706"
        SQL += ",tb1.H101707 as tb1_H101707"
        SQL += ",tb1.H101708 as tb1_H101708"
        SQL += ",tb1.H101709 as tb1_H101709"
        ' Family 8, filled from H0018. DIV 4 writes H101804.
        SQL += ",tb1.H101801 as tb1_H101801"
        SQL += ",tb1.H101802 as tb1_H101802"
        SQL += ",tb1.H101803 as tb1_H101803"
        SQL += ",tb1.H101804 as tb1_H101804"
        SQL += ",tb1.H101805 as tb1_H101805"
        SQL += ",tb1.H101806 as tb1_H101806"
        SQL += ",tb1.H101807 as tb1_H101807"
        SQL += ",tb1.H101808 as tb1_H101808"
        SQL += ",tb1.H101809 as tb1_H101809"
        ' Family 9, the last H1 group, filled from H0019. DIV 9 writes H101909, the final H1
        ' column in this list.
        SQL += ",tb1.H101901 as tb1_H101901"
        SQL += ",tb1.H101902 as tb1_H101902"
        SQL += ",tb1.H101903 as tb1_H101903"
        SQL += ",tb1.H101904 as tb1_H101904"
        SQL += ",tb1.H101905 as tb1_H101905"
        SQL += ",tb1.H101906 as tb1_H101906"
        SQL += ",tb1.H101907 as tb1_H101907"
        SQL += ",tb1.H101908 as tb1_H101908"
        SQL += ",tb1.H101909 as tb1_H101909"

        ' These ninety columns mirror the H1 block under the prefix H2, running H2010xx to H2019xx
        ' in the same family order, and they receive the rows whose DIV is 10 to 18.
        SQL += ",tb1.H201001 as tb1_H201001"
        SQL += ",tb1.H201002 as tb1_H201002"
        SQL += ",tb1.H201003 as tb1_H201003"
        SQL += ",tb1.H201004 as tb1_H201004"
        SQL += ",tb1.H201005 as tb1_H201005"
        SQL += ",tb1.H201006 as tb1_H201006"
        SQL += ",tb1.H201007 as tb1_H201007"
        SQL += ",tb1.H201008 as tb1_H201008"
        SQL += ",tb1.H201009 as tb1_H201009"
        ' H2 family 1, filled from H0011. DIV 10 writes H201101 and DIV 15 writes H201106.
        SQL += ",tb1.H201101 as tb1_H201101"
        SQL += ",tb1.H201102 as tb1_H201102"
        SQL += ",tb1.H201103 as tb1_H201103"
        SQL += ",tb1.H201104 as tb1_H201104"
        SQL += ",tb1.H201105 as tb1_H201105"
        SQL += ",tb1.H201106 as tb1_H201106"
        SQL += ",tb1.H201107 as tb1_H201107"
        SQL += ",tb1.H201108 as tb1_H201108"
        SQL += ",tb1.H201109 as tb1_H201109"
        ' H2 family 2, filled from H0012. DIV 13 gives slot 13 minus 9, which is 04, so it writes
        ' H201204.
        SQL += ",tb1.H201201 as tb1_H201201"
        SQL += ",tb1.H201202 as tb1_H201202"
        SQL += ",tb1.H201203 as tb1_H201203"
        SQL += ",tb1.H201204 as tb1_H201204"
        SQL += ",tb1.H201205 as tb1_H201205"
        SQL += ",tb1.H201206 as tb1_H201206"
        SQL += ",tb1.H201207 as tb1_H201207"
        SQL += ",tb1.H201208 as tb1_H201208"
        SQL += ",tb1.H201209 as tb1_H201209"
        ' H2 family 3, filled from H0013. DIV 18 gives slot 09 and writes H201309.
        SQL += ",tb1.H201301 as tb1_H201301"
        SQL += ",tb1.H201302 as tb1_H201302"
        SQL += ",tb1.H201303 as tb1_H201303"
        SQL += ",tb1.H201304 as tb1_H201304"
        SQL += ",tb1.H201305 as tb1_H201305"
        SQL += ",tb1.H201306 as tb1_H201306"
        SQL += ",tb1.H201307 as tb1_H201307"
        SQL += ",tb1.H201308 as tb1_H201308"
        SQL += ",tb1.H201309 as tb1_H201309"
        ' H2 family 4, filled from H0014. DIV 11 gives slot 02 and writes H201402.
        SQL += ",tb1.H201401 as tb1_H201401"
        SQL += ",tb1.H201402 as tb1_H201402"
        SQL += ",tb1.H201403 as tb1_H201403"
        SQL += ",tb1.H201404 as tb1_H201404"
        SQL += ",tb1.H201405 as tb1_H201405"
        SQL += ",tb1.H201406 as tb1_H201406"
        SQL += ",tb1.H201407 as tb1_H201407"
        SQL += ",tb1.H201408 as tb1_H201408"
        SQL += ",tb1.H201409 as tb1_H201409"
        ' H2 family 5, filled from H0015. DIV 16 gives slot 07 and writes H201507.
        SQL += ",tb1.H201501 as tb1_H201501"
        SQL += ",tb1.H201502 as tb1_H201502"
        SQL += ",tb1.H201503 as tb1_H201503"
        SQL += ",tb1.H201504 as tb1_H201504"
        SQL += ",tb1.H201505 as tb1_H201505"
        SQL += ",tb1.H201506 as tb1_H201506"
        SQL += ",tb1.H201507 as tb1_H201507"
        SQL += ",tb1.H201508 as tb1_H201508"
        SQL += ",tb1.H201509 as tb1_H201509"
        ' H2 family 6, filled from H0016. DIV 14 gives slot 05 and writes H201605.
        SQL += ",tb1.H201601 as tb1_H201601"
        SQL += ",tb1.H201602 as tb1_H201602"
        SQL += ",tb1.H201603 as tb1_H201603"
        SQL += ",tb1.H201604 as tb1_H201604"
        SQL += ",tb1.H201605 as tb1_H201605"
        SQL += ",tb1.H201606 as tb1_H201606"
        SQL += ",tb1.H201607 as tb1_H201607"
        SQL += ",tb1.H201608 as tb1_H201608"
        SQL += ",tb1.H201609 as tb1_H201609"
        ' H2 family 7, filled from H0017. DIV 12 gives slot 03 and writes H201703.
        SQL += ",tb1.H201701 as tb1_H201701"
        SQL += ",tb1.H201702 as tb1_H201702"
        SQL += ",tb1.H201703 as tb1_H201703"
        SQL += ",tb1.H201704 as tb1_H201704"
        SQL += ",tb1.H201705 as tb1_H201705"
        SQL += ",tb1.H201706 as tb1_H201706"
        SQL += ",tb1.H201707 as tb1_H201707"
        SQL += ",tb1.H201708 as tb1_H201708"
        SQL += ",tb1.H201709 as tb1_H201709"
        ' H2 family 8, filled from H0018. DIV 17 gives slot 08 and writes H201808.
        SQL += ",tb1.H201801 as tb1_H201801"
        SQL += ",tb1.H201802 as tb1_H201802"
        SQL += ",tb1.H201803 as tb1_H201803"
        SQL += ",tb1.H201804 as tb1_H201804"
        SQL += ",tb1.H201805 as tb1_H201805"
        SQL += ",tb1.H201806 as tb1_H201806"
        SQL += ",tb1.H201807 as tb1_H201807"
        SQL += ",tb1.H201808 as tb1_H201808"
        SQL += ",tb1.H201809 as tb1_H201809"
        ' H2 family 9, filled from H0019, the last group selected from tb1. DIV 10 writes H201901
        ' and DIV 18 writes H201909.
        SQL += ",tb1.H201901 as tb1_H201901"
        SQL += ",tb1.H201902 as tb1_H201902"
        SQL += ",tb1.H201903 as tb1_H201903"
        SQL += ",tb1.H201904 as tb1_H201904"
        SQL += ",tb1.H201905 as tb1_H201905"
        SQL += ",tb1.H201906 as tb1_H201906"
        SQL += ",tb1.H201907 as tb1_H201907"
        SQL += ",tb1.H201908 as tb1_H201908"
        SQL += ",tb1.H201909 as tb1_H201909"

        ' DIV chooses which slot column receives the values. H0010 to H0019 supply the values for
        ' the ten column families written below.
        SQL += ",tb2.DIV as tb2_DIV"
        ' H0010 feeds family 0 in both blocks: H1010xx for DIV 1 to 9 and H2010xx for DIV 10 to
        ' 18. It is the one source the update wraps in quotes, so whatever it holds is written as
        ' a string literal.
        SQL += ",tb2.H0010 as tb2_H0010"
        ' H0011 to H0019 feed families 1 to 9 in order. The source's last digit is the family
        ' digit of the target, so H0013 only ever goes to a column starting H1013 or H2013.
        SQL += ",tb2.H0011 as tb2_H0011"
        SQL += ",tb2.H0012 as tb2_H0012"
        SQL += ",tb2.H0013 as tb2_H0013"
        SQL += ",tb2.H0014 as tb2_H0014"
        SQL += ",tb2.H0015 as tb2_H0015"
        SQL += ",tb2.H0016 as tb2_H0016"
        SQL += ",tb2.H0017 as tb2_H0017"
        SQL += ",tb2.H0018 as tb2_H0018"
        ' H0019 is the last source. It reaches H101909 for DIV 9 and H201909 for DIV 18.
        SQL += ",tb2.H0019 as tb2_H0019"

        ' HENYFINP1 is both the table read here as tb1 and the table every update writes. The
        ' update names it without the alias and picks its rows only through NENDO, TCD and HCD.
        SQL += " from HENYFINP1 as tb1"
        ' The inner join means a tb1 record with no tb2 row for the year and prefecture is never
        ' updated. Its slot columns keep whatever they held before.
        SQL += " inner join HENY09F31 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Rows with DIV outside 1 to 18 never reach the loop. Every DIV that does arrive matches
        ' exactly one of the slot tests below.
        SQL += " where tb2.DIV between 1 and 18"

        ' NENDO is compared as a quoted text literal with single quotes doubled. The update below
        ' quotes it the same way.
        SQL += " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "'"
        ' TCD is appended unquoted, so the prefecture number is compared as a number.
        SQL += " and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' Each DIV writes its own set of columns, so this order only decides the outcome when the
        ' join returns the same NENDO, TCD, HCD and DIV twice. In that case the row read last
        ' leaves its values in place.
        SQL += " order by tb2.DIV"

        ' The select ends with a semicolon, the same way each update built in the loop ends.
        SQL += ";"

        ' The select text is finished before this Try, so an exception raised while building it,
        ' for instance if CStr cannot convert gﾈﾝﾄﾞ, leaves the method without the H083FS3 prefix
        ' that the Catch below puts on every other failure.
        Try
            ' The reader is walked forward once with Read and stays open for the whole loop. Each
            ' update is sent through db.ExecuteSql while it is still open, so the loop depends on
            ' db accepting a second command during an open reader.
            dr2 = db.ExecuteSql2(SQL, -1)

            ' An empty result skips the loop, updates nothing and still reaches the success flag.
            If dr2.HasRows Then

                ' One UPDATE per joined row. A record with tb2 rows for all eighteen divisions is
                ' updated eighteen times. Each pass fills only that division's slot in each of the
                ' ten column families, so the passes write disjoint columns and do not overwrite
                ' each other.
                While dr2.Read

                    ' The statement is rebuilt from scratch for every row, so clauses from the
                    ' previous division never carry over.
                    Dim sqlstrMa As String = "UPDATE HENYFINP1 SET "
                    ' SET starts with a no-op NENDO = NENDO so the list is never empty and every
                    ' later clause can begin with a comma, whatever the DIV. This assignment
                    ' writes back the value just read, so the key columns never change. The rows
                    ' the open reader still has to return keep matching the join and the later
                    ' WHERE clauses.
                    sqlstrMa += " NENDO =  " & "'" + Replace(dr2("tb1_NENDO").ToString, "'", "''") + "'"

                    ' For DIV 1 to 9 the target name is "H1" + "01" + the last digit of the source
                    ' field (0 to 9, from H0010 to H0019) + the two-digit DIV. For example, DIV 4
                    ' writes H101004 from H0010, H101104 from H0011, and so on up to H101904 from
                    ' H0019. None of these tests can match DIV 10 to 18.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        ' Only H0010 is written as a quoted text literal, with any single quote
                        ' doubled so the literal stays intact. A DBNull here becomes an empty
                        ' string.
                        sqlstrMa += ",H101001 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' DIV 2 takes the second slot. If H0010 holds ab'c, the clause becomes
                    ' ,H101002 =  'ab''c', and the doubled quote keeps the literal closing at the
                    ' right place.
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101002 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' These tests are separate If blocks rather than an ElseIf chain, so DIV is
                    ' read and compared nine times for this family. Because the compared values
                    ' are all different, at most one of them adds a clause.
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101003 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    ' For DIV 4 the name is built from H1, then 01, then the source digit 0 from
                    ' H0010, then 04, which gives H101004.
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101004 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101005 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101006 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101007 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101008 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101009 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If

                    ' H0011 to H0019 are appended without quotes, so their text goes in as a
                    ' numeric literal exactly as ToString renders it. A DBNull renders as empty
                    ' text, which leaves nothing after the equals sign.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        ' ToString formats numeric values with the current culture, so the literal
                        ' written for H101101 follows that culture's number format. A stored 250
                        ' gives the clause ,H101101 =  250.
                        sqlstrMa += ",H101101 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101102 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101103 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101104 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101105 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101106 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101107 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101108 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101109 =  " & dr2("tb2_H0011").ToString
                    End If

                    ' Family 2 of H1 takes H0012. A row with DIV 5 and H0012 equal to 7 adds
                    ' ,H101205 =  7, and the other eight tests in this group add nothing.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101201 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101202 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101203 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101204 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101205 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101206 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101207 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101208 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101209 =  " & dr2("tb2_H0012").ToString
                    End If

                    ' Family 3 takes H0013. DIV 3 adds H101303.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101301 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101302 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101303 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101304 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101305 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101306 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101307 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101308 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101309 =  " & dr2("tb2_H0013").ToString
                    End If

                    ' Family 4 takes H0014. DIV 8 adds H101408.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101401 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101402 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101403 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101404 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101405 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101406 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101407 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101408 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101409 =  " & dr2("tb2_H0014").ToString
                    End If

                    ' Family 5 takes H0015. DIV 1 adds H101501.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101501 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101502 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101503 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101504 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101505 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101506 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101507 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101508 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101509 =  " & dr2("tb2_H0015").ToString
                    End If

                    ' Family 6 takes H0016. DIV 6 adds H101606.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101601 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101602 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101603 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101604 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101605 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101606 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101607 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101608 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101609 =  " & dr2("tb2_H0016").ToString
                    End If
                    ' Family 7 takes H0017. DIV 9 adds H101709.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101701 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101702 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101703 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101704 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101705 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101706 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101707 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101708 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101709 =  " & dr2("tb2_H0017").ToString
                    End If

                    ' Family 8 takes H0018. DIV 2 adds H101802.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101801 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101802 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101803 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101804 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101805 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101806 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101807 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101808 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101809 =  " & dr2("tb2_H0018").ToString
                    End If

                    ' Family 9 takes H0019 and is the last H1 group. After it a row with DIV 1 to
                    ' 9 has collected all ten of its clauses, and every H2 test below adds nothing
                    ' for it.
                    If dr2("tb2_DIV") = 1 _
                    Then
                        sqlstrMa += ",H101901 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 2 _
                    Then
                        sqlstrMa += ",H101902 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 3 _
                    Then
                        sqlstrMa += ",H101903 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 4 _
                    Then
                        sqlstrMa += ",H101904 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 5 _
                    Then
                        sqlstrMa += ",H101905 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 6 _
                    Then
                        sqlstrMa += ",H101906 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 7 _
                    Then
                        sqlstrMa += ",H101907 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 8 _
                    Then
                        sqlstrMa += ",H101908 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 9 _
                    Then
                        sqlstrMa += ",H101909 =  " & dr2("tb2_H0019").ToString
                    End If

                    ' For DIV 10 to 18 the prefix becomes "H2" and the slot is DIV minus 9. For
                    ' example, DIV 12 goes to slot 03: H201003 from H0010, H201103 from H0011, and
                    ' so on up to H201903 from H0019. Whatever the DIV from 1 to 18, exactly ten
                    ' clauses are added, so each UPDATE has eleven assignments including NENDO.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        ' DIV 10 is the first H2 slot. As in the H1 block, H0010 is quoted with
                        ' its single quotes doubled, giving a clause such as ,H201001 =  'x'.
                        sqlstrMa += ",H201001 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        ' DIV 11 minus 9 is 2, so this clause targets H201002.
                        sqlstrMa += ",H201002 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201003 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201004 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201005 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201006 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201007 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201008 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        ' DIV 18 is the upper end of the select's between range and maps to slot
                        ' 09, H201009. No test in the loop handles a DIV above 18.
                        sqlstrMa += ",H201009 =  " & "'" + Replace(dr2("tb2_H0010").ToString, "'", "''") + "'"
                    End If

                    ' Same unquoted numeric handling as the H1 block: the text of H0011 to H0019
                    ' is inserted as is, so each value must render as a number.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        ' H2 family 1 takes H0011 unquoted. A row with DIV 14 and H0011 equal to 3
                        ' adds ,H201105 =  3.
                        sqlstrMa += ",H201101 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201102 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201103 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201104 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201105 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201106 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201107 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201108 =  " & dr2("tb2_H0011").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201109 =  " & dr2("tb2_H0011").ToString
                    End If

                    ' H2 family 2 takes H0012. DIV 17 adds H201208.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201201 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201202 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201203 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201204 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201205 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201206 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201207 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201208 =  " & dr2("tb2_H0012").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201209 =  " & dr2("tb2_H0012").ToString
                    End If

                    ' H2 family 3 takes H0013. DIV 12 adds H201303.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201301 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201302 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201303 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201304 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201305 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201306 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201307 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201308 =  " & dr2("tb2_H0013").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201309 =  " & dr2("tb2_H0013").ToString
                    End If

                    ' H2 family 4 takes H0014. DIV 15 adds H201406.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201401 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201402 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201403 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201404 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201405 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201406 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201407 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201408 =  " & dr2("tb2_H0014").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201409 =  " & dr2("tb2_H0014").ToString
                    End If

                    ' H2 family 5 takes H0015. DIV 10 adds H201501.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201501 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201502 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201503 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201504 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201505 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201506 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201507 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201508 =  " & dr2("tb2_H0015").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201509 =  " & dr2("tb2_H0015").ToString
                    End If

                    ' H2 family 6 takes H0016. DIV 16 adds H201607.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201601 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201602 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201603 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201604 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201605 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201606 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201607 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201608 =  " & dr2("tb2_H0016").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201609 =  " & dr2("tb2_H0016").ToString
                    End If

                    ' H2 family 7 takes H0017. DIV 13 adds H201704.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201701 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201702 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201703 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201704 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201705 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201706 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201707 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201708 =  " & dr2("tb2_H0017").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201709 =  " & dr2("tb2_H0017").ToString
                    End If

                    ' H2 family 8 takes H0018. DIV 18 adds H201809.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201801 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201802 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201803 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201804 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201805 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201806 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201807 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201808 =  " & dr2("tb2_H0018").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        sqlstrMa += ",H201809 =  " & dr2("tb2_H0018").ToString
                    End If

                    ' H2 family 9 takes H0019 and is the last group. After it every SET clause for
                    ' this row is in place, and the WHERE part can follow.
                    If dr2("tb2_DIV") = 10 _
                    Then
                        sqlstrMa += ",H201901 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 11 _
                    Then
                        sqlstrMa += ",H201902 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 12 _
                    Then
                        sqlstrMa += ",H201903 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 13 _
                    Then
                        sqlstrMa += ",H201904 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 14 _
                    Then
                        sqlstrMa += ",H201905 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 15 _
                    Then
                        sqlstrMa += ",H201906 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 16 _
                    Then
                        sqlstrMa += ",H201907 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 17 _
                    Then
                        sqlstrMa += ",H201908 =  " & dr2("tb2_H0019").ToString
                    End If
                    If dr2("tb2_DIV") = 18 _
                    Then
                        ' Each clause begins with its own comma and none ends with one, so the SET
                        ' list never has a trailing comma and the WHERE text can be appended
                        ' directly after the last clause.
                        sqlstrMa += ",H201909 =  " & dr2("tb2_H0019").ToString
                    End If

                    ' The WHERE clause uses the three join keys taken from the same joined row.
                    ' The update therefore lands on the tb1 records that produced this row, not on
                    ' the whole year.
                    sqlstrMa += " where NENDO = '" & Replace(dr2("tb1_NENDO").ToString, "'", "''") & "'"

                    ' TCD and HCD are appended unquoted, so they are compared as numbers, as in
                    ' the select above.
                    sqlstrMa += " and TCD = " & dr2("tb1_TCD")

                    ' dr2("tb1_HCD") is an Object joined with &, so its text form goes straight
                    ' into the statement. A value of 5 gives and HCD = 5.
                    sqlstrMa += " and HCD = " & dr2("tb1_HCD")

                    ' For a row with NENDO A, TCD 13, HCD 5 and DIV 4 the finished text reads
                    ' UPDATE HENYFINP1 SET  NENDO =  'A',H101004 =  '…',H101104 =  … through
                    ' ,H101904 =  … where NENDO = 'A' and TCD = 13 and HCD = 5;
                    sqlstrMa += ";"

                    ' Each UPDATE runs at once, while the reader is still open, one round trip per
                    ' joined row. No transaction is opened in this method. If a later statement
                    ' fails, the updates already run stay in place; this method does not undo
                    ' them.
                    db.ExecuteSql(sqlstrMa, -1)

                End While
            End If
            ' Reached only after every joined row has been read and its UPDATE has run, or when
            ' there were no rows at all.
            rtn = True

        Catch ex As Exception
            ' The method name is put in front of the message so the caller can tell which step
            ' failed, and the original exception is kept as the inner exception. This covers
            ' failures in the select, in reading, and in any single update.
            Throw New Exception("H083FS3 " & ex.Message, ex)

        Finally
            ' dr2 is still Nothing when ExecuteSql2 throws before it returns, so it is disposed
            ' only when it was assigned. The reader is released on both the success path and the
            ' failure path.
            If dr2 IsNot Nothing Then
                ' Dispose runs only after the last update has been sent or the Catch has built its
                ' wrapped exception. The reader therefore stays open for the entire loop and is
                ' closed before control returns to the caller.
                dr2.Dispose()
            End If

        End Try

        ' Every failure leaves through the Throw above, so when this line is reached rtn is always
        ' True. Callers see either True or an exception, never False.
        Return rtn

    End Function

End Class
