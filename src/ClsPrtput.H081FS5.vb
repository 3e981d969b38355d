Option Strict Off
Imports System.Math
Imports SELNETIX.clsDataConnect
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports Microsoft.VisualBasic

Partial Public Class ClsPrtput

    '*********************************************************************************
    '　機能：決算概要全ＶＥＲを変換する
    '　引数：なし
    '　戻値：なし
    '***********************************************************************
    Function H081FS5() As Boolean

        ' This copies H0010 to H0019 and H0161 from HENY09F11 into the per-DIV columns of
        ' HENYFINP12. It works on the NENDO in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, one update per
        ' joined row. The reader is declared before Try so Finally can reach it.
        Dim dataReader As OdbcDataReader = Nothing
        ' In VB the function name doubles as the return variable, and whatever it holds at End
        ' Function is what the caller gets back. It is set to False here, before any database
        ' call, and becomes True only after the read loop has ended.
        H081FS5 = False
        ' Every column gets a tb1_ or tb2_ alias because both tables carry NENDO, TCD and HCD. The
        ' reader is indexed by these aliases below, so a renamed alias must be renamed at every
        ' lookup.
        Dim SqlText As String = "select "
        ' tb1_NENDO is read twice for every row in the loop, once for the SET item and once for
        ' the where clause, so both parts of a statement carry the same year value. From the next
        ' line on, each fragment starts with its own comma, and only this first column has none.
        SqlText &= " tb1.NENDO as tb1_NENDO"
        ' The select's filter fixes tb1.TCD to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, so every row read back carries that
        ' one TCD. It is still read for each row because each update builds its where clause from
        ' the reader, not from the global.
        SqlText &= ",tb1.TCD as tb1_TCD"
        ' HCD is the one key the filter leaves open, so a single run can update several tb1 rows,
        ' one for each HCD found in both tables for the chosen NENDO and TCD. Each of those rows
        ' then gets one statement per matching DIV.
        SqlText &= ",tb1.HCD as tb1_HCD"
        ' The tb1 names follow one layout: H10, then a two-digit item from 10 to 19, then a
        ' two-digit slot from 01 to 15. H101001 to H101015 are the fifteen slots of item 10, and
        ' the H0010 branches in the loop write to these columns.
        SqlText &= ",tb1.H101001 as tb1_H101001"
        SqlText &= ",tb1.H101002 as tb1_H101002"
        SqlText &= ",tb1.H101003 as tb1_H101003"
        SqlText &= ",tb1.H101004 as tb1_H101004"
        SqlText &= ",tb1.H101005 as tb1_H101005"
        SqlText &= ",tb1.H101006 as tb1_H101006"
        SqlText &= ",tb1.H101007 as tb1_H101007"
        SqlText &= ",tb1.H101008 as tb1_H101008"
        SqlText &= ",tb1.H101009 as tb1_H101009"
        SqlText &= ",tb1.H101010 as tb1_H101010"
        SqlText &= ",tb1.H101011 as tb1_H101011"
        SqlText &= ",tb1.H101012 as tb1_H101012"
        SqlText &= ",tb1.H101013 as tb1_H101013"
        SqlText &= ",tb1.H101014 as tb1_H101014"
        SqlText &= ",tb1.H101015 as tb1_H101015"
        ' These are the item 11 slots. In the loop, the H0011 value of a tb2 row goes into exactly
        ' one of them, chosen by DIV: H101101 for DIV 1 through H101115 for DIV 15.
        SqlText &= ",tb1.H101101 as tb1_H101101"
        SqlText &= ",tb1.H101102 as tb1_H101102"
        SqlText &= ",tb1.H101103 as tb1_H101103"
        SqlText &= ",tb1.H101104 as tb1_H101104"
        SqlText &= ",tb1.H101105 as tb1_H101105"
        SqlText &= ",tb1.H101106 as tb1_H101106"
        SqlText &= ",tb1.H101107 as tb1_H101107"
        SqlText &= ",tb1.H101108 as tb1_H101108"
        SqlText &= ",tb1.H101109 as tb1_H101109"
        SqlText &= ",tb1.H101110 as tb1_H101110"
        SqlText &= ",tb1.H101111 as tb1_H101111"
        SqlText &= ",tb1.H101112 as tb1_H101112"
        SqlText &= ",tb1.H101113 as tb1_H101113"
        SqlText &= ",tb1.H101114 as tb1_H101114"
        SqlText &= ",tb1.H101115 as tb1_H101115"
        ' These are the item 12 slots, filled from H0012. Each fifteen-line block here lines up
        ' slot for slot with a fifteen-branch group in the loop. A slot added to one must also be
        ' added to the other, to the DIV range of the filter and to every other group.
        SqlText &= ",tb1.H101201 as tb1_H101201"
        SqlText &= ",tb1.H101202 as tb1_H101202"
        SqlText &= ",tb1.H101203 as tb1_H101203"
        SqlText &= ",tb1.H101204 as tb1_H101204"
        SqlText &= ",tb1.H101205 as tb1_H101205"
        SqlText &= ",tb1.H101206 as tb1_H101206"
        SqlText &= ",tb1.H101207 as tb1_H101207"
        SqlText &= ",tb1.H101208 as tb1_H101208"
        SqlText &= ",tb1.H101209 as tb1_H101209"
        SqlText &= ",tb1.H101210 as tb1_H101210"
        SqlText &= ",tb1.H101211 as tb1_H101211"
        SqlText &= ",tb1.H101212 as tb1_H101212"
        SqlText &= ",tb1.H101213 as tb1_H101213"
        SqlText &= ",tb1.H101214 as tb1_H101214"
        SqlText &= ",tb1.H101215 as tb1_H101215"
        ' These are the item 13 slots, filled from H0013. For example, a tb2 row with DIV 9 has
        ' its H0013 written to H101309, and the other fourteen columns in this block keep whatever
        ' they held.
        SqlText &= ",tb1.H101301 as tb1_H101301"
        SqlText &= ",tb1.H101302 as tb1_H101302"
        SqlText &= ",tb1.H101303 as tb1_H101303"
        SqlText &= ",tb1.H101304 as tb1_H101304"
        SqlText &= ",tb1.H101305 as tb1_H101305"
        SqlText &= ",tb1.H101306 as tb1_H101306"
        SqlText &= ",tb1.H101307 as tb1_H101307"
        SqlText &= ",tb1.H101308 as tb1_H101308"
        SqlText &= ",tb1.H101309 as tb1_H101309"
        SqlText &= ",tb1.H101310 as tb1_H101310"
        SqlText &= ",tb1.H101311 as tb1_H101311"
        SqlText &= ",tb1.H101312 as tb1_H101312"
        SqlText &= ",tb1.H101313 as tb1_H101313"
        SqlText &= ",tb1.H101314 as tb1_H101314"
        SqlText &= ",tb1.H101315 as tb1_H101315"
        ' These are the item 14 slots, filled from H0014. A slot whose DIV has no tb2 row for this
        ' NENDO, TCD and HCD is set by no statement. It keeps its earlier value rather than being
        ' cleared.
        SqlText &= ",tb1.H101401 as tb1_H101401"
        SqlText &= ",tb1.H101402 as tb1_H101402"
        SqlText &= ",tb1.H101403 as tb1_H101403"
        SqlText &= ",tb1.H101404 as tb1_H101404"
        SqlText &= ",tb1.H101405 as tb1_H101405"
        SqlText &= ",tb1.H101406 as tb1_H101406"
        SqlText &= ",tb1.H101407 as tb1_H101407"
        SqlText &= ",tb1.H101408 as tb1_H101408"
        SqlText &= ",tb1.H101409 as tb1_H101409"
        SqlText &= ",tb1.H101410 as tb1_H101410"
        SqlText &= ",tb1.H101411 as tb1_H101411"
        SqlText &= ",tb1.H101412 as tb1_H101412"
        SqlText &= ",tb1.H101413 as tb1_H101413"
        SqlText &= ",tb1.H101414 as tb1_H101414"
        SqlText &= ",tb1.H101415 as tb1_H101415"
        ' These are the item 15 slots, filled from H0015. As a traced example, DIV 10 supplies the
        ' suffix 10 directly, so H0015 lands in H101510.
        SqlText &= ",tb1.H101501 as tb1_H101501"
        SqlText &= ",tb1.H101502 as tb1_H101502"
        SqlText &= ",tb1.H101503 as tb1_H101503"
        SqlText &= ",tb1.H101504 as tb1_H101504"
        SqlText &= ",tb1.H101505 as tb1_H101505"
        SqlText &= ",tb1.H101506 as tb1_H101506"
        SqlText &= ",tb1.H101507 as tb1_H101507"
        SqlText &= ",tb1.H101508 as tb1_H101508"
        SqlText &= ",tb1.H101509 as tb1_H101509"
        SqlText &= ",tb1.H101510 as tb1_H101510"
        SqlText &= ",tb1.H101511 as tb1_H101511"
        SqlText &= ",tb1.H101512 as tb1_H101512"
        SqlText &= ",tb1.H101513 as tb1_H101513"
        SqlText &= ",tb1.H101514 as tb1_H101514"
        SqlText &= ",tb1.H101515 as tb1_H101515"
        ' These are the item 16 slots, filled from H0016 by the matching group of branches in the
        ' loop.
        SqlText &= ",tb1.H101601 as tb1_H101601"
        SqlText &= ",tb1.H101602 as tb1_H101602"
        SqlText &= ",tb1.H101603 as tb1_H101603"
        SqlText &= ",tb1.H101604 as tb1_H101604"
        SqlText &= ",tb1.H101605 as tb1_H101605"
        SqlText &= ",tb1.H101606 as tb1_H101606"
        SqlText &= ",tb1.H101607 as tb1_H101607"
        SqlText &= ",tb1.H101608 as tb1_H101608"
        SqlText &= ",tb1.H101609 as tb1_H101609"
        SqlText &= ",tb1.H101610 as tb1_H101610"
        SqlText &= ",tb1.H101611 as tb1_H101611"
        SqlText &= ",tb1.H101612 as tb1_H101612"
        SqlText &= ",tb1.H101613 as tb1_H101613"
        SqlText &= ",tb1.H101614 as tb1_H101614"
        SqlText &= ",tb1.H101615 as tb1_H101615"
        ' These are the item 17 slots, filled from H0017 by the matching group of branches in the
        ' loop.
        SqlText &= ",tb1.H101701 as tb1_H101701"
        SqlText &= ",tb1.H101702 as tb1_H101702"
        SqlText &= ",tb1.H101703 as tb1_H101703"
        SqlText &= ",tb1.H101704 as tb1_H101704"
        SqlText &= ",tb1.H101705 as tb1_H101705"
        SqlText &= ",tb1.H101706 as tb1_H101706"
        SqlText &= ",tb1.H101707 as tb1_H101707"
        SqlText &= ",tb1.H101708 as tb1_H101708"
        SqlText &= ",tb1.H101709 as tb1_H101709"
        SqlText &= ",tb1.H101710 as tb1_H101710"
        SqlText &= ",tb1.H101711 as tb1_H101711"
        SqlText &= ",tb1.H101712 as tb1_H101712"
        SqlText &= ",tb1.H101713 as tb1_H101713"
        SqlText &= ",tb1.H101714 as tb1_H101714"
        SqlText &= ",tb1.H101715 as tb1_H101715"
        ' These are the item 18 slots, filled from H0018 by the matching group of branches in the
        ' loop.
        SqlText &= ",tb1.H101801 as tb1_H101801"
        SqlText &= ",tb1.H101802 as tb1_H101802"
        SqlText &= ",tb1.H101803 as tb1_H101803"
        SqlText &= ",tb1.H101804 as tb1_H101804"
        SqlText &= ",tb1.H101805 as tb1_H101805"
        SqlText &= ",tb1.H101806 as tb1_H101806"
        SqlText &= ",tb1.H101807 as tb1_H101807"
        SqlText &= ",tb1.H101808 as tb1_H101808"
        SqlText &= ",tb1.H101809 as tb1_H101809"
        SqlText &= ",tb1.H101810 as tb1_H101810"
        SqlText &= ",tb1.H101811 as tb1_H101811"
        SqlText &= ",tb1.H101812 as tb1_H101812"
        SqlText &= ",tb1.H101813 as tb1_H101813"
        SqlText &= ",tb1.H101814 as tb1_H101814"
        SqlText &= ",tb1.H101815 as tb1_H101815"
        ' These are the item 19 slots, filled from H0019. This is the last item in the run of ten
        ' H10 items.
        SqlText &= ",tb1.H101901 as tb1_H101901"
        SqlText &= ",tb1.H101902 as tb1_H101902"
        SqlText &= ",tb1.H101903 as tb1_H101903"
        SqlText &= ",tb1.H101904 as tb1_H101904"
        SqlText &= ",tb1.H101905 as tb1_H101905"
        SqlText &= ",tb1.H101906 as tb1_H101906"
        SqlText &= ",tb1.H101907 as tb1_H101907"
        SqlText &= ",tb1.H101908 as tb1_H101908"
        SqlText &= ",tb1.H101909 as tb1_H101909"
        SqlText &= ",tb1.H101910 as tb1_H101910"
        SqlText &= ",tb1.H101911 as tb1_H101911"
        SqlText &= ",tb1.H101912 as tb1_H101912"
        SqlText &= ",tb1.H101913 as tb1_H101913"
        SqlText &= ",tb1.H101914 as tb1_H101914"
        SqlText &= ",tb1.H101915 as tb1_H101915"
        ' These fifteen columns receive H0161 and use a different prefix from the ten blocks
        ' above. They are the last tb1 columns in the list.
        SqlText &= ",tb1.H116101 as tb1_H116101"
        SqlText &= ",tb1.H116102 as tb1_H116102"
        SqlText &= ",tb1.H116103 as tb1_H116103"
        SqlText &= ",tb1.H116104 as tb1_H116104"
        SqlText &= ",tb1.H116105 as tb1_H116105"
        SqlText &= ",tb1.H116106 as tb1_H116106"
        SqlText &= ",tb1.H116107 as tb1_H116107"
        SqlText &= ",tb1.H116108 as tb1_H116108"
        SqlText &= ",tb1.H116109 as tb1_H116109"
        SqlText &= ",tb1.H116110 as tb1_H116110"
        SqlText &= ",tb1.H116111 as tb1_H116111"
        SqlText &= ",tb1.H116112 as tb1_H116112"
        SqlText &= ",tb1.H116113 as tb1_H116113"
        SqlText &= ",tb1.H116114 as tb1_H116114"
        ' H116115 closes the tb1 part of the list. The next fragment switches to tb2 columns and
        ' keeps the same comma-first form.
        SqlText &= ",tb1.H116115 as tb1_H116115"
        ' From tb2 only DIV and the eleven copied values are read: H0010 to H0019 and H0161.
        SqlText &= ",tb2.DIV as tb2_DIV"
        ' H0010 is the one tb2 value the loop places inside quotes, so it is written as a string
        ' literal. H0011 to H0019 and H0161 are written bare.
        SqlText &= ",tb2.H0010 as tb2_H0010"
        ' Each alias the loop looks up must appear in this select list with the same spelling.
        ' Indexing the OdbcDataReader by a name it does not have raises an exception, which the
        ' Catch then wraps.
        SqlText &= ",tb2.H0011 as tb2_H0011"
        SqlText &= ",tb2.H0012 as tb2_H0012"
        SqlText &= ",tb2.H0013 as tb2_H0013"
        SqlText &= ",tb2.H0014 as tb2_H0014"
        SqlText &= ",tb2.H0015 as tb2_H0015"
        SqlText &= ",tb2.H0016 as tb2_H0016"
        SqlText &= ",tb2.H0017 as tb2_H0017"
        SqlText &= ",tb2.H0018 as tb2_H0018"
        SqlText &= ",tb2.H0019 as tb2_H0019"
        ' H0161 is the only tb2 value taken from outside the H0010 to H0019 run.
        SqlText &= ",tb2.H0161 as tb2_H0161"
        ' HENYFINP12 is both the tb1 source of this select and the table the loop's UPDATE
        ' statements write to. The reader stays open while those statements are sent through
        ' db.ExecuteSql.
        SqlText &= " from HENYFINP12 as tb1"
        ' The join matches on NENDO, TCD and HCD, so one tb1 row meets one tb2 row per DIV. That
        ' tb1 row is then updated once per DIV, each time in a different set of columns, so
        ' earlier writes stay in place. If tb2 holds two rows with the same keys and the same DIV,
        ' both run and the one read later wins.
        SqlText &= " inner join HENY09F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' This keeps DIV within the fifteen numbered slots. Below, DIV is compared with the whole
        ' numbers 1 to 15. A value inside this range that equals none of them matches no branch,
        ' and its update only rewrites NENDO to itself.
        SqlText &= " where tb2.DIV between 1 and 15"
        ' The NENDO value from gﾈﾝﾄﾞ is quoted with apostrophes doubled. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes in
        ' bare, so it must print as a number. Ordering by DIV runs the DIV 1 statements first and
        ' the DIV 15 ones last; rows sharing a DIV come in no fixed order.
        SqlText &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " order by tb2.DIV;"
        ' str holds one UPDATE statement at a time. It is reassigned at the top of every loop
        ' pass, so no text from an earlier row carries into the next statement.
        Dim str As String
        ' The select and every update all run inside this one Try, so they share the same Catch
        ' wrapping and the same Finally.
        Try
            ' The reader moves forward only. Rows arrive in the select's DIV order, and every
            ' value an update needs is taken from the current row before the next Read moves on.
            dataReader = db.ExecuteSql2(SqlText, -1)
            ' With no matching rows nothing is updated, and the function still returns True.
            If dataReader.HasRows = True Then
                ' Read returns False after the last row and ends the loop. Because HasRows was
                ' already True, the loop body runs at least once. Each pass builds and sends one
                ' whole statement before reading the next row.
                While dataReader.Read() = True

                    'UPDATE HENYFINP12
                    str = "UPDATE HENYFINP12 SET "
                    ' NENDO is set to the value it already holds. This changes nothing, but it
                    ' gives the SET list a first item, so every assignment below can start with a
                    ' comma whatever DIV the row carries. Without it the statement would begin
                    ' "SET ,H10..." and be rejected.
                    str += " NENDO =  " & "'" + dataReader("tb1_NENDO").ToString().Replace("'", "''") + "'"
                    ' The target column is the item code plus the two-digit DIV. For example, DIV
                    ' 7 writes H0010 into H101007, H0013 into H101307 and H0161 into H116107. Each
                    ' group of fifteen branches fires only for a DIV equal to 1 through 15. A
                    ' statement for such a row therefore sets twelve columns: NENDO, ten H10xx
                    ' columns and one H1161xx column. H0010 is the only value put in quotes, with
                    ' apostrophes doubled.
                    If dataReader("tb2_DIV") = 1 Then
                        ' Under Option Strict Off, the reader's Object value is compared with 1 at
                        ' run time after the stored value is converted, so an integer 1 and a
                        ' decimal 1.0 both match here. Null DIV values never reach this test,
                        ' because the select's between filter drops those rows.
                        str += ",H101001 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        ' Each test is its own If, not part of an ElseIf chain, so all 165 tests
                        ' (eleven groups of fifteen) run for every row. DIV holds one value per
                        ' row, so at most one branch in each group matches. Here DIV 2 sends H0010
                        ' to H101002.
                        str += ",H101002 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101003 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101004 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        ' As a traced example for DIV 5, an H0010 of ab'c is appended as ,H101005
                        ' =  'ab''c'. The apostrophe therefore survives as a doubled quote inside
                        ' the literal.
                        str += ",H101005 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101006 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101007 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101008 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101009 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        ' From DIV 10 on, the suffix is simply the two digits of DIV, so DIV 10
                        ' writes H101010 and DIV 11 writes H101011. For DIV 1 to 9 the column name
                        ' carries a leading zero before the digit.
                        str += ",H101010 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101011 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101012 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101013 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101014 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        ' DIV 15 is the last slot of item 10 and matches the upper bound of the
                        ' select's between filter.
                        str += ",H101015 =  " & "'" + dataReader("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    ' From here on, values are appended as bare literals, unlike H0010 above. A
                    ' null source value becomes an empty string, leaving "H1011dd =  ,". The
                    ' database then rejects the whole statement and the run ends through the
                    ' Catch. Each value must also print through ToString as a literal the database
                    ' accepts as a number.
                    If dataReader("tb2_DIV") = 1 Then
                        ' For DIV 1 the H0011 value goes to H101101. ToString on a numeric value
                        ' formats with the running thread's current culture, so the decimal
                        ' separator in the appended text comes from that culture.
                        str += ",H101101 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        ' DIV 2 writes H0011 to H101102. A negative value such as -4 is appended
                        ' as H101102 =  -4, which stays a valid bare literal.
                        str += ",H101102 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101103 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101104 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101105 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101106 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101107 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101108 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101109 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101110 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101111 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101112 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101113 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101114 =  " & dataReader("tb2_H0011").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101115 =  " & dataReader("tb2_H0011").ToString()
                    End If

                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 12 group: H0012 goes into H1012 plus the two-digit DIV.
                        ' For DIV 4 it appends ,H101204 =  followed by the H0012 text.
                        str += ",H101201 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101202 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101203 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101204 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101205 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101206 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101207 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101208 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101209 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101210 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101211 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101212 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101213 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101214 =  " & dataReader("tb2_H0012").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101215 =  " & dataReader("tb2_H0012").ToString()
                    End If

                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 13 group: H0013 goes into H1013 plus DIV. The order of
                        ' items in a SET list does not change which columns are written, so the
                        ' groups can sit in any order.
                        str += ",H101301 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101302 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101303 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101304 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101305 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101306 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101307 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101308 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101309 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101310 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101311 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101312 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101313 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101314 =  " & dataReader("tb2_H0013").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101315 =  " & dataReader("tb2_H0013").ToString()
                    End If

                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 14 group. Traced for DIV 3: by this point str holds
                        ' NENDO, H101003, H101103, H101203, H101303 and now H101403. The remaining
                        ' groups add H101503 to H101903 and then H116103.
                        str += ",H101401 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101402 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101403 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101404 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101405 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101406 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101407 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101408 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101409 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101410 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101411 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101412 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101413 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101414 =  " & dataReader("tb2_H0014").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101415 =  " & dataReader("tb2_H0014").ToString()
                    End If

                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 15 group: H0015 goes into H1015 plus DIV, so DIV 11
                        ' writes H101511.
                        str += ",H101501 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101502 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101503 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101504 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101505 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101506 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101507 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101508 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101509 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101510 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101511 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101512 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101513 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101514 =  " & dataReader("tb2_H0015").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101515 =  " & dataReader("tb2_H0015").ToString()
                    End If

                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 16 group: H0016 goes into H1016 plus DIV, so DIV 8
                        ' writes H101608.
                        str += ",H101601 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101602 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101603 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101604 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101605 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101606 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101607 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101608 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101609 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101610 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101611 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101612 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101613 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101614 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101615 =  " & dataReader("tb2_H0016").ToString()
                    End If
                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 17 group: H0017 goes into H1017 plus DIV, so DIV 13
                        ' writes H101713.
                        str += ",H101701 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101702 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101703 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101704 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101705 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101706 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101707 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101708 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101709 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101710 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101711 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101712 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101713 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101714 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101715 =  " & dataReader("tb2_H0017").ToString()
                    End If
                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 18 group: H0018 goes into H1018 plus DIV, so DIV 6
                        ' writes H101806.
                        str += ",H101801 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101802 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101803 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101804 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101805 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101806 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101807 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101808 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101809 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101810 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101811 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101812 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101813 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101814 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101815 =  " & dataReader("tb2_H0018").ToString()
                    End If
                    If dataReader("tb2_DIV") = 1 Then
                        ' This is the item 19 group, the last of the H10 items: H0019 goes into
                        ' H1019 plus DIV, so DIV 14 writes H101914.
                        str += ",H101901 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H101902 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H101903 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H101904 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H101905 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H101906 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H101907 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H101908 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H101909 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H101910 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H101911 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H101912 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H101913 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H101914 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        str += ",H101915 =  " & dataReader("tb2_H0019").ToString()
                    End If
                    ' H0161 does not follow the H10 pattern of the groups above. It lands in H1161
                    ' plus DIV, so DIV 12 writes H116112.
                    If dataReader("tb2_DIV") = 1 Then
                        ' For DIV 1 this appends the last SET item, H116101. After it the
                        ' statement moves on to its where clause.
                        str += ",H116101 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 2 Then
                        str += ",H116102 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 3 Then
                        str += ",H116103 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 4 Then
                        str += ",H116104 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 5 Then
                        str += ",H116105 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 6 Then
                        str += ",H116106 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 7 Then
                        str += ",H116107 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 8 Then
                        str += ",H116108 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 9 Then
                        str += ",H116109 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 10 Then
                        str += ",H116110 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 11 Then
                        str += ",H116111 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 12 Then
                        str += ",H116112 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 13 Then
                        str += ",H116113 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 14 Then
                        str += ",H116114 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    If dataReader("tb2_DIV") = 15 Then
                        ' DIV 15 writes H116115 and closes the final group. Nothing after this
                        ' point depends on DIV.
                        str += ",H116115 =  " & dataReader("tb2_H0161").ToString()
                    End If
                    ' The where clause reuses the keys of the joined tb1 row, so each statement
                    ' targets only that row. TCD and HCD are appended bare and must print as
                    ' numbers. NENDO is quoted and escaped the same way as in SET.
                    str += " where NENDO = " & "'" + dataReader("tb1_NENDO").ToString().Replace("'", "''") + "'"
                    ' The & operator turns the reader's Object value into text at run time. Option
                    ' Strict Off allows this late-bound conversion.
                    str += " and TCD = " & dataReader("tb1_TCD")
                    ' HCD completes the key. NENDO, TCD and HCD are the same three columns the
                    ' join matched on, so the statement reaches the tb1 row that produced this
                    ' reader row, along with any other HENYFINP12 row holding the same three
                    ' values.
                    str += " and HCD = " & dataReader("tb1_HCD")
                    ' The semicolon closes the statement text. Each string holds exactly one
                    ' UPDATE and is sent on its own by the call that follows.
                    str += ";"

                    ' Each row's statement is sent as soon as it is built, one ExecuteSql call per
                    ' joined row. This method opens no transaction of its own. When a later
                    ' statement throws, the updates already sent stay as they were applied, and
                    ' the remaining rows are not processed.
                    db.ExecuteSql(str, -1)

                End While
            End If
            ' This is reached only after every row's update has run without throwing. Any failure
            ' leaves through the Catch below, so a caller sees an exception rather than a False
            ' result.
            H081FS5 = True
        Catch ex As Exception
            ' The method name is prefixed to the message and the original is kept as
            ' InnerException, so the database error text and stack stay available to the caller.
            Throw New Exception("H081FS5 " & ex.Message, ex)
        Finally
            ' This runs on success and on failure, so the reader is released even when an update
            ' throws mid-loop.
            If dataReader IsNot Nothing Then dataReader.Dispose()
        End Try
    End Function

End Class
