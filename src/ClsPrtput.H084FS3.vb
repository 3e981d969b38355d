Option Explicit On

Imports SELNETIX.ClsCommon
Imports SELNETIX.clsDbUtility
Imports System.Data.SqlClient
Imports System.Globalization

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Wraps a value as a SQL string literal by doubling each embedded single quote, so the value
    ''' cannot end the literal early. For example, O'Neil becomes 'O''Neil'. Null and DBNull both
    ''' convert to an empty string here, so they are written as '' and never as NULL.
    ''' </summary>
    Private Shared Function ToSqlText(value As Object) As String
        ' Convert.ToString formats a non-string value with the current culture before quoting, so
        ' a numeric or date source value is embedded as that culture's text. Only single quotes
        ' are altered, and every other character is copied into the literal unchanged. For
        ' example, the value ab'c returns 'ab''c', which is seven characters including the outer
        ' quotes.
        Return "'" & Convert.ToString(value).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Returns the value's own text only after checking that it reads as a number; the text is not
    ''' reformatted. NumberStyles.Float with the invariant culture accepts a sign, a '.' decimal
    ''' point, an exponent and surrounding spaces, but no thousands separators. For example,
    ''' "-1.5e3" passes unchanged, while "1,000", "abc" and an empty string throw.
    ''' </summary>
    Private Shared Function ToSqlNumber(value As Object) As String
        ' Convert.ToString uses the current culture, while the parse below uses the invariant
        ' culture. A value therefore passes only when its current-culture text also reads as an
        ' invariant-culture number. An Integer 42 gives "42" and passes. A String " 7 " also
        ' passes, because NumberStyles.Float allows leading and trailing white space.
        Dim text As String = Convert.ToString(value)
        ' This variable exists only because TryParse requires an output argument. The function
        ' never reads it, and the text written into SQL comes from the text variable, not from
        ' this Double.
        Dim number As Double
        ' DBNull converts to an empty string, which fails this parse. A null numeric source value
        ' therefore throws FormatException instead of being written into the SQL.
        If Not Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, number) Then
            ' The exception is the only failure signal, since no fallback value is returned. The
            ' message carries the rejected text, so a source value of abc produces "Invalid
            ' numeric value: abc".
            Throw New FormatException("Invalid numeric value: " & text)
        End If
        ' The returned text is exactly the input. "1e3" therefore reaches the SQL as 1e3 rather
        ' than 1000, and " 7 " keeps its spaces. The database, not this function, turns that text
        ' into a number.
        Return text
    End Function

    ''' <summary>
    ''' For the fiscal year and region held in the globals, copies each division's values from
    ''' HENY09F41 into the matching HENYFINP1 row. Each joined record issues one UPDATE. Divisions 1
    ''' to 9 fill the H101 column family and divisions 10 to 18 fill the H201 family. The result is
    ''' True or an exception; the function never returns False to a caller.
    ''' </summary>
    Public Function H084FS3() As Boolean

        ' This is declared outside the Try block because a variable declared inside Try is not in
        ' scope in its Finally block, and that block disposes this reader.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' The exception handler below rethrows, so this False is never returned. True is set only
        ' after every record has been processed.
        H084FS3 = False

        ' The SELECT text is built by appending one column per statement. The first column
        ' fragment starts with a space and no comma, and every later fragment begins with a comma,
        ' so the column list stays well formed.
        Dim sql As String = "select "
        ' Every selected column gets an alias that starts with its table alias, tb1_ or tb2_. The
        ' loop reads fields only by these aliases, such as tb1_NENDO and tb2_DIV. Renaming an
        ' alias here therefore needs the same change in the dr(...) lookups below.
        sql = sql & " tb1.NENDO as tb1_NENDO"
        ' tb1_TCD is read back only to build the WHERE clause of each UPDATE, where it is spliced
        ' in unquoted after the numeric check.
        sql = sql & ",tb1.TCD as tb1_TCD"
        ' tb1_HCD plays the same part as tb1_TCD and is read only for the UPDATE's WHERE clause.
        ' Unlike TCD it has no filter in the SELECT, so every HCD that joins for the chosen NENDO
        ' and TCD is processed.
        sql = sql & ",tb1.HCD as tb1_HCD"
        ' The HENYFINP1 columns follow one pattern: H101 or H201, then a digit 0 to 9 naming the
        ' source value H0010 to H0019, then a two-digit slot 01 to 09. For example, H101305 holds
        ' H0013 for division 5, and H201305 holds H0013 for division 14.
        sql = sql & ",tb1.H101001 as tb1_H101001"
        sql = sql & ",tb1.H101002 as tb1_H101002"
        sql = sql & ",tb1.H101003 as tb1_H101003"
        sql = sql & ",tb1.H101004 as tb1_H101004"
        sql = sql & ",tb1.H101005 as tb1_H101005"
        sql = sql & ",tb1.H101006 as tb1_H101006"
        sql = sql & ",tb1.H101007 as tb1_H101007"
        sql = sql & ",tb1.H101008 as tb1_H101008"
        sql = sql & ",tb1.H101009 as tb1_H101009"
        ' The digit 1 after H101 marks the columns that receive H0011. Each such digit covers nine
        ' slot columns, so the tb1 part of the list holds 2 families × 10 values × 9 slots = 180
        ' columns.
        sql = sql & ",tb1.H101101 as tb1_H101101"
        sql = sql & ",tb1.H101102 as tb1_H101102"
        sql = sql & ",tb1.H101103 as tb1_H101103"
        sql = sql & ",tb1.H101104 as tb1_H101104"
        sql = sql & ",tb1.H101105 as tb1_H101105"
        sql = sql & ",tb1.H101106 as tb1_H101106"
        sql = sql & ",tb1.H101107 as tb1_H101107"
        sql = sql & ",tb1.H101108 as tb1_H101108"
        sql = sql & ",tb1.H101109 as tb1_H101109"
        ' The H1012xx group receives H0012. Like every group from digit 1 to digit 9, it is
        ' written unquoted in the UPDATE, while the H1010xx group is written as quoted text.
        sql = sql & ",tb1.H101201 as tb1_H101201"
        sql = sql & ",tb1.H101202 as tb1_H101202"
        sql = sql & ",tb1.H101203 as tb1_H101203"
        sql = sql & ",tb1.H101204 as tb1_H101204"
        sql = sql & ",tb1.H101205 as tb1_H101205"
        sql = sql & ",tb1.H101206 as tb1_H101206"
        sql = sql & ",tb1.H101207 as tb1_H101207"
        sql = sql & ",tb1.H101208 as tb1_H101208"
        sql = sql & ",tb1.H101209 as tb1_H101209"
        sql = sql & ",tb1.H101301 as tb1_H101301"
        sql = sql & ",tb1.H101302 as tb1_H101302"
        sql = sql & ",tb1.H101303 as tb1_H101303"
        sql = sql & ",tb1.H101304 as tb1_H101304"
        sql = sql & ",tb1.H101305 as tb1_H101305"
        sql = sql & ",tb1.H101306 as tb1_H101306"
        sql = sql & ",tb1.H101307 as tb1_H101307"
        sql = sql & ",tb1.H101308 as tb1_H101308"
        sql = sql & ",tb1.H101309 as tb1_H101309"
        sql = sql & ",tb1.H101401 as tb1_H101401"
        sql = sql & ",tb1.H101402 as tb1_H101402"
        sql = sql & ",tb1.H101403 as tb1_H101403"
        sql = sql & ",tb1.H101404 as tb1_H101404"
        sql = sql & ",tb1.H101405 as tb1_H101405"
        sql = sql & ",tb1.H101406 as tb1_H101406"
        sql = sql & ",tb1.H101407 as tb1_H101407"
        sql = sql & ",tb1.H101408 as tb1_H101408"
        sql = sql & ",tb1.H101409 as tb1_H101409"
        sql = sql & ",tb1.H101501 as tb1_H101501"
        sql = sql & ",tb1.H101502 as tb1_H101502"
        sql = sql & ",tb1.H101503 as tb1_H101503"
        sql = sql & ",tb1.H101504 as tb1_H101504"
        sql = sql & ",tb1.H101505 as tb1_H101505"
        sql = sql & ",tb1.H101506 as tb1_H101506"
        sql = sql & ",tb1.H101507 as tb1_H101507"
        sql = sql & ",tb1.H101508 as tb1_H101508"
        sql = sql & ",tb1.H101509 as tb1_H101509"
        sql = sql & ",tb1.H101601 as tb1_H101601"
        sql = sql & ",tb1.H101602 as tb1_H101602"
        sql = sql & ",tb1.H101603 as tb1_H101603"
        sql = sql & ",tb1.H101604 as tb1_H101604"
        sql = sql & ",tb1.H101605 as tb1_H101605"
        sql = sql & ",tb1.H101606 as tb1_H101606"
        sql = sql & ",tb1.H101607 as tb1_H101607"
        sql = sql & ",tb1.H101608 as tb1_H101608"
        sql = sql & ",tb1.H101609 as tb1_H101609"
        sql = sql & ",tb1.H101701 as tb1_H101701"
        sql = sql & ",tb1.H101702 as tb1_H101702"
        sql = sql & ",tb1.H101703 as tb1_H101703"
        sql = sql & ",tb1.H101704 as tb1_H101704"
        sql = sql & ",tb1.H101705 as tb1_H101705"
        sql = sql & ",tb1.H101706 as tb1_H101706"
        sql = sql & ",tb1.H101707 as tb1_H101707"
        sql = sql & ",tb1.H101708 as tb1_H101708"
        sql = sql & ",tb1.H101709 as tb1_H101709"
        sql = sql & ",tb1.H101801 as tb1_H101801"
        sql = sql & ",tb1.H101802 as tb1_H101802"
        sql = sql & ",tb1.H101803 as tb1_H101803"
        sql = sql & ",tb1.H101804 as tb1_H101804"
        sql = sql & ",tb1.H101805 as tb1_H101805"
        sql = sql & ",tb1.H101806 as tb1_H101806"
        sql = sql & ",tb1.H101807 as tb1_H101807"
        sql = sql & ",tb1.H101808 as tb1_H101808"
        sql = sql & ",tb1.H101809 as tb1_H101809"
        ' H1019xx is the last H101 group. The next fragment starts the H201 family, which only
        ' divisions 10 to 18 write.
        sql = sql & ",tb1.H101901 as tb1_H101901"
        sql = sql & ",tb1.H101902 as tb1_H101902"
        sql = sql & ",tb1.H101903 as tb1_H101903"
        sql = sql & ",tb1.H101904 as tb1_H101904"
        sql = sql & ",tb1.H101905 as tb1_H101905"
        sql = sql & ",tb1.H101906 as tb1_H101906"
        sql = sql & ",tb1.H101907 as tb1_H101907"
        sql = sql & ",tb1.H101908 as tb1_H101908"
        sql = sql & ",tb1.H101909 as tb1_H101909"
        ' H201001 is written by a DIV 10 record, because in this family the slot equals DIV minus
        ' 9, and 10 - 9 = 1.
        sql = sql & ",tb1.H201001 as tb1_H201001"
        sql = sql & ",tb1.H201002 as tb1_H201002"
        sql = sql & ",tb1.H201003 as tb1_H201003"
        sql = sql & ",tb1.H201004 as tb1_H201004"
        sql = sql & ",tb1.H201005 as tb1_H201005"
        sql = sql & ",tb1.H201006 as tb1_H201006"
        sql = sql & ",tb1.H201007 as tb1_H201007"
        sql = sql & ",tb1.H201008 as tb1_H201008"
        sql = sql & ",tb1.H201009 as tb1_H201009"
        ' The H2011xx columns receive H0011 from divisions 10 to 18. For example, H201109 comes
        ' from DIV 18, because 18 - 9 = 9.
        sql = sql & ",tb1.H201101 as tb1_H201101"
        sql = sql & ",tb1.H201102 as tb1_H201102"
        sql = sql & ",tb1.H201103 as tb1_H201103"
        sql = sql & ",tb1.H201104 as tb1_H201104"
        sql = sql & ",tb1.H201105 as tb1_H201105"
        sql = sql & ",tb1.H201106 as tb1_H201106"
        sql = sql & ",tb1.H201107 as tb1_H201107"
        sql = sql & ",tb1.H201108 as tb1_H201108"
        sql = sql & ",tb1.H201109 as tb1_H201109"
        sql = sql & ",tb1.H201201 as tb1_H201201"
        sql = sql & ",tb1.H201202 as tb1_H201202"
        sql = sql & ",tb1.H201203 as tb1_H201203"
        sql = sql & ",tb1.H201204 as tb1_H201204"
        sql = sql & ",tb1.H201205 as tb1_H201205"
        sql = sql & ",tb1.H201206 as tb1_H201206"
        sql = sql & ",tb1.H201207 as tb1_H201207"
        sql = sql & ",tb1.H201208 as tb1_H201208"
        sql = sql & ",tb1.H201209 as tb1_H201209"
        sql = sql & ",tb1.H201301 as tb1_H201301"
        sql = sql & ",tb1.H201302 as tb1_H201302"
        sql = sql & ",tb1.H201303 as tb1_H201303"
        sql = sql & ",tb1.H201304 as tb1_H201304"
        sql = sql & ",tb1.H201305 as tb1_H201305"
        sql = sql & ",tb1.H201306 as tb1_H201306"
        sql = sql & ",tb1.H201307 as tb1_H201307"
        sql = sql & ",tb1.H201308 as tb1_H201308"
        sql = sql & ",tb1.H201309 as tb1_H201309"
        sql = sql & ",tb1.H201401 as tb1_H201401"
        sql = sql & ",tb1.H201402 as tb1_H201402"
        sql = sql & ",tb1.H201403 as tb1_H201403"
        sql = sql & ",tb1.H201404 as tb1_H201404"
        sql = sql & ",tb1.H201405 as tb1_H201405"
        sql = sql & ",tb1.H201406 as tb1_H201406"
        sql = sql & ",tb1.H201407 as tb1_H201407"
        sql = sql & ",tb1.H201408 as tb1_H201408"
        sql = sql & ",tb1.H201409 as tb1_H201409"
        sql = sql & ",tb1.H201501 as tb1_H201501"
        sql = sql & ",tb1.H201502 as tb1_H201502"
        sql = sql & ",tb1.H201503 as tb1_H201503"
        sql = sql & ",tb1.H201504 as tb1_H201504"
        sql = sql & ",tb1.H201505 as tb1_H201505"
        sql = sql & ",tb1.H201506 as tb1_H201506"
        sql = sql & ",tb1.H201507 as tb1_H201507"
        sql = sql & ",tb1.H201508 as tb1_H201508"
        sql = sql & ",tb1.H201509 as tb1_H201509"
        sql = sql & ",tb1.H201601 as tb1_H201601"
        sql = sql & ",tb1.H201602 as tb1_H201602"
        sql = sql & ",tb1.H201603 as tb1_H201603"
        sql = sql & ",tb1.H201604 as tb1_H201604"
        sql = sql & ",tb1.H201605 as tb1_H201605"
        sql = sql & ",tb1.H201606 as tb1_H201606"
        sql = sql & ",tb1.H201607 as tb1_H201607"
        sql = sql & ",tb1.H201608 as tb1_H201608"
        sql = sql & ",tb1.H201609 as tb1_H201609"
        sql = sql & ",tb1.H201701 as tb1_H201701"
        sql = sql & ",tb1.H201702 as tb1_H201702"
        sql = sql & ",tb1.H201703 as tb1_H201703"
        sql = sql & ",tb1.H201704 as tb1_H201704"
        sql = sql & ",tb1.H201705 as tb1_H201705"
        sql = sql & ",tb1.H201706 as tb1_H201706"
        sql = sql & ",tb1.H201707 as tb1_H201707"
        sql = sql & ",tb1.H201708 as tb1_H201708"
        sql = sql & ",tb1.H201709 as tb1_H201709"
        sql = sql & ",tb1.H201801 as tb1_H201801"
        sql = sql & ",tb1.H201802 as tb1_H201802"
        sql = sql & ",tb1.H201803 as tb1_H201803"
        sql = sql & ",tb1.H201804 as tb1_H201804"
        sql = sql & ",tb1.H201805 as tb1_H201805"
        sql = sql & ",tb1.H201806 as tb1_H201806"
        sql = sql & ",tb1.H201807 as tb1_H201807"
        sql = sql & ",tb1.H201808 as tb1_H201808"
        sql = sql & ",tb1.H201809 as tb1_H201809"
        sql = sql & ",tb1.H201901 as tb1_H201901"
        sql = sql & ",tb1.H201902 as tb1_H201902"
        sql = sql & ",tb1.H201903 as tb1_H201903"
        sql = sql & ",tb1.H201904 as tb1_H201904"
        sql = sql & ",tb1.H201905 as tb1_H201905"
        sql = sql & ",tb1.H201906 as tb1_H201906"
        sql = sql & ",tb1.H201907 as tb1_H201907"
        sql = sql & ",tb1.H201908 as tb1_H201908"
        sql = sql & ",tb1.H201909 as tb1_H201909"
        ' tb2_DIV decides every branch in the loop. Each If there compares this Object-typed field
        ' with an Integer constant, and Visual Basic resolves that comparison at run time.
        sql = sql & ",tb2.DIV as tb2_DIV"
        ' tb2_H0010 is the only source value written as a quoted string. It goes through ToSqlText
        ' rather than the numeric check, so any text it holds is stored as it is.
        sql = sql & ",tb2.H0010 as tb2_H0010"
        ' tb2_H0011 through tb2_H0019 are the nine values checked at the top of the loop. They are
        ' then spliced into the SET list with ToString.
        sql = sql & ",tb2.H0011 as tb2_H0011"
        sql = sql & ",tb2.H0012 as tb2_H0012"
        sql = sql & ",tb2.H0013 as tb2_H0013"
        sql = sql & ",tb2.H0014 as tb2_H0014"
        sql = sql & ",tb2.H0015 as tb2_H0015"
        sql = sql & ",tb2.H0016 as tb2_H0016"
        sql = sql & ",tb2.H0017 as tb2_H0017"
        sql = sql & ",tb2.H0018 as tb2_H0018"
        sql = sql & ",tb2.H0019 as tb2_H0019"
        ' HENYFINP1 is both the row source read here and the table the loop updates. The alias tb1
        ' exists only in this SELECT, and the UPDATE names the table directly.
        sql = sql & " from HENYFINP1 as tb1"
        ' The join keys NENDO, TCD and HCD are the same three keys that the UPDATE's WHERE clause
        ' uses later. One HENYFINP1 row can therefore receive up to 18 updates, one for each
        ' division record.
        sql = sql & " inner join HENY09F41 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' This range matches the 18 DIV branches below. A record outside it would produce an
        ' UPDATE that only reassigns NENDO.
        sql = sql & " where tb2.DIV between 1 and 18"
        ' The year is quoted as text. The second filter must parse as a number, otherwise
        ' FormatException is thrown before the query runs. The ORDER BY makes the updates run in
        ' ascending DIV order. If two records share a key and a DIV, the later one overwrites the
        ' same column, and SQL does not fix the order between such ties.
        sql = sql & " and tb1.NENDO = " & ToSqlText(gﾈﾝﾄﾞ) & " and tb1.TCD = " & ToSqlNumber(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ) & " order by tb2.DIV;"
        ' The query text is built before this Try, including the ToSqlNumber check on
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. A FormatException from that check therefore reaches the caller without
        ' the H084FS3 prefix that the Catch block adds. Every failure from here on gets the
        ' prefix.
        Try
            ' The returned object is held as an ODBC data reader and read forward once, one joined
            ' record per Read call.
            dr = db.ExecuteSql2(sql, -1)
            ' When no records match, nothing is updated and the function still returns True.
            If dr.HasRows = True Then
                ' Each pass calls Read first, so a record is loaded before any field is used, and
                ' the loop ends when Read reports no further record. Records arrive in ascending
                ' DIV order, so for one HENYFINP1 row the DIV 1 update runs before the DIV 2
                ' update, and so on.
                Do Until dr.Read() = False
                    ' These nine values are concatenated into the UPDATE without quotes, so each
                    ' must read as a number. Checking them all before building the statement means
                    ' a bad value throws before that record's UPDATE runs. Updates already
                    ' executed for earlier records stay applied, because each record is sent as
                    ' its own statement. The checked text comes from the value's current-culture
                    ' string, which is the same text the ToString calls below splice in.
                    For Each col As String In New String() {"tb2_H0011", "tb2_H0012", "tb2_H0013", "tb2_H0014", "tb2_H0015", "tb2_H0016", "tb2_H0017", "tb2_H0018", "tb2_H0019"}
                        ' The return value is discarded, and the call exists only so that a
                        ' non-numeric value throws here. All nine values are checked for every
                        ' record, which matches the splicing below: whatever the DIV, one column
                        ' from each of the nine numeric groups receives its value.
                        ToSqlNumber(dr(col))
                    Next
                    ' Each record's UPDATE sets exactly one column per family member (H1010xx
                    ' through H1019xx, or H2010xx through H2019xx). The column is chosen by DIV,
                    ' and the WHERE clause selects the row.
                    Dim sql3 As String = "UPDATE HENYFINP1 SET "
                    ' NENDO is reassigned to the same value it is matched on in the WHERE clause.
                    ' This gives the SET list a fixed first item, so every conditional fragment
                    ' below can begin with a comma. It also keeps the statement valid when no DIV
                    ' branch matches.
                    sql3 += " NENDO =  " & ToSqlText(dr("tb1_NENDO"))
                    ' Divisions 1 to 9 map to the H101 family, and the last two digits of the
                    ' column name equal DIV. For example, DIV 3 writes H101003 from H0010, then
                    ' H101103 from H0011, and so on up to H101903 from H0019.
                    If dr("tb2_DIV") = 1 Then
                        ' H0010 is written as a quoted text literal, unlike H0011 to H0019. A null
                        ' H0010 is stored as an empty string, not NULL.
                        sql3 += ",H101001 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    ' The If tests are independent, not an ElseIf chain. All 180 tests in the
                    ' statement run for each record, and at most one test in each nine-test group
                    ' matches because the constants differ. A DIV 2 record matches here and in the
                    ' second position of each later H101 group.
                    If dr("tb2_DIV") = 2 Then
                        sql3 += ",H101002 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 += ",H101003 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 += ",H101004 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 += ",H101005 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 += ",H101006 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 += ",H101007 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 += ",H101008 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 += ",H101009 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    ' H0011 to H0019 go into the H1011xx to H1019xx columns as bare numbers. They
                    ' rely on the numeric check made at the top of the loop.
                    If dr("tb2_DIV") = 1 Then
                        ' This starts the H0011 group. For a DIV 4 record only the fourth test
                        ' here matches. If H0011 held 12.5, the appended fragment would be
                        ' ,H101104 =  12.5.
                        sql3 = sql3 & ",H101101 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101102 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101103 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101104 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101105 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101106 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101107 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101108 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101109 =  " & dr("tb2_H0011").ToString
                    End If
                    ' In the H0012 group the slot still equals DIV, so a DIV 9 record writes
                    ' H101209. After this group a DIV 1 to 9 record has appended three fragments:
                    ' H1010xx, H1011xx and H1012xx.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101201 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101202 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101203 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101204 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101205 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101206 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101207 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101208 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101209 =  " & dr("tb2_H0012").ToString
                    End If
                    ' This is the H0013 group. A DBNull here would already have failed the check
                    ' at the top of the loop, so this splice never receives an empty value.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101301 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101302 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101303 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101304 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101305 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101306 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101307 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101308 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101309 =  " & dr("tb2_H0013").ToString
                    End If
                    ' This is the H0014 group. A record whose DIV lies in 10 to 18 passes through
                    ' every H101 test without a match, and its columns come only from the H201
                    ' groups below.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101401 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101402 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101403 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101404 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101405 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101406 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101407 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101408 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101409 =  " & dr("tb2_H0014").ToString
                    End If
                    ' This is the H0015 group. For DIV 5 with H0015 holding 300, the fifth test
                    ' matches and appends ,H101505 =  300, while the other eight tests in this
                    ' group append nothing.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101501 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101502 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101503 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101504 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101505 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101506 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101507 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101508 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101509 =  " & dr("tb2_H0015").ToString
                    End If
                    ' This is the H0016 group. As in every group, the digit after H101 matches the
                    ' last digit of the source name, so H101606 holds H0016.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101601 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101602 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101603 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101604 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101605 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101606 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101607 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101608 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101609 =  " & dr("tb2_H0016").ToString
                    End If
                    ' This is the H0017 group. Each statement names only its own division's
                    ' columns. Columns for other divisions in the same HENYFINP1 row keep their
                    ' values until their own division's record is processed, or stay unchanged if
                    ' no such record exists.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101701 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101702 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101703 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101704 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101705 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101706 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101707 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101708 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101709 =  " & dr("tb2_H0017").ToString
                    End If
                    ' This is the H0018 group. A value of -4 is spliced as -4, so the fragment
                    ' reads ,H101804 =  -4 for DIV 4, and the minus sign stays with the number.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101801 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101802 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101803 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101804 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101805 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101806 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101807 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101808 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101809 =  " & dr("tb2_H0018").ToString
                    End If
                    ' This is the H0019 group, the last of the H101 family. A DIV 1 to 9 record
                    ' has now appended ten fragments, so its SET list holds eleven assignments
                    ' counting NENDO.
                    If dr("tb2_DIV") = 1 Then
                        sql3 = sql3 & ",H101901 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 2 Then
                        sql3 = sql3 & ",H101902 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 3 Then
                        sql3 = sql3 & ",H101903 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 4 Then
                        sql3 = sql3 & ",H101904 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 5 Then
                        sql3 = sql3 & ",H101905 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 6 Then
                        sql3 = sql3 & ",H101906 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 7 Then
                        sql3 = sql3 & ",H101907 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 8 Then
                        sql3 = sql3 & ",H101908 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 9 Then
                        sql3 = sql3 & ",H101909 =  " & dr("tb2_H0019").ToString
                    End If
                    ' Divisions 10 to 18 map to the H201 family, and the last two digits of the
                    ' column name equal DIV minus 9. For example, DIV 12 writes H201003 from H0010
                    ' and H201103 from H0011, through H201903 from H0019.
                    If dr("tb2_DIV") = 10 Then
                        ' This is the DIV 10 to 18 text branch, quoted through ToSqlText like its
                        ' H101 equivalent. For DIV 18 the slot is 18 - 9 = 9, so the last test
                        ' here writes H201009.
                        sql3 += ",H201001 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 += ",H201002 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 += ",H201003 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 += ",H201004 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 += ",H201005 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 += ",H201006 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 += ",H201007 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 += ",H201008 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 += ",H201009 =  " & ToSqlText(dr("tb2_H0010"))
                    End If
                    ' H0011 to H0019 go into the H2011xx to H2019xx columns as bare numbers. As in
                    ' the H101 family, they rely on the check made at the top of the loop.
                    If dr("tb2_DIV") = 10 Then
                        ' The H201 numeric groups start here, in the same order as the H101 ones.
                        ' For DIV 13 with H0011 holding 8, the fragment is ,H201104 =  8, because
                        ' 13 - 9 = 4.
                        sql3 = sql3 & ",H201101 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201102 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201103 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201104 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201105 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201106 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201107 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201108 =  " & dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201109 =  " & dr("tb2_H0011").ToString
                    End If
                    ' This group writes H0012 into H2012xx. A DIV 1 to 9 record passes every H201
                    ' test without a match, so each record writes columns in only one family.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201201 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201202 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201203 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201204 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201205 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201206 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201207 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201208 =  " & dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201209 =  " & dr("tb2_H0012").ToString
                    End If
                    ' This group writes H0013 into H2013xx. For DIV 15 the sixth test matches and
                    ' writes H201306.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201301 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201302 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201303 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201304 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201305 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201306 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201307 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201308 =  " & dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201309 =  " & dr("tb2_H0013").ToString
                    End If
                    ' This group writes H0014 into H2014xx. The H201 groups keep the H101 order,
                    ' text column first and then digits 1 to 9, so the SET list has the same shape
                    ' for both families.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201401 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201402 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201403 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201404 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201405 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201406 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201407 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201408 =  " & dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201409 =  " & dr("tb2_H0014").ToString
                    End If
                    ' This group writes H0015 into H2015xx. For DIV 16 the value lands in H201507,
                    ' since 16 - 9 = 7.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201501 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201502 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201503 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201504 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201505 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201506 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201507 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201508 =  " & dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201509 =  " & dr("tb2_H0015").ToString
                    End If
                    ' This group writes H0016 into H2016xx. The slots run 01 to 09, so the nine
                    ' tests here cover DIV 10 to 18 with no gap.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201601 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201602 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201603 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201604 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201605 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201606 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201607 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201608 =  " & dr("tb2_H0016").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201609 =  " & dr("tb2_H0016").ToString
                    End If
                    ' This group writes H0017 into H2017xx. For DIV 10 the first test matches and
                    ' writes H201701.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201701 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201702 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201703 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201704 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201705 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201706 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201707 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201708 =  " & dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201709 =  " & dr("tb2_H0017").ToString
                    End If
                    ' This group writes H0018 into H2018xx. For DIV 11 the second test matches and
                    ' writes H201802.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201801 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201802 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201803 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201804 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201805 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201806 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201807 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201808 =  " & dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201809 =  " & dr("tb2_H0018").ToString
                    End If
                    ' This group writes H0019 into H2019xx and is the last group. For DIV 17 the
                    ' statement so far is UPDATE HENYFINP1 SET with NENDO and then H201008,
                    ' H201108 and so on through H201908. The WHERE clause is appended after this
                    ' group.
                    If dr("tb2_DIV") = 10 Then
                        sql3 = sql3 & ",H201901 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 11 Then
                        sql3 = sql3 & ",H201902 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 12 Then
                        sql3 = sql3 & ",H201903 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 13 Then
                        sql3 = sql3 & ",H201904 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 14 Then
                        sql3 = sql3 & ",H201905 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 15 Then
                        sql3 = sql3 & ",H201906 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 16 Then
                        sql3 = sql3 & ",H201907 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 17 Then
                        sql3 = sql3 & ",H201908 =  " & dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 18 Then
                        sql3 = sql3 & ",H201909 =  " & dr("tb2_H0019").ToString
                    End If
                    ' The row is identified by the HENYFINP1 keys from the joined record, so only
                    ' the row that produced this record is changed. TCD and HCD are checked as
                    ' numbers, and NENDO is quoted as text, the same way the SELECT filters it.
                    sql3 += " where NENDO = " & ToSqlText(dr("tb1_NENDO")) & " and TCD = " & ToSqlNumber(dr("tb1_TCD")) & " and HCD = " & ToSqlNumber(dr("tb1_HCD")) & ";"
                    ' This statement runs while the reader is still open on the SELECT.
                    db.ExecuteSql(sql3, -1)
                Loop
            End If

            ' This is reached only when every record has been updated without an exception,
            ' including the case where there were no records.
            H084FS3 = True

        Catch ex As Exception
            ' The method name is added as a prefix to the message, and the original exception is
            ' kept as the inner exception. A FormatException from a numeric check surfaces here as
            ' a plain Exception.
            Throw New Exception("H084FS3 " & ex.Message, ex)
        Finally
            ' The reader is disposed whether the loop finishes or throws. It can still be Nothing
            ' here if ExecuteSql2 failed before returning.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
        ' This returns the value last assigned to H084FS3. Only the success path reaches this
        ' line, so the result here is True.
        Exit Function

    End Function

End Class
