Imports System.Web
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports SELNETIX.ClsComFNC

Partial Public Class ClsPrtput

    '-------------------------------------------------------------------------------
    '　機能：データ連携用データ作成（一時保存）
    '　引数：なし
    '　戻値：Boolean　：復帰値（TRUE=OK,FALSE=NG)
    '-------------------------------------------------------------------------------
    Public Function H093FS3() As Boolean

        ' Copies the per-category values from HENY101F31 into the matching columns of HENYFINP1
        ' for the current year and the current TCD. Each joined row produces and runs one UPDATE
        ' statement.
        Dim myReader As OdbcDataReader = Nothing
        ' Any failure is thrown as an exception rather than returned, so callers in practice get
        ' either True or an exception.
        H093FS3 = False

        'SQL文の編集
        Dim strSQL As String = "select "
        ' Both tables carry NENDO, TCD and HCD. The tb1_ and tb2_ aliases keep the reader's column
        ' names distinct, and the loop reads every column by these alias names.
        strSQL += " tb1.NENDO as tb1_NENDO"
        ' TCD comes back as tb1_TCD and is pasted unquoted into the where clause of each UPDATE.
        ' The join compares it with =, so a row whose TCD is null never reaches the loop, and that
        ' clause always has a value.
        strSQL += ",tb1.TCD as tb1_TCD"
        ' HCD takes the same route as TCD. It is read back as tb1_HCD and compared unquoted in the
        ' UPDATE, and it is never null in a joined row because the join compares it with =.
        strSQL += ",tb1.HCD as tb1_HCD"
        ' The H101 list runs in ten groups of seven, H101k01 to H101k07 for k from 0 to 9, which
        ' gives seventy names. These are the same seventy columns the UPDATE can write for DIV 1
        ' to 7.
        strSQL += ",tb1.H101001 as tb1_H101001"
        strSQL += ",tb1.H101002 as tb1_H101002"
        strSQL += ",tb1.H101003 as tb1_H101003"
        strSQL += ",tb1.H101004 as tb1_H101004"
        strSQL += ",tb1.H101005 as tb1_H101005"
        strSQL += ",tb1.H101006 as tb1_H101006"
        strSQL += ",tb1.H101007 as tb1_H101007"
        ' Group k = 1 starts here. Its last digit matches the DIV digit, so in the update loop DIV
        ' 1 pairs with H101101 and DIV 7 with H101107, both written from H0011.
        strSQL += ",tb1.H101101 as tb1_H101101"
        strSQL += ",tb1.H101102 as tb1_H101102"
        strSQL += ",tb1.H101103 as tb1_H101103"
        strSQL += ",tb1.H101104 as tb1_H101104"
        strSQL += ",tb1.H101105 as tb1_H101105"
        strSQL += ",tb1.H101106 as tb1_H101106"
        strSQL += ",tb1.H101107 as tb1_H101107"
        ' Group k = 2 holds the targets of H0012. For example, a DIV 2 row sets H101202 from its
        ' H0012 value.
        strSQL += ",tb1.H101201 as tb1_H101201"
        strSQL += ",tb1.H101202 as tb1_H101202"
        strSQL += ",tb1.H101203 as tb1_H101203"
        strSQL += ",tb1.H101204 as tb1_H101204"
        strSQL += ",tb1.H101205 as tb1_H101205"
        strSQL += ",tb1.H101206 as tb1_H101206"
        strSQL += ",tb1.H101207 as tb1_H101207"
        ' Group k = 3 holds the targets of H0013 for DIV 1 to 7.
        strSQL += ",tb1.H101301 as tb1_H101301"
        strSQL += ",tb1.H101302 as tb1_H101302"
        strSQL += ",tb1.H101303 as tb1_H101303"
        strSQL += ",tb1.H101304 as tb1_H101304"
        strSQL += ",tb1.H101305 as tb1_H101305"
        strSQL += ",tb1.H101306 as tb1_H101306"
        strSQL += ",tb1.H101307 as tb1_H101307"
        ' Group k = 4 holds the targets of H0014. A DIV 4 row writes H101404.
        strSQL += ",tb1.H101401 as tb1_H101401"
        strSQL += ",tb1.H101402 as tb1_H101402"
        strSQL += ",tb1.H101403 as tb1_H101403"
        strSQL += ",tb1.H101404 as tb1_H101404"
        strSQL += ",tb1.H101405 as tb1_H101405"
        strSQL += ",tb1.H101406 as tb1_H101406"
        strSQL += ",tb1.H101407 as tb1_H101407"
        ' Group k = 5 holds the targets of H0015.
        strSQL += ",tb1.H101501 as tb1_H101501"
        strSQL += ",tb1.H101502 as tb1_H101502"
        strSQL += ",tb1.H101503 as tb1_H101503"
        strSQL += ",tb1.H101504 as tb1_H101504"
        strSQL += ",tb1.H101505 as tb1_H101505"
        strSQL += ",tb1.H101506 as tb1_H101506"
        strSQL += ",tb1.H101507 as tb1_H101507"
        ' Group k = 6 holds the targets of H0016. A DIV 6 row writes H101606.
        strSQL += ",tb1.H101601 as tb1_H101601"
        strSQL += ",tb1.H101602 as tb1_H101602"
        strSQL += ",tb1.H101603 as tb1_H101603"
        strSQL += ",tb1.H101604 as tb1_H101604"
        strSQL += ",tb1.H101605 as tb1_H101605"
        strSQL += ",tb1.H101606 as tb1_H101606"
        strSQL += ",tb1.H101607 as tb1_H101607"
        ' Group k = 7 holds the targets of H0017.
        strSQL += ",tb1.H101701 as tb1_H101701"
        strSQL += ",tb1.H101702 as tb1_H101702"
        strSQL += ",tb1.H101703 as tb1_H101703"
        strSQL += ",tb1.H101704 as tb1_H101704"
        strSQL += ",tb1.H101705 as tb1_H101705"
        strSQL += ",tb1.H101706 as tb1_H101706"
        strSQL += ",tb1.H101707 as tb1_H101707"
        ' Group k = 8 holds the targets of H0018. A DIV 3 row writes H101803.
        strSQL += ",tb1.H101801 as tb1_H101801"
        strSQL += ",tb1.H101802 as tb1_H101802"
        strSQL += ",tb1.H101803 as tb1_H101803"
        strSQL += ",tb1.H101804 as tb1_H101804"
        strSQL += ",tb1.H101805 as tb1_H101805"
        strSQL += ",tb1.H101806 as tb1_H101806"
        strSQL += ",tb1.H101807 as tb1_H101807"
        ' Group k = 9 holds the targets of H0019 and closes the H101 half of the list.
        strSQL += ",tb1.H101901 as tb1_H101901"
        strSQL += ",tb1.H101902 as tb1_H101902"
        strSQL += ",tb1.H101903 as tb1_H101903"
        strSQL += ",tb1.H101904 as tb1_H101904"
        strSQL += ",tb1.H101905 as tb1_H101905"
        strSQL += ",tb1.H101906 as tb1_H101906"
        strSQL += ",tb1.H101907 as tb1_H101907"
        ' The H201 list repeats the same ten-by-seven layout, H201k01 to H201k07, and pairs with
        ' DIV 10 to 16. Its last digit is DIV minus 9, so DIV 14 pairs with the H201k05 columns.
        strSQL += ",tb1.H201001 as tb1_H201001"
        strSQL += ",tb1.H201002 as tb1_H201002"
        strSQL += ",tb1.H201003 as tb1_H201003"
        strSQL += ",tb1.H201004 as tb1_H201004"
        strSQL += ",tb1.H201005 as tb1_H201005"
        strSQL += ",tb1.H201006 as tb1_H201006"
        strSQL += ",tb1.H201007 as tb1_H201007"
        ' Group k = 1 of the H201 set holds the targets of H0011 for DIV 10 to 16. DIV 15 gives
        ' H201106.
        strSQL += ",tb1.H201101 as tb1_H201101"
        strSQL += ",tb1.H201102 as tb1_H201102"
        strSQL += ",tb1.H201103 as tb1_H201103"
        strSQL += ",tb1.H201104 as tb1_H201104"
        strSQL += ",tb1.H201105 as tb1_H201105"
        strSQL += ",tb1.H201106 as tb1_H201106"
        strSQL += ",tb1.H201107 as tb1_H201107"
        ' Group k = 2 holds the targets of H0012. DIV 11 gives H201202.
        strSQL += ",tb1.H201201 as tb1_H201201"
        strSQL += ",tb1.H201202 as tb1_H201202"
        strSQL += ",tb1.H201203 as tb1_H201203"
        strSQL += ",tb1.H201204 as tb1_H201204"
        strSQL += ",tb1.H201205 as tb1_H201205"
        strSQL += ",tb1.H201206 as tb1_H201206"
        strSQL += ",tb1.H201207 as tb1_H201207"
        ' Group k = 3 holds the targets of H0013. DIV 15 gives H201306.
        strSQL += ",tb1.H201301 as tb1_H201301"
        strSQL += ",tb1.H201302 as tb1_H201302"
        strSQL += ",tb1.H201303 as tb1_H201303"
        strSQL += ",tb1.H201304 as tb1_H201304"
        strSQL += ",tb1.H201305 as tb1_H201305"
        strSQL += ",tb1.H201306 as tb1_H201306"
        strSQL += ",tb1.H201307 as tb1_H201307"
        ' Group k = 4 holds the targets of H0014. DIV 12 gives H201403.
        strSQL += ",tb1.H201401 as tb1_H201401"
        strSQL += ",tb1.H201402 as tb1_H201402"
        strSQL += ",tb1.H201403 as tb1_H201403"
        strSQL += ",tb1.H201404 as tb1_H201404"
        strSQL += ",tb1.H201405 as tb1_H201405"
        strSQL += ",tb1.H201406 as tb1_H201406"
        strSQL += ",tb1.H201407 as tb1_H201407"
        ' Group k = 5 holds the targets of H0015.
        strSQL += ",tb1.H201501 as tb1_H201501"
        strSQL += ",tb1.H201502 as tb1_H201502"
        strSQL += ",tb1.H201503 as tb1_H201503"
        strSQL += ",tb1.H201504 as tb1_H201504"
        strSQL += ",tb1.H201505 as tb1_H201505"
        strSQL += ",tb1.H201506 as tb1_H201506"
        strSQL += ",tb1.H201507 as tb1_H201507"
        ' Group k = 6 holds the targets of H0016. DIV 10 gives H201601.
        strSQL += ",tb1.H201601 as tb1_H201601"
        strSQL += ",tb1.H201602 as tb1_H201602"
        strSQL += ",tb1.H201603 as tb1_H201603"
        strSQL += ",tb1.H201604 as tb1_H201604"
        strSQL += ",tb1.H201605 as tb1_H201605"
        strSQL += ",tb1.H201606 as tb1_H201606"
        strSQL += ",tb1.H201607 as tb1_H201607"
        ' Group k = 7 holds the targets of H0017. DIV 14 gives H201705.
        strSQL += ",tb1.H201701 as tb1_H201701"
        strSQL += ",tb1.H201702 as tb1_H201702"
        strSQL += ",tb1.H201703 as tb1_H201703"
        strSQL += ",tb1.H201704 as tb1_H201704"
        strSQL += ",tb1.H201705 as tb1_H201705"
        strSQL += ",tb1.H201706 as tb1_H201706"
        strSQL += ",tb1.H201707 as tb1_H201707"
        ' Group k = 8 holds the targets of H0018. DIV 11 gives H201802.
        strSQL += ",tb1.H201801 as tb1_H201801"
        strSQL += ",tb1.H201802 as tb1_H201802"
        strSQL += ",tb1.H201803 as tb1_H201803"
        strSQL += ",tb1.H201804 as tb1_H201804"
        strSQL += ",tb1.H201805 as tb1_H201805"
        strSQL += ",tb1.H201806 as tb1_H201806"
        strSQL += ",tb1.H201807 as tb1_H201807"
        ' Group k = 9 is the last H201 group, holding the targets of H0019. Every fragment after
        ' the first column starts with its own comma, so a column can be added or removed anywhere
        ' in the list except at the very start.
        strSQL += ",tb1.H201901 as tb1_H201901"
        strSQL += ",tb1.H201902 as tb1_H201902"
        strSQL += ",tb1.H201903 as tb1_H201903"
        strSQL += ",tb1.H201904 as tb1_H201904"
        strSQL += ",tb1.H201905 as tb1_H201905"
        strSQL += ",tb1.H201906 as tb1_H201906"
        ' H201907 closes the tb1 list. It is the column written for DIV 16 from H0019. A column
        ' added here should keep the tb1_ alias prefix used by the rest of the list.
        strSQL += ",tb1.H201907 as tb1_H201907"
        ' DIV picks the target columns. H0010 to H0019 are the source values written into them.
        strSQL += ",tb2.DIV as tb2_DIV"
        ' H0010 is read as tb2_H0010. It is the one value per row that lands in a k = 0 column,
        ' for example H101001 for DIV 1 or H201007 for DIV 16.
        strSQL += ",tb2.H0010 as tb2_H0010"
        ' Each of H0011 to H0019 feeds the k group with the same final digit. H0011 feeds the
        ' H1011 and H2011 columns, and H0015 feeds the H1015 and H2015 columns.
        strSQL += ",tb2.H0011 as tb2_H0011"
        strSQL += ",tb2.H0012 as tb2_H0012"
        strSQL += ",tb2.H0013 as tb2_H0013"
        strSQL += ",tb2.H0014 as tb2_H0014"
        strSQL += ",tb2.H0015 as tb2_H0015"
        strSQL += ",tb2.H0016 as tb2_H0016"
        strSQL += ",tb2.H0017 as tb2_H0017"
        strSQL += ",tb2.H0018 as tb2_H0018"
        strSQL += ",tb2.H0019 as tb2_H0019"
        ' The from clause starts with a space because the previous fragment ends in an alias with
        ' no separator. Each clause fragment after it supplies its own leading space in the same
        ' way, and the text breaks if one is dropped.
        strSQL += " from HENYFINP1 as tb1"
        ' An inner join, so HENYFINP1 rows with no HENY101F31 row for the same NENDO, TCD and HCD
        ' are never updated. A HENYFINP1 row matched by several DIV rows is updated once per DIV.
        strSQL += " inner join HENY101F31 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The loop below only maps DIV 1 to 7 and 10 to 16. A row with any other DIV in this range
        ' still gets an UPDATE, but it only sets NENDO to its current value.
        strSQL += " where tb2.DIV between 1 and 18"
        ' NENDO is compared as quoted text with apostrophes doubled. TCD is compared unquoted, so
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ must render as a number.
        strSQL += " and tb1.NENDO = '" + Replace(CStr(gﾈﾝﾄﾞ), "'", "''") + "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() + " order by tb2.DIV;"
        ' The select text is built before the Try, so an exception raised while building it is not
        ' wrapped with the method name. Inside the Try, ExecuteSql2 is the first call. If it
        ' throws, myReader is still Nothing, which is why the Finally tests it before disposing.
        Try
            'SQL実行
            myReader = db.ExecuteSql2(strSQL, -1)
            ' With no matching rows, nothing is updated and the function still returns True.
            If myReader.HasRows = True Then
                ' Each pass handles one joined row, in ascending DIV order from the order by, so
                ' for one HENYFINP1 row the H101 updates run before the H201 ones. strSQLupdate is
                ' declared inside the loop, so no clause carries over from the previous row.
                While myReader.Read()
                    ' One statement per joined row. Each statement only sets the columns for that
                    ' row's DIV, so rows with different DIVs for the same key fill different
                    ' columns instead of overwriting each other. If two rows share a DIV for the
                    ' same key, the one read later wins.
                    Dim strSQLupdate As String = "UPDATE HENYFINP1 SET "
                    ' NENDO is set to its own value so that the clause list is never empty. This
                    ' also lets every DIV-specific clause below start with a comma, whichever of
                    ' them apply.
                    strSQLupdate += " NENDO =  " & "'" + Replace(myReader("tb1_NENDO").ToString(), "'", "''") + "'"
                    ' DIV 1 to 7 fill the H101 columns. Source column H001k goes to H101k0
                    ' followed by the DIV digit. For example, DIV 3 writes H0010 to H101003, H0011
                    ' to H101103, and so on up to H0019 to H101903.
                    If myReader("tb2_DIV") = 1 Then
                        ' H0010 is the only source value written as quoted text, with apostrophes
                        ' doubled, so any string content is accepted here.
                        strSQLupdate += "," + "H101001 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' The where clause limits DIV to 1 through 18, and a null DIV fails between.
                    ' These integer comparisons therefore never see a null DIV.
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101002 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' The tests are separate If blocks, not ElseIf, so every one is evaluated for
                    ' each row. Because DIV holds a single value, at most one test in each group
                    ' of seven passes.
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101003 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' A DIV 1 to 7 row gets exactly ten clauses from the H101 section, one per
                    ' source column H0010 to H0019. With the NENDO clause, that makes eleven
                    ' assignments in the statement.
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101004 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' Each source and DIV pair maps to a different column, so no column is
                    ' assigned twice within one statement.
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101005 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' Quote doubling is the only change made to H0010 text. A stored value a'b is
                    ' written as 'a''b' and lands in the column unchanged.
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101006 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' A DIV 7 row sets H101007 here, then H101107 to H101907 in the blocks below,
                    ' all taken from the same joined row.
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101007 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' H0011 to H0019 are pasted into the statement unquoted, so each must render
                    ' as a numeric literal. A null renders as empty text, which leaves nothing
                    ' after the equals sign; the statement then fails and the Catch below
                    ' rethrows.
                    If myReader("tb2_DIV") = 1 Then
                        ' ToString turns the reader value into the literal text. A stored 250 on a
                        ' DIV 1 row appends ",H101101 =  250".
                        strSQLupdate += "," + "H101101 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        ' ToString formats numbers with the current culture's settings, so any
                        ' fractional value is written with that culture's decimal separator.
                        strSQLupdate += "," + "H101102 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101103 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        ' DIV 4 writes H0011 to H101104.
                        strSQLupdate += "," + "H101104 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101105 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101106 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        ' At this point a DIV 7 row has three clauses: NENDO, H101007 and H101107.
                        strSQLupdate += "," + "H101107 =  " + myReader("tb2_H0011").ToString()
                    End If
                    ' Same pattern as above for H0012, targeting the H1012 columns (DIV 5 gives
                    ' H101205).
                    If myReader("tb2_DIV") = 1 Then
                        ' H0012 feeds the k = 2 columns. DIV 1 gives H101201.
                        strSQLupdate += "," + "H101201 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101202 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101203 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        ' DIV 4 gives H101204 from H0012.
                        strSQLupdate += "," + "H101204 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101205 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101206 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101207 =  " + myReader("tb2_H0012").ToString()
                    End If
                    ' H0013 to H0019 continue the pattern: DIV 7 with H0013 gives H101307, and DIV
                    ' 1 with H0019 gives H101901.
                    If myReader("tb2_DIV") = 1 Then
                        ' The H0013 block starts with DIV 1, which writes H101301.
                        strSQLupdate += "," + "H101301 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101302 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101303 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        ' DIV 4 gives H101304 from H0013.
                        strSQLupdate += "," + "H101304 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101305 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101306 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101307 =  " + myReader("tb2_H0013").ToString()
                    End If
                    ' H0014 feeds the k = 4 columns. A DIV 6 row appends ",H101406 =  " followed
                    ' by its H0014 text.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101401 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101402 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101403 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101404 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101405 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101406 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101407 =  " + myReader("tb2_H0014").ToString()
                    End If
                    ' H0015 feeds the k = 5 columns. DIV 1 to 7 give H101501 to H101507.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101501 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101502 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101503 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101504 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101505 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101506 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101507 =  " + myReader("tb2_H0015").ToString()
                    End If
                    ' The H0016 block: DIV 4 writes H101604.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101601 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101602 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101603 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101604 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101605 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101606 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101607 =  " + myReader("tb2_H0016").ToString()
                    End If
                    ' The H0017 block: DIV 2 writes H101702.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101701 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101702 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101703 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101704 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101705 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101706 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101707 =  " + myReader("tb2_H0017").ToString()
                    End If
                    ' The H0018 block: DIV 3 writes H101803.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101801 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101802 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101803 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101804 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101805 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101806 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101807 =  " + myReader("tb2_H0018").ToString()
                    End If
                    ' The H0019 block closes the H101 section. For a DIV 2 row, the statement
                    ' holds NENDO, then H101002 quoted, then H101102 and H101202 on through
                    ' H101902, which is ten assignments after NENDO, and then the where clause.
                    If myReader("tb2_DIV") = 1 Then
                        strSQLupdate += "," + "H101901 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 2 Then
                        strSQLupdate += "," + "H101902 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 3 Then
                        strSQLupdate += "," + "H101903 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 4 Then
                        strSQLupdate += "," + "H101904 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 5 Then
                        strSQLupdate += "," + "H101905 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 6 Then
                        strSQLupdate += "," + "H101906 =  " + myReader("tb2_H0019").ToString()
                    End If
                    ' For a DIV 7 row this is the last clause appended. Every H201 test that
                    ' follows fails for it.
                    If myReader("tb2_DIV") = 7 Then
                        strSQLupdate += "," + "H101907 =  " + myReader("tb2_H0019").ToString()
                    End If

                    ' DIV 10 to 16 map the same way onto the H201 columns, with the last digit
                    ' equal to DIV minus 9. For example, DIV 10 writes H0010 to H201001, and DIV
                    ' 13 writes H0015 to H201504.
                    If myReader("tb2_DIV") = 10 Then
                        ' As in the H101 block, only H0010 is quoted here. The values written to
                        ' the H2011 to H2019 columns are inserted unquoted and must be numeric.
                        strSQLupdate += "," + "H201001 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' DIV 11 writes H0010, quoted, to H201002. As in the H101 section, quote
                    ' doubling is the only change made to the text.
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201002 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201003 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201004 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' DIV 14 writes H201005, because 14 minus 9 gives 5.
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201005 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201006 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201007 =  " & "'" + Replace(myReader("tb2_H0010").ToString(), "'", "''") + "'"
                    End If
                    ' For H0011 to H0019 the target is H201k0 followed by DIV minus 9. For
                    ' example, DIV 16 with H0011 gives H201107.
                    If myReader("tb2_DIV") = 10 Then
                        ' DIV 10 with H0011 gives H201101. It is the H201 counterpart of H101101,
                        ' which DIV 1 writes.
                        strSQLupdate += "," + "H201101 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201102 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201103 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201104 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201105 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201106 =  " + myReader("tb2_H0011").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201107 =  " + myReader("tb2_H0011").ToString()
                    End If
                    ' H0012 feeds the H2012 columns. DIV 11 writes H201202.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201201 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201202 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201203 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201204 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201205 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201206 =  " + myReader("tb2_H0012").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201207 =  " + myReader("tb2_H0012").ToString()
                    End If
                    ' H0013 feeds the H2013 columns. DIV 15 writes H201306, since 15 minus 9 is 6.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201301 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201302 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201303 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201304 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201305 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201306 =  " + myReader("tb2_H0013").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201307 =  " + myReader("tb2_H0013").ToString()
                    End If
                    ' H0014 feeds the H2014 columns. DIV 12 writes H201403.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201401 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201402 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201403 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201404 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201405 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201406 =  " + myReader("tb2_H0014").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201407 =  " + myReader("tb2_H0014").ToString()
                    End If
                    ' H0015 feeds the H2015 columns. DIV 16 writes H201507.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201501 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201502 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201503 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201504 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201505 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201506 =  " + myReader("tb2_H0015").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201507 =  " + myReader("tb2_H0015").ToString()
                    End If
                    ' H0016 feeds the H2016 columns. DIV 10 writes H201601.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201601 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201602 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201603 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201604 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201605 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201606 =  " + myReader("tb2_H0016").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201607 =  " + myReader("tb2_H0016").ToString()
                    End If
                    ' H0017 feeds the H2017 columns. DIV 14 writes H201705.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201701 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201702 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201703 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201704 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201705 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201706 =  " + myReader("tb2_H0017").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201707 =  " + myReader("tb2_H0017").ToString()
                    End If
                    ' H0018 feeds the H2018 columns. DIV 11 writes H201802.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201801 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201802 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201803 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201804 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201805 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201806 =  " + myReader("tb2_H0018").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        strSQLupdate += "," + "H201807 =  " + myReader("tb2_H0018").ToString()
                    End If
                    ' The last source column: DIV 12 with H0019 gives H201903.
                    If myReader("tb2_DIV") = 10 Then
                        strSQLupdate += "," + "H201901 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 11 Then
                        strSQLupdate += "," + "H201902 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 12 Then
                        strSQLupdate += "," + "H201903 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 13 Then
                        strSQLupdate += "," + "H201904 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 14 Then
                        strSQLupdate += "," + "H201905 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 15 Then
                        strSQLupdate += "," + "H201906 =  " + myReader("tb2_H0019").ToString()
                    End If
                    If myReader("tb2_DIV") = 16 Then
                        ' DIV 16 is the highest DIV with a target. After this test, a DIV 10 to 16
                        ' row holds the NENDO clause plus ten H201 assignments, the same eleven as
                        ' a DIV 1 to 7 row. Because each row's where clause uses its own tb1
                        ' NENDO, TCD and HCD, a HENYFINP1 row matched by DIV 1, 2 and 10 receives
                        ' three separate UPDATEs.
                        strSQLupdate += "," + "H201907 =  " + myReader("tb2_H0019").ToString()
                    End If

                    ' The statement targets exactly the HENYFINP1 row this joined row came from,
                    ' using NENDO as quoted text and TCD and HCD as unquoted numbers.
                    strSQLupdate += " where NENDO = " & "'" & Replace(myReader("tb1_NENDO").ToString(), "'", "''") & "'" & " and TCD = " & myReader("tb1_TCD") & " and HCD = " & myReader("tb1_HCD") & ";"
                    ' Each update runs as soon as it is built, while the reader is still open.
                    ' Updates already run stay in place if a later row throws; nothing here rolls
                    ' them back.
                    db.ExecuteSql(strSQLupdate, -1)
                End While
            End If

            ' True is set only after every row has been processed. Exit Function still runs the
            ' Finally block before returning.
            H093FS3 = True
            ' Exit Function returns the value last assigned to H093FS3, which is True on this
            ' path. A failure inside the loop skips that assignment, so in that case the function
            ' leaves through the Catch rethrow instead.
            Exit Function
        Catch ex As Exception
            ' The method name is prefixed to the message so the failing step can be identified,
            ' and the original exception is kept as the inner exception.
            Throw New Exception("H093FS3 " & ex.Message, ex)
        Finally
            ' Runs on success, on an empty result and on an exception, so the reader is released
            ' on every path that reaches the Try.
            If myReader IsNot Nothing Then myReader.Dispose()
        End Try
    End Function

End Class
