' Copies values from HENY09F11 rows whose DIV is 31 to 45 into matching columns of HENYFINP32, for
' the NENDO held in gﾈﾝﾄﾞ and the TCD held in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H081FS7 joins the two tables on
' NENDO, TCD and HCD and reads the result through an OdbcDataReader. For each joined row it builds
' one UPDATE that writes H0010 to H0015 and H0017 to H0019 into the HENYFINP32 columns whose last
' two digits equal DIV minus 30. Each statement goes to db.ExecuteSql as soon as it is built, so
' one HENYFINP32 row receives one UPDATE per matching DIV row. Both global values must be set
' before the call.
Imports System.Data.Odbc

Partial Public Class ClsPrtput
    '９表情報取込UPDATE
    Public Function H081FS7() As Boolean
        ' The function name serves as the return variable. It holds False only until the Try
        ' completes, and because the Catch always rethrows, a caller receives either True or an
        ' exception, never an actual False result.
        H081FS7 = False

        ' Declared before the Try and set to Nothing so the Finally block can tell whether a
        ' reader was ever obtained; if ExecuteSql2 throws, rs is still Nothing and disposal is
        ' skipped.
        Dim rs As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        ' The SELECT is built by concatenation, one column per line. Every column gets an alias
        ' prefixed tb1_ or tb2_ because NENDO, TCD and HCD exist in both tables, and the loop
        ' looks values up only by these alias names, so renaming an alias here means changing
        ' every rs(...) lookup that uses it.
        strSQL = "select "
        ' The three key columns of HENYFINP32 are read back so that the WHERE clause of each
        ' UPDATE can address the same row that produced the joined record.
        strSQL &= " tb1.NENDO as tb1_NENDO"
        ' TCD is matched to gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ in the WHERE below, so all returned rows share one TCD,
        ' while HCD is what varies from row to row.
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        ' The HENYFINP32 value columns are named H301, then a one-digit group, then a two-digit
        ' slot from 01 to 15; for example H301407 is group 4, slot 07. Groups 0 to 5 and 7 to 9
        ' are listed, fifteen slots each, giving 135 columns.
        strSQL &= ",tb1.H301001 as tb1_H301001"
        strSQL &= ",tb1.H301002 as tb1_H301002"
        strSQL &= ",tb1.H301003 as tb1_H301003"
        strSQL &= ",tb1.H301004 as tb1_H301004"
        strSQL &= ",tb1.H301005 as tb1_H301005"
        strSQL &= ",tb1.H301006 as tb1_H301006"
        strSQL &= ",tb1.H301007 as tb1_H301007"
        strSQL &= ",tb1.H301008 as tb1_H301008"
        strSQL &= ",tb1.H301009 as tb1_H301009"
        strSQL &= ",tb1.H301010 as tb1_H301010"
        strSQL &= ",tb1.H301011 as tb1_H301011"
        strSQL &= ",tb1.H301012 as tb1_H301012"
        strSQL &= ",tb1.H301013 as tb1_H301013"
        strSQL &= ",tb1.H301014 as tb1_H301014"
        strSQL &= ",tb1.H301015 as tb1_H301015"
        ' Group 1 starts here; the same fifteen slots repeat for each group, in the same order as
        ' the If tests inside each block of the loop.
        strSQL &= ",tb1.H301101 as tb1_H301101"
        strSQL &= ",tb1.H301102 as tb1_H301102"
        strSQL &= ",tb1.H301103 as tb1_H301103"
        strSQL &= ",tb1.H301104 as tb1_H301104"
        strSQL &= ",tb1.H301105 as tb1_H301105"
        strSQL &= ",tb1.H301106 as tb1_H301106"
        strSQL &= ",tb1.H301107 as tb1_H301107"
        strSQL &= ",tb1.H301108 as tb1_H301108"
        strSQL &= ",tb1.H301109 as tb1_H301109"
        strSQL &= ",tb1.H301110 as tb1_H301110"
        strSQL &= ",tb1.H301111 as tb1_H301111"
        strSQL &= ",tb1.H301112 as tb1_H301112"
        strSQL &= ",tb1.H301113 as tb1_H301113"
        strSQL &= ",tb1.H301114 as tb1_H301114"
        strSQL &= ",tb1.H301115 as tb1_H301115"
        strSQL &= ",tb1.H301201 as tb1_H301201"
        strSQL &= ",tb1.H301202 as tb1_H301202"
        strSQL &= ",tb1.H301203 as tb1_H301203"
        strSQL &= ",tb1.H301204 as tb1_H301204"
        strSQL &= ",tb1.H301205 as tb1_H301205"
        strSQL &= ",tb1.H301206 as tb1_H301206"
        strSQL &= ",tb1.H301207 as tb1_H301207"
        strSQL &= ",tb1.H301208 as tb1_H301208"
        strSQL &= ",tb1.H301209 as tb1_H301209"
        strSQL &= ",tb1.H301210 as tb1_H301210"
        strSQL &= ",tb1.H301211 as tb1_H301211"
        strSQL &= ",tb1.H301212 as tb1_H301212"
        strSQL &= ",tb1.H301213 as tb1_H301213"
        strSQL &= ",tb1.H301214 as tb1_H301214"
        strSQL &= ",tb1.H301215 as tb1_H301215"
        strSQL &= ",tb1.H301301 as tb1_H301301"
        strSQL &= ",tb1.H301302 as tb1_H301302"
        strSQL &= ",tb1.H301303 as tb1_H301303"
        strSQL &= ",tb1.H301304 as tb1_H301304"
        strSQL &= ",tb1.H301305 as tb1_H301305"
        strSQL &= ",tb1.H301306 as tb1_H301306"
        strSQL &= ",tb1.H301307 as tb1_H301307"
        strSQL &= ",tb1.H301308 as tb1_H301308"
        strSQL &= ",tb1.H301309 as tb1_H301309"
        strSQL &= ",tb1.H301310 as tb1_H301310"
        strSQL &= ",tb1.H301311 as tb1_H301311"
        strSQL &= ",tb1.H301312 as tb1_H301312"
        strSQL &= ",tb1.H301313 as tb1_H301313"
        strSQL &= ",tb1.H301314 as tb1_H301314"
        strSQL &= ",tb1.H301315 as tb1_H301315"
        strSQL &= ",tb1.H301401 as tb1_H301401"
        strSQL &= ",tb1.H301402 as tb1_H301402"
        strSQL &= ",tb1.H301403 as tb1_H301403"
        strSQL &= ",tb1.H301404 as tb1_H301404"
        strSQL &= ",tb1.H301405 as tb1_H301405"
        strSQL &= ",tb1.H301406 as tb1_H301406"
        strSQL &= ",tb1.H301407 as tb1_H301407"
        strSQL &= ",tb1.H301408 as tb1_H301408"
        strSQL &= ",tb1.H301409 as tb1_H301409"
        strSQL &= ",tb1.H301410 as tb1_H301410"
        strSQL &= ",tb1.H301411 as tb1_H301411"
        strSQL &= ",tb1.H301412 as tb1_H301412"
        strSQL &= ",tb1.H301413 as tb1_H301413"
        strSQL &= ",tb1.H301414 as tb1_H301414"
        strSQL &= ",tb1.H301415 as tb1_H301415"
        strSQL &= ",tb1.H301501 as tb1_H301501"
        strSQL &= ",tb1.H301502 as tb1_H301502"
        strSQL &= ",tb1.H301503 as tb1_H301503"
        strSQL &= ",tb1.H301504 as tb1_H301504"
        strSQL &= ",tb1.H301505 as tb1_H301505"
        strSQL &= ",tb1.H301506 as tb1_H301506"
        strSQL &= ",tb1.H301507 as tb1_H301507"
        strSQL &= ",tb1.H301508 as tb1_H301508"
        strSQL &= ",tb1.H301509 as tb1_H301509"
        strSQL &= ",tb1.H301510 as tb1_H301510"
        strSQL &= ",tb1.H301511 as tb1_H301511"
        strSQL &= ",tb1.H301512 as tb1_H301512"
        strSQL &= ",tb1.H301513 as tb1_H301513"
        strSQL &= ",tb1.H301514 as tb1_H301514"
        strSQL &= ",tb1.H301515 as tb1_H301515"
        ' The list goes from group 5 straight to group 7, mirroring the tb2 list below, which has
        ' no H0016; no H3016xx column is read or written by this method.
        strSQL &= ",tb1.H301701 as tb1_H301701"
        strSQL &= ",tb1.H301702 as tb1_H301702"
        strSQL &= ",tb1.H301703 as tb1_H301703"
        strSQL &= ",tb1.H301704 as tb1_H301704"
        strSQL &= ",tb1.H301705 as tb1_H301705"
        strSQL &= ",tb1.H301706 as tb1_H301706"
        strSQL &= ",tb1.H301707 as tb1_H301707"
        strSQL &= ",tb1.H301708 as tb1_H301708"
        strSQL &= ",tb1.H301709 as tb1_H301709"
        strSQL &= ",tb1.H301710 as tb1_H301710"
        strSQL &= ",tb1.H301711 as tb1_H301711"
        strSQL &= ",tb1.H301712 as tb1_H301712"
        strSQL &= ",tb1.H301713 as tb1_H301713"
        strSQL &= ",tb1.H301714 as tb1_H301714"
        strSQL &= ",tb1.H301715 as tb1_H301715"
        strSQL &= ",tb1.H301801 as tb1_H301801"
        strSQL &= ",tb1.H301802 as tb1_H301802"
        strSQL &= ",tb1.H301803 as tb1_H301803"
        strSQL &= ",tb1.H301804 as tb1_H301804"
        strSQL &= ",tb1.H301805 as tb1_H301805"
        strSQL &= ",tb1.H301806 as tb1_H301806"
        strSQL &= ",tb1.H301807 as tb1_H301807"
        strSQL &= ",tb1.H301808 as tb1_H301808"
        strSQL &= ",tb1.H301809 as tb1_H301809"
        strSQL &= ",tb1.H301810 as tb1_H301810"
        strSQL &= ",tb1.H301811 as tb1_H301811"
        strSQL &= ",tb1.H301812 as tb1_H301812"
        strSQL &= ",tb1.H301813 as tb1_H301813"
        strSQL &= ",tb1.H301814 as tb1_H301814"
        strSQL &= ",tb1.H301815 as tb1_H301815"
        strSQL &= ",tb1.H301901 as tb1_H301901"
        strSQL &= ",tb1.H301902 as tb1_H301902"
        strSQL &= ",tb1.H301903 as tb1_H301903"
        strSQL &= ",tb1.H301904 as tb1_H301904"
        strSQL &= ",tb1.H301905 as tb1_H301905"
        strSQL &= ",tb1.H301906 as tb1_H301906"
        strSQL &= ",tb1.H301907 as tb1_H301907"
        strSQL &= ",tb1.H301908 as tb1_H301908"
        strSQL &= ",tb1.H301909 as tb1_H301909"
        strSQL &= ",tb1.H301910 as tb1_H301910"
        strSQL &= ",tb1.H301911 as tb1_H301911"
        strSQL &= ",tb1.H301912 as tb1_H301912"
        strSQL &= ",tb1.H301913 as tb1_H301913"
        strSQL &= ",tb1.H301914 as tb1_H301914"
        strSQL &= ",tb1.H301915 as tb1_H301915"
        ' DIV chooses the slot and the nine H001g values are the data copied across; each H001g
        ' feeds tb1 group g, so a row with DIV 42 sends H0014 to H301412 and H0019 to H301912.
        strSQL &= ",tb2.DIV as tb2_DIV"
        ' H0010 is the one source value that the UPDATE wraps in quotes; H0011 to H0019 are
        ' written as bare literals.
        strSQL &= ",tb2.H0010 as tb2_H0010"
        strSQL &= ",tb2.H0011 as tb2_H0011"
        strSQL &= ",tb2.H0012 as tb2_H0012"
        strSQL &= ",tb2.H0013 as tb2_H0013"
        strSQL &= ",tb2.H0014 as tb2_H0014"
        strSQL &= ",tb2.H0015 as tb2_H0015"
        ' H0016 is skipped here, matching the absent group 6 in the tb1 list above.
        strSQL &= ",tb2.H0017 as tb2_H0017"
        strSQL &= ",tb2.H0018 as tb2_H0018"
        strSQL &= ",tb2.H0019 as tb2_H0019"
        ' HENYFINP32 is both where the keys come from and the table the loop rewrites, so the
        ' reader stays open on it while the UPDATE statements are being issued.
        strSQL &= " from HENYFINP32 as tb1"
        ' An inner join on all three key columns: a HENYFINP32 row with no HENY09F11 match gets no
        ' UPDATE, and a row that matches several HENY09F11 rows appears once per match.
        strSQL &= " inner join HENY09F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The bounds are inclusive; the whole numbers 31 to 45 are exactly the fifteen values that
        ' each If block in the loop tests, so a row with such a DIV appends one column per group.
        strSQL &= " where tb2.DIV between 31 and 45"
        ' gﾈﾝﾄﾞ becomes a quoted string literal with any single quote doubled, while
        ' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is inserted unquoted as a number. Ordering by DIV sends the UPDATEs in
        ' ascending DIV order across all HCD values; since different DIVs write different columns,
        ' order only decides the outcome when two joined rows share key and DIV, in which case the
        ' row read last sets the columns.
        strSQL &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' The -1 argument is passed as given, and the returned object is used as a
            ' forward-only OdbcDataReader for the rest of the method; it is read once, row by row,
            ' and never rewound.
            rs = db.ExecuteSql2(strSQL, -1)
            ' When the join yields nothing the loop is skipped, no UPDATE is built, HENYFINP32 is
            ' left as it was, and the method still returns True.
            If rs.HasRows Then
                ' Each Read moves to the next joined row, and a fresh UPDATE string is declared
                ' inside the loop, so assignments from one DIV never carry into the next row's
                ' statement.
                While rs.Read
                    'update
                    Dim strUpdateSQL = "UPDATE HENYFINP32 SET "
                    ' NENDO is assigned its own current value. This gives the SET list a fixed
                    ' first item, so every column after it can be appended with a leading comma
                    ' whatever the DIV is, and the statement never starts with a stray comma.
                    strUpdateSQL += " NENDO =  " & "'" + rs("tb1_NENDO") + "'"
                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 0 takes H0010. It is the only value wrapped in single quotes, with
                        ' each embedded quote doubled, so a source text of O'K becomes 'O''K' in
                        ' the SQL; slot 01 here corresponds to DIV 31.
                        strUpdateSQL += ",H301001 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        ' DIV 32 goes to slot 02. Each block spells out its own column names, so
                        ' any change to the slot numbering must be repeated in all nine blocks.
                        strUpdateSQL += ",H301002 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301003 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        ' The tests are separate If statements rather than ElseIf, so all fifteen
                        ' comparisons run for every row, yet only the one whose number equals DIV
                        ' appends; the slot is DIV minus 30, here 34 to 04.
                        strUpdateSQL += ",H301004 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301005 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301006 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301007 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301008 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301009 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301010 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301011 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301012 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301013 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301014 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        ' DIV 45, the upper bound of the WHERE filter, maps to slot 15, the last
                        ' column of each group.
                        strUpdateSQL += ",H301015 =  " & "'" + rs("tb2_H0010").ToString().Replace("'", "''") + "'"
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 1 repeats the DIV-to-slot mapping with H0011. The value's ToString
                        ' text is appended without quotes as a bare literal; for example DIV 31
                        ' with H0011 equal to 12 adds ,H301101 =  12 to the statement.
                        strUpdateSQL += ",H301101 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301102 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301103 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301104 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301105 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        ' Because the DIV-to-slot rule is written out rather than computed, a new
                        ' DIV value would need a new If in each of the nine blocks and a widened
                        ' range in the WHERE filter of the SELECT.
                        strUpdateSQL += ",H301106 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301107 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301108 =  " & rs("tb2_H0011").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301109 =  " & rs("tb2_H0011").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301110 =  " & rs("tb2_H0011").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301111 =  " & rs("tb2_H0011").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301112 =  " & rs("tb2_H0011").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301113 =  " & rs("tb2_H0011").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301114 =  " & rs("tb2_H0011").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301115 =  " & rs("tb2_H0011").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 2 writes H0012 to H3012xx in the same unquoted way; DIV 32 lands
                        ' in H301202.
                        strUpdateSQL += ",H301201 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301202 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301203 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301204 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301205 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301206 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301207 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301208 =  " & rs("tb2_H0012").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301209 =  " & rs("tb2_H0012").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301210 =  " & rs("tb2_H0012").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301211 =  " & rs("tb2_H0012").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301212 =  " & rs("tb2_H0012").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301213 =  " & rs("tb2_H0012").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301214 =  " & rs("tb2_H0012").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        ' Each block ends at slot 15 and the next begins again at slot 01, so for
                        ' a row whose DIV is a whole number from 31 to 45, exactly one If in each
                        ' block fires.
                        strUpdateSQL += ",H301215 =  " & rs("tb2_H0012").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 3 writes H0013 to H3013xx; a row with DIV 39 appends H301309 here
                        ' and nothing else from this block.
                        strUpdateSQL += ",H301301 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301302 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301303 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301304 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301305 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301306 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301307 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301308 =  " & rs("tb2_H0013").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301309 =  " & rs("tb2_H0013").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301310 =  " & rs("tb2_H0013").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301311 =  " & rs("tb2_H0013").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301312 =  " & rs("tb2_H0013").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301313 =  " & rs("tb2_H0013").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301314 =  " & rs("tb2_H0013").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301315 =  " & rs("tb2_H0013").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 4 writes H0014 to H3014xx; DIV 42 gives slot 12, so H301412
                        ' receives H0014.
                        strUpdateSQL += ",H301401 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301402 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301403 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301404 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301405 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301406 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301407 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301408 =  " & rs("tb2_H0014").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301409 =  " & rs("tb2_H0014").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301410 =  " & rs("tb2_H0014").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301411 =  " & rs("tb2_H0014").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301412 =  " & rs("tb2_H0014").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301413 =  " & rs("tb2_H0014").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301414 =  " & rs("tb2_H0014").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301415 =  " & rs("tb2_H0014").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 5 writes H0015 to H3015xx. It is followed directly by group 7, so
                        ' nothing in this loop touches any H3016xx column.
                        strUpdateSQL += ",H301501 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301502 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301503 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301504 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301505 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301506 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301507 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301508 =  " & rs("tb2_H0015").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301509 =  " & rs("tb2_H0015").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        ' DIV 40 writes H301510 here; like the other unquoted groups, the value
                        ' enters the SQL exactly as its ToString text reads.
                        strUpdateSQL += ",H301510 =  " & rs("tb2_H0015").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301511 =  " & rs("tb2_H0015").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301512 =  " & rs("tb2_H0015").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301513 =  " & rs("tb2_H0015").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301514 =  " & rs("tb2_H0015").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301515 =  " & rs("tb2_H0015").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 7 writes H0017 to H3017xx under the same DIV-to-slot rule; DIV 37
                        ' lands in H301707.
                        strUpdateSQL += ",H301701 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301702 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301703 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301704 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301705 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301706 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301707 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301708 =  " & rs("tb2_H0017").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301709 =  " & rs("tb2_H0017").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        ' DIV 40 writes H301710; groups 7 to 9 use the same slot numbers as groups
                        ' 0 to 5, and only the group digit differs.
                        strUpdateSQL += ",H301710 =  " & rs("tb2_H0017").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301711 =  " & rs("tb2_H0017").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301712 =  " & rs("tb2_H0017").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301713 =  " & rs("tb2_H0017").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301714 =  " & rs("tb2_H0017").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301715 =  " & rs("tb2_H0017").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 8 writes H0018 to H3018xx; DIV 41 lands in H301811.
                        strUpdateSQL += ",H301801 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301802 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301803 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301804 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301805 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301806 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301807 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301808 =  " & rs("tb2_H0018").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        strUpdateSQL += ",H301809 =  " & rs("tb2_H0018").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301810 =  " & rs("tb2_H0018").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301811 =  " & rs("tb2_H0018").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301812 =  " & rs("tb2_H0018").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301813 =  " & rs("tb2_H0018").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301814 =  " & rs("tb2_H0018").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        strUpdateSQL += ",H301815 =  " & rs("tb2_H0018").ToString
                    End If

                    '加工型枠工型枠工事（人力）
                    If rs("tb2_DIV") = 31 Then
                        ' Group 9, the last one, writes H0019 to H3019xx. After it, a row's SET
                        ' list holds ten items: NENDO plus one column from each of the nine
                        ' groups, all sharing the slot DIV minus 30.
                        strUpdateSQL += ",H301901 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工型枠工型枠工事（機械）
                    If rs("tb2_DIV") = 32 Then
                        strUpdateSQL += ",H301902 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工鉄筋工（人力）
                    If rs("tb2_DIV") = 33 Then
                        strUpdateSQL += ",H301903 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工鉄筋工（機械）
                    If rs("tb2_DIV") = 34 Then
                        strUpdateSQL += ",H301904 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工番線工
                    If rs("tb2_DIV") = 35 Then
                        strUpdateSQL += ",H301905 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工鉄筋工（建方・組立）
                    If rs("tb2_DIV") = 36 Then
                        strUpdateSQL += ",H301906 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工溶接工
                    If rs("tb2_DIV") = 37 Then
                        strUpdateSQL += ",H301907 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工運搬工（人力）
                    If rs("tb2_DIV") = 38 Then
                        strUpdateSQL += ",H301908 =  " & rs("tb2_H0019").ToString
                    End If
                    '加工運搬工（機械）
                    If rs("tb2_DIV") = 39 Then
                        ' DIV 39 writes H301909, the ninth slot of the last group.
                        strUpdateSQL += ",H301909 =  " & rs("tb2_H0019").ToString
                    End If
                    'コンクリート打設工（人力）
                    If rs("tb2_DIV") = 40 Then
                        strUpdateSQL += ",H301910 =  " & rs("tb2_H0019").ToString
                    End If
                    'コンクリート打設工（機械）
                    If rs("tb2_DIV") = 41 Then
                        strUpdateSQL += ",H301911 =  " & rs("tb2_H0019").ToString
                    End If
                    '生コンクリート工（コンクリート費）
                    If rs("tb2_DIV") = 42 Then
                        strUpdateSQL += ",H301912 =  " & rs("tb2_H0019").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 43 Then
                        strUpdateSQL += ",H301913 =  " & rs("tb2_H0019").ToString
                    End If
                    '生コンクリート工（運賃）
                    If rs("tb2_DIV") = 44 Then
                        strUpdateSQL += ",H301914 =  " & rs("tb2_H0019").ToString
                    End If
                    '生コンクリート工（ポンプ経費）
                    If rs("tb2_DIV") = 45 Then
                        ' DIV 45 closes the last block with H301915; after the nine blocks the SET
                        ' list is complete and only the WHERE clause remains to be added.
                        strUpdateSQL += ",H301915 =  " & rs("tb2_H0019").ToString
                    End If
                    ' The WHERE clause reuses the three keys read from tb1, with NENDO quoted and
                    ' TCD and HCD bare, so the statement targets the row that produced this join
                    ' result. Worked through for DIV 40: the SET list is NENDO, then H301010
                    ' quoted, then H301110, H301210, H301310, H301410, H301510, H301710, H301810
                    ' and H301910 as bare values, followed by this WHERE.
                    strUpdateSQL += " where NENDO = '" & rs("tb1_NENDO") & "'" & " and TCD = " & rs("tb1_TCD") & " and HCD = " & rs("tb1_HCD") & ";"

                    ' Each statement is passed to db.ExecuteSql with -1 as soon as it is built,
                    ' while the reader is still open. Calls already made for earlier rows are not
                    ' undone by this method if a later row throws.
                    db.ExecuteSql(strUpdateSQL, -1)
                End While
            End If
            ' Reached only after the last Read returns False or when there were no rows, so True
            ' means every joined row's statement was passed on without an exception.
            H081FS7 = True
        Catch ex As Exception
            ' Any failure, whether in the SELECT, a Read, a column lookup by alias or an UPDATE
            ' call, is rethrown with the method name added before the message and the original
            ' kept as the inner exception.
            Throw New Exception("H081FS7 " & ex.Message, ex)
        Finally
            ' The Finally runs on success and on failure alike; the Nothing check covers the case
            ' where ExecuteSql2 threw before a reader was assigned.
            If rs IsNot Nothing Then
                ' Disposing the OdbcDataReader closes the result set that stayed open across all
                ' the UPDATE calls.
                rs.Dispose()
            End If
        End Try
    End Function

End Class
