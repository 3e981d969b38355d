' Copies the name and nine amount fields of each joined HENY09F21 row with DIV between 16 and 30
' into the wide HENYFINP22 row it belongs to, for the year in gﾈﾝﾄﾞ and the TCD value in
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. The DIV value picks one of fifteen column slots (DIV minus 15, so 01 to 15). The
' name and the fields H0011 to H0019 land in that slot of the ten column groups H2010xx to
' H2019xx. Rows come through one OdbcDataReader, and each row's UPDATE text is handed to
' db.ExecuteSql, so several DIV rows for one key fill different slots of the same HENYFINP22 row
' across successive updates. H082FS6 returns True after the last row or throws a wrapping
' exception, and the reader is disposed on both paths.
Option Explicit On
Option Strict Off
Imports System.Data.Odbc

Partial Public Class ClsPrtput

#Region "補助科目ﾃﾞｰﾀ取得"
    ''' <summary>
    ''' 補助科目ﾃﾞｰﾀ取得
    ''' </summary>
    Public Function H082FS6() As Boolean

        ' Declared outside the Try and preset to Nothing so the Finally block can tell whether
        ' ExecuteSql2 ever returned a reader; if that call throws, the variable stays Nothing and
        ' Dispose is skipped.
        Dim dataReader As OdbcDataReader = Nothing
        ' The caller never receives this False: the Catch block rethrows, so the function ends
        ' either with True at the end of the Try or with an exception.
        H082FS6 = False

        ' The SELECT is built by appending fragments, and every column after the first starts with
        ' a comma, so a new column line must keep that leading comma or the text breaks where the
        ' pieces join. Each column gets an alias prefixed tb1_ or tb2_, and the reader is indexed
        ' by those aliases, not by the raw column names.
        Dim cmd As String = "select "
        ' tb1_NENDO is read back twice per row, once for the opening SET assignment and once for
        ' the WHERE of the UPDATE, so this alias must stay in the select list under this exact
        ' name.
        cmd += " tb1.NENDO as tb1_NENDO"                                                        '年度
        ' tb1_TCD and tb1_HCD, together with NENDO, form the key that each UPDATE uses to find the
        ' row it rewrites; renaming either alias means changing the WHERE built at the end of the
        ' loop as well.
        cmd += ",tb1.TCD as tb1_TCD"                                                            't000brskcd
        ' HCD completes the three-column key that the inner join below matches between the two
        ' tables.
        cmd += ",tb1.HCD as tb1_HCD"                                                            '科目コード
        '残高(4月～翌年3月)
        cmd += ",tb1.H201001 as tb1_H201001"                                                    '残高1
        ' The H2010xx columns are the slots that later receive the text name from tb2.H0010; their
        ' last two digits run 01 to 15 and correspond to DIV 16 to 30.
        cmd += ",tb1.H201002 as tb1_H201002"                                                    '残高2
        cmd += ",tb1.H201003 as tb1_H201003"                                                    '残高3
        cmd += ",tb1.H201004 as tb1_H201004"                                                    '残高4
        cmd += ",tb1.H201005 as tb1_H201005"                                                    '残高5
        cmd += ",tb1.H201006 as tb1_H201006"                                                    '残高6
        cmd += ",tb1.H201007 as tb1_H201007"                                                    '残高7
        cmd += ",tb1.H201008 as tb1_H201008"                                                    '残高8
        cmd += ",tb1.H201009 as tb1_H201009"                                                    '残高9
        cmd += ",tb1.H201010 as tb1_H201010"                                                    '残高10
        cmd += ",tb1.H201011 as tb1_H201011"                                                    '残高11
        cmd += ",tb1.H201012 as tb1_H201012"                                                    '残高12
        ' Slots 13, 14 and 15 of every group are the ones filled by rows with DIV 28, 29 and 30.
        cmd += ",tb1.H201013 as tb1_H201013"                                                    '残高特1
        cmd += ",tb1.H201014 as tb1_H201014"                                                    '残高特2
        cmd += ",tb1.H201015 as tb1_H201015"                                                    '残高特3
        ' From here each run of fifteen columns follows one scheme: H20, then a group number, then
        ' a two-digit slot. Group 11 (H201101 to H201115) is the target for tb2.H0011, group 12
        ' for H0012, and so on up to group 19 for H0019, so the group number in a column name
        ' equals the last two digits of its tb2 source field.
        cmd += ",tb1.H201101 as tb1_H201101"                                                    '残高1
        cmd += ",tb1.H201102 as tb1_H201102"                                                    '残高2
        cmd += ",tb1.H201103 as tb1_H201103"                                                    '残高3
        cmd += ",tb1.H201104 as tb1_H201104"                                                    '残高4
        cmd += ",tb1.H201105 as tb1_H201105"                                                    '残高5
        cmd += ",tb1.H201106 as tb1_H201106"                                                    '残高6
        cmd += ",tb1.H201107 as tb1_H201107"                                                    '残高7
        cmd += ",tb1.H201108 as tb1_H201108"                                                    '残高8
        cmd += ",tb1.H201109 as tb1_H201109"                                                    '残高9
        cmd += ",tb1.H201110 as tb1_H201110"                                                    '残高10
        cmd += ",tb1.H201111 as tb1_H201111"                                                    '残高11
        cmd += ",tb1.H201112 as tb1_H201112"                                                    '残高12
        cmd += ",tb1.H201113 as tb1_H201113"                                                    '残高特1
        cmd += ",tb1.H201114 as tb1_H201114"                                                    '残高特2
        cmd += ",tb1.H201115 as tb1_H201115"                                                    '残高特3
        ' Group 12 columns receive tb2.H0012; slot 01 here is written only by a row with DIV 16,
        ' slot 15 only by a row with DIV 30.
        cmd += ",tb1.H201201 as tb1_H201201"                                                    '残高1
        cmd += ",tb1.H201202 as tb1_H201202"                                                    '残高2
        cmd += ",tb1.H201203 as tb1_H201203"                                                    '残高3
        cmd += ",tb1.H201204 as tb1_H201204"                                                    '残高4
        cmd += ",tb1.H201205 as tb1_H201205"                                                    '残高5
        cmd += ",tb1.H201206 as tb1_H201206"                                                    '残高6
        cmd += ",tb1.H201207 as tb1_H201207"                                                    '残高7
        cmd += ",tb1.H201208 as tb1_H201208"                                                    '残高8
        cmd += ",tb1.H201209 as tb1_H201209"                                                    '残高9
        cmd += ",tb1.H201210 as tb1_H201210"                                                    '残高10
        cmd += ",tb1.H201211 as tb1_H201211"                                                    '残高11
        cmd += ",tb1.H201212 as tb1_H201212"                                                    '残高12
        cmd += ",tb1.H201213 as tb1_H201213"                                                    '残高特1
        cmd += ",tb1.H201214 as tb1_H201214"                                                    '残高特2
        cmd += ",tb1.H201215 as tb1_H201215"                                                    '残高特3
        ' Group 13 columns are the targets for tb2.H0013.
        cmd += ",tb1.H201301 as tb1_H201301"                                                    '残高1
        cmd += ",tb1.H201302 as tb1_H201302"                                                    '残高2
        cmd += ",tb1.H201303 as tb1_H201303"                                                    '残高3
        cmd += ",tb1.H201304 as tb1_H201304"                                                    '残高4
        cmd += ",tb1.H201305 as tb1_H201305"                                                    '残高5
        cmd += ",tb1.H201306 as tb1_H201306"                                                    '残高6
        cmd += ",tb1.H201307 as tb1_H201307"                                                    '残高7
        cmd += ",tb1.H201308 as tb1_H201308"                                                    '残高8
        cmd += ",tb1.H201309 as tb1_H201309"                                                    '残高9
        cmd += ",tb1.H201310 as tb1_H201310"                                                    '残高10
        cmd += ",tb1.H201311 as tb1_H201311"                                                    '残高11
        cmd += ",tb1.H201312 as tb1_H201312"                                                    '残高12
        cmd += ",tb1.H201313 as tb1_H201313"                                                    '残高特1
        cmd += ",tb1.H201314 as tb1_H201314"                                                    '残高特2
        cmd += ",tb1.H201315 as tb1_H201315"                                                    '残高特3
        ' Group 14 columns receive tb2.H0014; the slot is DIV minus 15 here as well, so H201407 is
        ' set from a row with DIV 22.
        cmd += ",tb1.H201401 as tb1_H201401"                                                    '残高1
        cmd += ",tb1.H201402 as tb1_H201402"                                                    '残高2
        cmd += ",tb1.H201403 as tb1_H201403"                                                    '残高3
        cmd += ",tb1.H201404 as tb1_H201404"                                                    '残高4
        cmd += ",tb1.H201405 as tb1_H201405"                                                    '残高5
        cmd += ",tb1.H201406 as tb1_H201406"                                                    '残高6
        cmd += ",tb1.H201407 as tb1_H201407"                                                    '残高7
        cmd += ",tb1.H201408 as tb1_H201408"                                                    '残高8
        cmd += ",tb1.H201409 as tb1_H201409"                                                    '残高9
        cmd += ",tb1.H201410 as tb1_H201410"                                                    '残高10
        cmd += ",tb1.H201411 as tb1_H201411"                                                    '残高11
        cmd += ",tb1.H201412 as tb1_H201412"                                                    '残高12
        cmd += ",tb1.H201413 as tb1_H201413"                                                    '残高特1
        cmd += ",tb1.H201414 as tb1_H201414"                                                    '残高特2
        cmd += ",tb1.H201415 as tb1_H201415"                                                    '残高特3
        ' Group 15 columns receive tb2.H0015.
        cmd += ",tb1.H201501 as tb1_H201501"                                                    '残高1
        cmd += ",tb1.H201502 as tb1_H201502"                                                    '残高2
        cmd += ",tb1.H201503 as tb1_H201503"                                                    '残高3
        cmd += ",tb1.H201504 as tb1_H201504"                                                    '残高4
        cmd += ",tb1.H201505 as tb1_H201505"                                                    '残高5
        cmd += ",tb1.H201506 as tb1_H201506"                                                    '残高6
        cmd += ",tb1.H201507 as tb1_H201507"                                                    '残高7
        cmd += ",tb1.H201508 as tb1_H201508"                                                    '残高8
        cmd += ",tb1.H201509 as tb1_H201509"                                                    '残高9
        cmd += ",tb1.H201510 as tb1_H201510"                                                    '残高10
        cmd += ",tb1.H201511 as tb1_H201511"                                                    '残高11
        cmd += ",tb1.H201512 as tb1_H201512"                                                    '残高12
        cmd += ",tb1.H201513 as tb1_H201513"                                                    '残高特1
        cmd += ",tb1.H201514 as tb1_H201514"                                                    '残高特2
        cmd += ",tb1.H201515 as tb1_H201515"                                                    '残高特3
        ' Group 16 columns receive tb2.H0016.
        cmd += ",tb1.H201601 as tb1_H201601"                                                    '残高1
        cmd += ",tb1.H201602 as tb1_H201602"                                                    '残高2
        cmd += ",tb1.H201603 as tb1_H201603"                                                    '残高3
        cmd += ",tb1.H201604 as tb1_H201604"                                                    '残高4
        cmd += ",tb1.H201605 as tb1_H201605"                                                    '残高5
        cmd += ",tb1.H201606 as tb1_H201606"                                                    '残高6
        cmd += ",tb1.H201607 as tb1_H201607"                                                    '残高7
        cmd += ",tb1.H201608 as tb1_H201608"                                                    '残高8
        cmd += ",tb1.H201609 as tb1_H201609"                                                    '残高9
        cmd += ",tb1.H201610 as tb1_H201610"                                                    '残高10
        cmd += ",tb1.H201611 as tb1_H201611"                                                    '残高11
        cmd += ",tb1.H201612 as tb1_H201612"                                                    '残高12
        cmd += ",tb1.H201613 as tb1_H201613"                                                    '残高特1
        cmd += ",tb1.H201614 as tb1_H201614"                                                    '残高特2
        cmd += ",tb1.H201615 as tb1_H201615"                                                    '残高特3
        ' Group 17 columns receive tb2.H0017.
        cmd += ",tb1.H201701 as tb1_H201701"                                                    '残高1
        cmd += ",tb1.H201702 as tb1_H201702"                                                    '残高2
        cmd += ",tb1.H201703 as tb1_H201703"                                                    '残高3
        cmd += ",tb1.H201704 as tb1_H201704"                                                    '残高4
        cmd += ",tb1.H201705 as tb1_H201705"                                                    '残高5
        cmd += ",tb1.H201706 as tb1_H201706"                                                    '残高6
        cmd += ",tb1.H201707 as tb1_H201707"                                                    '残高7
        cmd += ",tb1.H201708 as tb1_H201708"                                                    '残高8
        cmd += ",tb1.H201709 as tb1_H201709"                                                    '残高9
        cmd += ",tb1.H201710 as tb1_H201710"                                                    '残高10
        cmd += ",tb1.H201711 as tb1_H201711"                                                    '残高11
        cmd += ",tb1.H201712 as tb1_H201712"                                                    '残高12
        cmd += ",tb1.H201713 as tb1_H201713"                                                    '残高特1
        cmd += ",tb1.H201714 as tb1_H201714"                                                    '残高特2
        cmd += ",tb1.H201715 as tb1_H201715"                                                    '残高特3
        ' Group 18 columns receive tb2.H0018.
        cmd += ",tb1.H201801 as tb1_H201801"                                                    '残高1
        cmd += ",tb1.H201802 as tb1_H201802"                                                    '残高2
        cmd += ",tb1.H201803 as tb1_H201803"                                                    '残高3
        cmd += ",tb1.H201804 as tb1_H201804"                                                    '残高4
        cmd += ",tb1.H201805 as tb1_H201805"                                                    '残高5
        cmd += ",tb1.H201806 as tb1_H201806"                                                    '残高6
        cmd += ",tb1.H201807 as tb1_H201807"                                                    '残高7
        cmd += ",tb1.H201808 as tb1_H201808"                                                    '残高8
        cmd += ",tb1.H201809 as tb1_H201809"                                                    '残高9
        cmd += ",tb1.H201810 as tb1_H201810"                                                    '残高10
        cmd += ",tb1.H201811 as tb1_H201811"                                                    '残高11
        cmd += ",tb1.H201812 as tb1_H201812"                                                    '残高12
        cmd += ",tb1.H201813 as tb1_H201813"                                                    '残高特1
        cmd += ",tb1.H201814 as tb1_H201814"                                                    '残高特2
        cmd += ",tb1.H201815 as tb1_H201815"                                                    '残高特3
        ' Group 19 columns receive tb2.H0019; H201915 is the last tb1 column, and the next
        ' fragment's leading comma joins the tb2 columns onto it.
        cmd += ",tb1.H201901 as tb1_H201901"                                                    '残高1
        cmd += ",tb1.H201902 as tb1_H201902"                                                    '残高2
        cmd += ",tb1.H201903 as tb1_H201903"                                                    '残高3
        cmd += ",tb1.H201904 as tb1_H201904"                                                    '残高4
        cmd += ",tb1.H201905 as tb1_H201905"                                                    '残高5
        cmd += ",tb1.H201906 as tb1_H201906"                                                    '残高6
        cmd += ",tb1.H201907 as tb1_H201907"                                                    '残高7
        cmd += ",tb1.H201908 as tb1_H201908"                                                    '残高8
        cmd += ",tb1.H201909 as tb1_H201909"                                                    '残高9
        cmd += ",tb1.H201910 as tb1_H201910"                                                    '残高10
        cmd += ",tb1.H201911 as tb1_H201911"                                                    '残高11
        cmd += ",tb1.H201912 as tb1_H201912"                                                    '残高12
        cmd += ",tb1.H201913 as tb1_H201913"                                                    '残高特1
        cmd += ",tb1.H201914 as tb1_H201914"                                                    '残高特2
        cmd += ",tb1.H201915 as tb1_H201915"                                                    '残高特3

        ' tb2_DIV decides which of the fifteen slots a row fills; the loop compares it against the
        ' integer literals 16 to 30.
        cmd += ",tb2.DIV as tb2_DIV"                                                            '分類
        ' The name is the only tb2 value written as a quoted text literal; every amount field
        ' below is put into the UPDATE unquoted.
        cmd += ",tb2.H0010 as tb2_H0010"                                                        '残高項目名称
        ' H0011 to H0019 feed groups H2011xx to H2019xx one-to-one, in the same order as they are
        ' listed here.
        cmd += ",tb2.H0011 as tb2_H0011"                                                        '借方金額
        cmd += ",tb2.H0012 as tb2_H0012"                                                        '貸方金額
        cmd += ",tb2.H0013 as tb2_H0013"                                                        '前期比較：借方金額
        cmd += ",tb2.H0014 as tb2_H0014"                                                        '前期比較：貸方金額
        cmd += ",tb2.H0015 as tb2_H0015"                                                        '対前期  ：借方金額
        cmd += ",tb2.H0016 as tb2_H0016"                                                        '対前期  ：貸方金額
        cmd += ",tb2.H0017 as tb2_H0017"                                                        '対前期  ：増△金額
        ' H0018 and H0019 are the last two copied fields and feed groups 18 and 19.
        cmd += ",tb2.H0018 as tb2_H0018"                                                        '予算    ：借方金額
        ' This is the last select column; the FROM fragment that follows begins with a space so it
        ' does not run into this alias.
        cmd += ",tb2.H0019 as tb2_H0019"                                                        '予算    ：貸方金額


        ' HENYFINP22 is both the source aliased tb1 here and the table that each per-row UPDATE
        ' rewrites.
        cmd += " from HENYFINP22 as tb1"                                                        '科目残高
        ' With an inner join on all three keys, a HENYFINP22 row with no HENY09F21 counterpart in
        ' the DIV range yields no reader row and is left untouched. One HENYFINP22 row can pair
        ' with several HENY09F21 rows, one per DIV, giving several reader rows for the same key.
        cmd += " inner join HENY09F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD" '補助科目

        ' This range makes each reader row match exactly one branch in every block of fifteen DIV
        ' tests below; a row outside 16 to 30 would match none, and its UPDATE would set only
        ' NENDO.
        cmd += " where tb2.DIV between 16 and 30"           '分類
        ' The year is embedded as a quoted text literal and the TCD value as an unquoted number.
        ' Ordering by DIV puts slot 01 rows before slot 02 rows and so on. Each DIV writes its own
        ' columns, so the order matters only when one key has two rows with the same DIV; there,
        ' the row read later overwrites the earlier one.
        cmd += " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"    ''No21(2)No6 

        ' Everything from the query to the last UPDATE sits in one Try, so a failing UPDATE stops
        ' the loop at that row. Updates already issued for earlier rows are not undone by this
        ' method.
        Try

            ' The returned reader stays open for the whole loop while each row's UPDATE text is
            ' passed to db.ExecuteSql, and it is closed only in the Finally block.
            dataReader = db.ExecuteSql2(cmd, -1)

            '補助科目データ取得
            If dataReader.HasRows = True Then
                ' Read moves to the next joined row and returns False after the last one, which
                ' ends the loop; when HasRows is False the loop is skipped entirely and the method
                ' still returns True.
                Do Until dataReader.Read = False

                    'データベースUPDATE編集
                    Dim updatecmd As String = "UPDATE HENYFINP22 SET "

                    ' Every following SET assignment is appended with a leading comma, so the list
                    ' must open with one assignment that has none. NENDO is assigned the value it
                    ' was selected with, which leaves the year unchanged while giving the list its
                    ' first entry.
                    updatecmd += " NENDO =  " & "'" + dataReader("tb1_NENDO") + "'"     '年度

                    ' Doubling each single quote keeps a name with an apostrophe inside its quoted
                    ' literal, so ab'c goes into the statement as ab''c. A null name becomes an
                    ' empty string through ToString, and the slot is then set to ''. The name is
                    ' computed once per row, although only one of the fifteen branches below uses
                    ' it.
                    Dim itemName As String = dataReader("tb2_H0010").ToString.Replace("'", "''")

                    '補助科目のフィールドセット
                    If dataReader("tb2_DIV") = 16 Then
                        ' For DIV 16 the name goes into slot 01 of group 10. The fifteen tests map
                        ' DIV d to H2010 followed by d minus 15 as two digits, so DIV 24 writes
                        ' H201009.
                        updatecmd += ",H201001 =  " & "'" & itemName & "'"   '残高項目名称
                    End If
                    ' With Option Strict Off, the Object from the reader is compared with the
                    ' integer literal through late binding. These are separate If statements
                    ' rather than ElseIf, so all fifteen tests are evaluated for every row, and
                    ' each one reads tb2_DIV from the reader again.
                    If dataReader("tb2_DIV") = 17 Then
                        updatecmd += ",H201002 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        updatecmd += ",H201003 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        updatecmd += ",H201004 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        updatecmd += ",H201005 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        updatecmd += ",H201006 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        updatecmd += ",H201007 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        updatecmd += ",H201008 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        updatecmd += ",H201009 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 25 Then
                        updatecmd += ",H201010 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        updatecmd += ",H201011 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        ' DIV 27 is the twelfth value in the range, so its name is written to slot
                        ' 12, H201012.
                        updatecmd += ",H201012 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        updatecmd += ",H201013 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        updatecmd += ",H201014 =  " & "'" & itemName & "'"
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        ' DIV 30 is the top of the range filtered in the query, so slot 15 is the
                        ' highest slot this method writes in any group.
                        updatecmd += ",H201015 =  " & "'" & itemName & "'"
                    End If

                    '補助科目の残高項目に対する値のセット
                    If dataReader("tb2_DIV") = 16 Then
                        '前期借方(4月)
                        updatecmd += ",H201101 =  " & dataReader("tb2_H0011").ToString
                    End If
                    ' This block writes tb2.H0011 into group 11. The matching branch appends one
                    ' unquoted assignment built from the field's ToString text, so the column
                    ' receives the number that text spells out.
                    If dataReader("tb2_DIV") = 17 Then
                        '前期借方(5月)
                        updatecmd += ",H201102 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '前期借方(6月)
                        updatecmd += ",H201103 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '前期借方(7月)
                        updatecmd += ",H201104 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '前期借方(8月)
                        updatecmd += ",H201105 =  " & dataReader("tb2_H0011").ToString
                    End If
                    ' DIV 21 minus 15 is 6, so this amount goes to H201106. The same row sets
                    ' H201006 for its name above and H201206 to H201906 in the blocks below.
                    If dataReader("tb2_DIV") = 21 Then
                        '前期借方(9月)
                        updatecmd += ",H201106 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '前期借方(10月)
                        updatecmd += ",H201107 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '前期借方(11月)
                        updatecmd += ",H201108 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '前期借方(12月)
                        updatecmd += ",H201109 =  " & dataReader("tb2_H0011").ToString
                    End If
                    ' DIV 25 is the tenth value in the range and targets slot 10, H201110.
                    If dataReader("tb2_DIV") = 25 Then
                        '前期借方(1月)
                        updatecmd += ",H201110 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '前期借方(2月)
                        updatecmd += ",H201111 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '前期借方(3月)
                        updatecmd += ",H201112 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '前期借方(特別)
                        updatecmd += ",H201113 =  " & dataReader("tb2_H0011").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '前期借方(決算整理)
                        updatecmd += ",H201114 =  " & dataReader("tb2_H0011").ToString
                    End If
                    ' For DIV 30, H0011 ends up in H201115; for one key, no other row in the
                    ' reader writes this column unless it also has DIV 30.
                    If dataReader("tb2_DIV") = 30 Then
                        '前期借方(特別損益)
                        updatecmd += ",H201115 =  " & dataReader("tb2_H0011").ToString
                    End If

                    ' This block writes tb2.H0012 into group 12. It repeats the DIV tests instead
                    ' of sharing them with the other blocks, so the slot chosen for a given DIV
                    ' must be kept identical in every block, or a row's values would be spread
                    ' over different column positions.
                    If dataReader("tb2_DIV") = 16 Then
                        '前期貸方(4月)
                        updatecmd += ",H201201 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '前期貸方(5月)
                        updatecmd += ",H201202 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '前期貸方(6月)
                        updatecmd += ",H201203 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '前期貸方(7月)
                        updatecmd += ",H201204 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '前期貸方(8月)
                        updatecmd += ",H201205 =  " & dataReader("tb2_H0012").ToString
                    End If
                    ' DIV 21 again maps to slot 06, here H201206 from H0012, which keeps the name
                    ' and every amount of one row in the same column position.
                    If dataReader("tb2_DIV") = 21 Then
                        '前期貸方(9月)
                        updatecmd += ",H201206 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '前期貸方(10月)
                        updatecmd += ",H201207 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '前期貸方(11月)
                        updatecmd += ",H201208 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '前期貸方(12月)
                        updatecmd += ",H201209 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 25 Then
                        '前期貸方(1月)
                        updatecmd += ",H201210 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '前期貸方(2月)
                        updatecmd += ",H201211 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '前期貸方(3月)
                        updatecmd += ",H201212 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '前期貸方(特別)
                        updatecmd += ",H201213 =  " & dataReader("tb2_H0012").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '前期貸方(決算整理)
                        updatecmd += ",H201214 =  " & dataReader("tb2_H0012").ToString
                    End If
                    ' The highest DIV again writes the last slot: H201215 takes H0012 from a DIV
                    ' 30 row.
                    If dataReader("tb2_DIV") = 30 Then
                        '前期貸方(特別損益)
                        updatecmd += ",H201215 =  " & dataReader("tb2_H0012").ToString
                    End If

                    ' This block writes tb2.H0013 into group 13, using the same DIV-to-slot
                    ' mapping as the name block.
                    If dataReader("tb2_DIV") = 16 Then
                        '前年比較借方(4月)
                        updatecmd += ",H201301 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '前年比較借方(5月)
                        updatecmd += ",H201302 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '前年比較借方(6月)
                        updatecmd += ",H201303 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '前年比較借方(7月)
                        updatecmd += ",H201304 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '前年比較借方(8月)
                        updatecmd += ",H201305 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '前年比較借方(9月)
                        updatecmd += ",H201306 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '前年比較借方(10月)
                        updatecmd += ",H201307 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '前年比較借方(11月)
                        updatecmd += ",H201308 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '前年比較借方(12月)
                        updatecmd += ",H201309 =  " & dataReader("tb2_H0013").ToString
                    End If
                    ' DIV 25 targets slot 10, so H201310 takes H0013.
                    If dataReader("tb2_DIV") = 25 Then
                        '前年比較借方(1月)
                        updatecmd += ",H201310 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '前年比較借方(2月)
                        updatecmd += ",H201311 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '前年比較借方(3月)
                        updatecmd += ",H201312 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '前年比較借方(特別)
                        updatecmd += ",H201313 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '前年比較借方(決算整理)
                        updatecmd += ",H201314 =  " & dataReader("tb2_H0013").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '前年比較借方(特別損益)
                        updatecmd += ",H201315 =  " & dataReader("tb2_H0013").ToString
                    End If

                    ' This block writes tb2.H0014 into group 14.
                    If dataReader("tb2_DIV") = 16 Then
                        '前年比較貸方(4月)
                        updatecmd += ",H201401 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '前年比較貸方(5月)
                        updatecmd += ",H201402 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '前年比較貸方(6月)
                        updatecmd += ",H201403 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '前年比較貸方(7月)
                        updatecmd += ",H201404 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '前年比較貸方(8月)
                        updatecmd += ",H201405 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '前年比較貸方(9月)
                        updatecmd += ",H201406 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '前年比較貸方(10月)
                        updatecmd += ",H201407 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '前年比較貸方(11月)
                        updatecmd += ",H201408 =  " & dataReader("tb2_H0014").ToString
                    End If
                    ' DIV 24 minus 15 is 9, so the value lands in H201409.
                    If dataReader("tb2_DIV") = 24 Then
                        '前年比較貸方(12月)
                        updatecmd += ",H201409 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 25 Then
                        '前年比較貸方(1月)
                        updatecmd += ",H201410 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '前年比較貸方(2月)
                        updatecmd += ",H201411 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '前年比較貸方(3月)
                        updatecmd += ",H201412 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '前年比較貸方(特別)
                        updatecmd += ",H201413 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '前年比較貸方(決算整理)
                        updatecmd += ",H201414 =  " & dataReader("tb2_H0014").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '前年比較貸方(特別損益)
                        updatecmd += ",H201415 =  " & dataReader("tb2_H0014").ToString
                    End If

                    ' This block writes tb2.H0015 into group 15.
                    If dataReader("tb2_DIV") = 16 Then
                        '対前期借方(4月)
                        updatecmd += ",H201501 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '対前期借方(5月)
                        updatecmd += ",H201502 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '対前期借方(6月)
                        updatecmd += ",H201503 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '対前期借方(7月)
                        updatecmd += ",H201504 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '対前期借方(8月)
                        updatecmd += ",H201505 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '対前期借方(9月)
                        updatecmd += ",H201506 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '対前期借方(10月)
                        updatecmd += ",H201507 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '対前期借方(11月)
                        updatecmd += ",H201508 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '対前期借方(12月)
                        updatecmd += ",H201509 =  " & dataReader("tb2_H0015").ToString
                    End If
                    ' DIV 25 maps to slot 10 here too, giving H201510.
                    If dataReader("tb2_DIV") = 25 Then
                        '対前期借方(1月)
                        updatecmd += ",H201510 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '対前期借方(2月)
                        updatecmd += ",H201511 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '対前期借方(3月)
                        updatecmd += ",H201512 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '対前期借方(特別)
                        updatecmd += ",H201513 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '対前期借方(決算整理)
                        updatecmd += ",H201514 =  " & dataReader("tb2_H0015").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '対前期借方(特別損益)
                        updatecmd += ",H201515 =  " & dataReader("tb2_H0015").ToString
                    End If

                    ' This block writes tb2.H0016 into group 16.
                    If dataReader("tb2_DIV") = 16 Then
                        '対前期貸方(4月)
                        updatecmd += ",H201601 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '対前期貸方(5月)
                        updatecmd += ",H201602 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '対前期貸方(6月)
                        updatecmd += ",H201603 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '対前期貸方(7月)
                        updatecmd += ",H201604 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '対前期貸方(8月)
                        updatecmd += ",H201605 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '対前期貸方(9月)
                        updatecmd += ",H201606 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '対前期貸方(10月)
                        updatecmd += ",H201607 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '対前期貸方(11月)
                        updatecmd += ",H201608 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '対前期貸方(12月)
                        updatecmd += ",H201609 =  " & dataReader("tb2_H0016").ToString
                    End If
                    ' DIV 25 sets H201610 from H0016.
                    If dataReader("tb2_DIV") = 25 Then
                        '対前期貸方(1月)
                        updatecmd += ",H201610 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '対前期貸方(2月)
                        updatecmd += ",H201611 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '対前期貸方(3月)
                        updatecmd += ",H201612 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '対前期貸方(特別)
                        updatecmd += ",H201613 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '対前期貸方(決算整理)
                        updatecmd += ",H201614 =  " & dataReader("tb2_H0016").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '対前期貸方(特別損益)
                        updatecmd += ",H201615 =  " & dataReader("tb2_H0016").ToString
                    End If

                    ' This block writes tb2.H0017 into group 17; like the other amounts, the value
                    ' is inserted without quotes.
                    If dataReader("tb2_DIV") = 16 Then
                        '対前期増△(4月)
                        updatecmd += ",H201701 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '対前期増△(5月)
                        updatecmd += ",H201702 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '対前期増△(6月)
                        updatecmd += ",H201703 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '対前期増△(7月)
                        updatecmd += ",H201704 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '対前期増△(8月)
                        updatecmd += ",H201705 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '対前期増△(9月)
                        updatecmd += ",H201706 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '対前期増△(10月)
                        updatecmd += ",H201707 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '対前期増△(11月)
                        updatecmd += ",H201708 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '対前期増△(12月)
                        updatecmd += ",H201709 =  " & dataReader("tb2_H0017").ToString
                    End If
                    ' For a DIV 25 row whose H0017 is 1500, this appends ,H201710 =  1500 to the
                    ' statement.
                    If dataReader("tb2_DIV") = 25 Then
                        '対前期増△(1月)
                        updatecmd += ",H201710 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '対前期増△(2月)
                        updatecmd += ",H201711 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '対前期増△(3月)
                        updatecmd += ",H201712 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '対前期増△(特別)
                        updatecmd += ",H201713 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '対前期増△(決算整理)
                        updatecmd += ",H201714 =  " & dataReader("tb2_H0017").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '対前期増△(特別損益)
                        updatecmd += ",H201715 =  " & dataReader("tb2_H0017").ToString
                    End If

                    ' This block writes tb2.H0018 into group 18.
                    If dataReader("tb2_DIV") = 16 Then
                        '予算借方(4月)
                        updatecmd += ",H201801 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '予算借方(5月)
                        updatecmd += ",H201802 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '予算借方(6月)
                        updatecmd += ",H201803 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '予算借方(7月)
                        updatecmd += ",H201804 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '予算借方(8月)
                        updatecmd += ",H201805 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '予算借方(9月)
                        updatecmd += ",H201806 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '予算借方(10月)
                        updatecmd += ",H201807 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '予算借方(11月)
                        updatecmd += ",H201808 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '予算借方(12月)
                        updatecmd += ",H201809 =  " & dataReader("tb2_H0018").ToString
                    End If
                    ' DIV 25 sets H201810 from H0018.
                    If dataReader("tb2_DIV") = 25 Then
                        '予算借方(1月)
                        updatecmd += ",H201810 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '予算借方(2月)
                        updatecmd += ",H201811 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '予算借方(3月)
                        updatecmd += ",H201812 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '予算借方(特別)
                        updatecmd += ",H201813 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '予算借方(決算整理)
                        updatecmd += ",H201814 =  " & dataReader("tb2_H0018").ToString
                    End If
                    If dataReader("tb2_DIV") = 30 Then
                        '予算借方(特別損益)
                        updatecmd += ",H201815 =  " & dataReader("tb2_H0018").ToString
                    End If

                    ' This block writes tb2.H0019 into group 19. After it, a row in the DIV range
                    ' has added eleven assignments: NENDO, one name and nine amounts, all in the
                    ' same slot.
                    If dataReader("tb2_DIV") = 16 Then
                        '予算貸方(4月)
                        updatecmd += ",H201901 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 17 Then
                        '予算貸方(5月)
                        updatecmd += ",H201902 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 18 Then
                        '予算貸方(6月)
                        updatecmd += ",H201903 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 19 Then
                        '予算貸方(7月)
                        updatecmd += ",H201904 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 20 Then
                        '予算貸方(8月)
                        updatecmd += ",H201905 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 21 Then
                        '予算貸方(9月)
                        updatecmd += ",H201906 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 22 Then
                        '予算貸方(10月)
                        updatecmd += ",H201907 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 23 Then
                        '予算貸方(11月)
                        updatecmd += ",H201908 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 24 Then
                        '予算貸方(12月)
                        updatecmd += ",H201909 =  " & dataReader("tb2_H0019").ToString
                    End If
                    ' DIV 25 sets H201910 from H0019, the last column of slot 10 that this row
                    ' fills.
                    If dataReader("tb2_DIV") = 25 Then
                        '予算貸方(1月)
                        updatecmd += ",H201910 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 26 Then
                        '予算貸方(2月)
                        updatecmd += ",H201911 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 27 Then
                        '予算貸方(3月)
                        updatecmd += ",H201912 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 28 Then
                        '予算貸方(特別)
                        updatecmd += ",H201913 =  " & dataReader("tb2_H0019").ToString
                    End If
                    If dataReader("tb2_DIV") = 29 Then
                        '予算貸方(決算整理)
                        updatecmd += ",H201914 =  " & dataReader("tb2_H0019").ToString
                    End If
                    ' For a DIV 30 row the statement now holds NENDO plus H201015, H201115 and so
                    ' on through H201915.
                    If dataReader("tb2_DIV") = 30 Then
                        '予算貸方(特別損益)
                        updatecmd += ",H201915 =  " & dataReader("tb2_H0019").ToString
                    End If

                    ' The WHERE reuses this row's tb1 key values, so the UPDATE rewrites the
                    ' HENYFINP22 row the reader row was joined from. NENDO is quoted as text,
                    ' while TCD and HCD are unquoted numbers. For example, a DIV 20 row yields SET
                    ' NENDO, H201005 = name, H201105 = H0011 and so on up to H201905 = H0019,
                    ' limited to that key.
                    updatecmd += " where NENDO = '" & dataReader("tb1_NENDO") & "'" _
                               & " and TCD = " & dataReader("tb1_TCD") _
                               & " and HCD = " & dataReader("tb1_HCD") & ";"

                    'データベースUPDATE実行
                    db.ExecuteSql(updatecmd, -1)

                Loop
            End If

            ' Reached only after every reader row has had its UPDATE issued without an exception,
            ' or directly when the query returned no rows.
            H082FS6 = True

        Catch ex As Exception
            ' The original exception is kept as InnerException and its message is prefixed with
            ' the method name, so a caller that inspects the message text sees that prefix first.
            Throw New Exception("H082FS6 " & ex.Message, ex)
        Finally
            ' The Nothing check covers the case where ExecuteSql2 threw before a reader was
            ' assigned; otherwise the reader is disposed whether the loop finished or an UPDATE
            ' failed partway.
            If dataReader IsNot Nothing Then
                ' The reader is disposed only after the loop, so it stays open while every UPDATE
                ' for its rows is issued.
                dataReader.Dispose()
            End If
        End Try

    End Function
#End Region

End Class
