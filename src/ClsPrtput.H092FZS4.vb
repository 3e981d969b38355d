' Copies per-DIV figures from HENY102F21 into numbered slot columns of HENYFINP2, for the NENDO
' held in gﾈﾝﾄﾞ and the TCD held in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. One select joins the two tables on NENDO, TCD
' and HCD for DIV 31 through 60. Each joined row then yields its own UPDATE, aimed back at the
' HENYFINP2 row with the same key. DIV picks the slot: 31–39 fill the H3 columns ending 01–09 and
' 46–54 fill the H4 columns ending 01–09, each from the nine sources H0010–H0015 and H0017–H0019.
' A HENYFINP2 row joined to several DIV rows is filled one slot per statement over successive loop
' passes. Option Strict Off lets the Object values from the reader be compared and concatenated
' directly.
Option Strict Off
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Math
Imports System.Web
Partial Public Class ClsPrtput
    '区分31～60---種類別集計票（棟）用
    Public Function H092FZS4() As Boolean
        ' Declared outside the Try and set to Nothing so the Finally block can test it even when
        ' the select fails before any reader is assigned.
        Dim rdTmp As Odbc.OdbcDataReader = Nothing
        ' Assigning to the function name sets the return value. The only other assignment is True
        ' on the success path, and a failure leaves by exception, so a caller sees either True or
        ' an exception.
        H092FZS4 = False
        ' The select text is built by plain concatenation. Every field gets a tb1_ or tb2_ alias
        ' because both tables carry NENDO, TCD and HCD, and the loop reads values back by these
        ' alias names.
        Dim strSQLTMP As String = "select "
        ' The loop reads tb1_NENDO, tb1_TCD and tb1_HCD by exactly these alias strings for the
        ' UPDATE's where clause, so renaming an alias here means changing the matching lookup
        ' there.
        strSQLTMP &= " tb1.NENDO as tb1_NENDO"
        strSQLTMP &= ",tb1.TCD as tb1_TCD"
        strSQLTMP &= ",tb1.HCD as tb1_HCD"
        ' The H3 field names follow one pattern: H30, then two digits naming the source column
        ' (10–19, with no 16), then a two-digit slot 01–09. For example, H301005 is filled from
        ' H0010 for slot 05.
        strSQLTMP &= ",tb1.H301001 as tb1_H301001"
        strSQLTMP &= ",tb1.H301002 as tb1_H301002"
        strSQLTMP &= ",tb1.H301003 as tb1_H301003"
        strSQLTMP &= ",tb1.H301004 as tb1_H301004"
        strSQLTMP &= ",tb1.H301005 as tb1_H301005"
        strSQLTMP &= ",tb1.H301006 as tb1_H301006"
        strSQLTMP &= ",tb1.H301007 as tb1_H301007"
        strSQLTMP &= ",tb1.H301008 as tb1_H301008"
        strSQLTMP &= ",tb1.H301009 as tb1_H301009"
        strSQLTMP &= ",tb1.H301101 as tb1_H301101"
        strSQLTMP &= ",tb1.H301102 as tb1_H301102"
        strSQLTMP &= ",tb1.H301103 as tb1_H301103"
        strSQLTMP &= ",tb1.H301104 as tb1_H301104"
        strSQLTMP &= ",tb1.H301105 as tb1_H301105"
        strSQLTMP &= ",tb1.H301106 as tb1_H301106"
        strSQLTMP &= ",tb1.H301107 as tb1_H301107"
        strSQLTMP &= ",tb1.H301108 as tb1_H301108"
        strSQLTMP &= ",tb1.H301109 as tb1_H301109"
        strSQLTMP &= ",tb1.H301201 as tb1_H301201"
        strSQLTMP &= ",tb1.H301202 as tb1_H301202"
        strSQLTMP &= ",tb1.H301203 as tb1_H301203"
        strSQLTMP &= ",tb1.H301204 as tb1_H301204"
        strSQLTMP &= ",tb1.H301205 as tb1_H301205"
        strSQLTMP &= ",tb1.H301206 as tb1_H301206"
        strSQLTMP &= ",tb1.H301207 as tb1_H301207"
        strSQLTMP &= ",tb1.H301208 as tb1_H301208"
        strSQLTMP &= ",tb1.H301209 as tb1_H301209"
        strSQLTMP &= ",tb1.H301301 as tb1_H301301"
        strSQLTMP &= ",tb1.H301302 as tb1_H301302"
        strSQLTMP &= ",tb1.H301303 as tb1_H301303"
        strSQLTMP &= ",tb1.H301304 as tb1_H301304"
        strSQLTMP &= ",tb1.H301305 as tb1_H301305"
        strSQLTMP &= ",tb1.H301306 as tb1_H301306"
        strSQLTMP &= ",tb1.H301307 as tb1_H301307"
        strSQLTMP &= ",tb1.H301308 as tb1_H301308"
        strSQLTMP &= ",tb1.H301309 as tb1_H301309"
        strSQLTMP &= ",tb1.H301401 as tb1_H301401"
        strSQLTMP &= ",tb1.H301402 as tb1_H301402"
        strSQLTMP &= ",tb1.H301403 as tb1_H301403"
        strSQLTMP &= ",tb1.H301404 as tb1_H301404"
        strSQLTMP &= ",tb1.H301405 as tb1_H301405"
        strSQLTMP &= ",tb1.H301406 as tb1_H301406"
        strSQLTMP &= ",tb1.H301407 as tb1_H301407"
        strSQLTMP &= ",tb1.H301408 as tb1_H301408"
        strSQLTMP &= ",tb1.H301409 as tb1_H301409"
        strSQLTMP &= ",tb1.H301501 as tb1_H301501"
        strSQLTMP &= ",tb1.H301502 as tb1_H301502"
        strSQLTMP &= ",tb1.H301503 as tb1_H301503"
        strSQLTMP &= ",tb1.H301504 as tb1_H301504"
        strSQLTMP &= ",tb1.H301505 as tb1_H301505"
        strSQLTMP &= ",tb1.H301506 as tb1_H301506"
        strSQLTMP &= ",tb1.H301507 as tb1_H301507"
        strSQLTMP &= ",tb1.H301508 as tb1_H301508"
        strSQLTMP &= ",tb1.H301509 as tb1_H301509"
        strSQLTMP &= ",tb1.H301701 as tb1_H301701"
        strSQLTMP &= ",tb1.H301702 as tb1_H301702"
        strSQLTMP &= ",tb1.H301703 as tb1_H301703"
        strSQLTMP &= ",tb1.H301704 as tb1_H301704"
        strSQLTMP &= ",tb1.H301705 as tb1_H301705"
        strSQLTMP &= ",tb1.H301706 as tb1_H301706"
        strSQLTMP &= ",tb1.H301707 as tb1_H301707"
        strSQLTMP &= ",tb1.H301708 as tb1_H301708"
        strSQLTMP &= ",tb1.H301709 as tb1_H301709"
        strSQLTMP &= ",tb1.H301801 as tb1_H301801"
        strSQLTMP &= ",tb1.H301802 as tb1_H301802"
        strSQLTMP &= ",tb1.H301803 as tb1_H301803"
        strSQLTMP &= ",tb1.H301804 as tb1_H301804"
        strSQLTMP &= ",tb1.H301805 as tb1_H301805"
        strSQLTMP &= ",tb1.H301806 as tb1_H301806"
        strSQLTMP &= ",tb1.H301807 as tb1_H301807"
        strSQLTMP &= ",tb1.H301808 as tb1_H301808"
        strSQLTMP &= ",tb1.H301809 as tb1_H301809"
        strSQLTMP &= ",tb1.H301901 as tb1_H301901"
        strSQLTMP &= ",tb1.H301902 as tb1_H301902"
        strSQLTMP &= ",tb1.H301903 as tb1_H301903"
        strSQLTMP &= ",tb1.H301904 as tb1_H301904"
        strSQLTMP &= ",tb1.H301905 as tb1_H301905"
        strSQLTMP &= ",tb1.H301906 as tb1_H301906"
        strSQLTMP &= ",tb1.H301907 as tb1_H301907"
        strSQLTMP &= ",tb1.H301908 as tb1_H301908"
        strSQLTMP &= ",tb1.H301909 as tb1_H301909"
        ' The H4 block repeats the H3 naming layout exactly; in the loop its slots are filled from
        ' DIV 46–54 instead of 31–39.
        strSQLTMP &= ",tb1.H401001 as tb1_H401001"
        strSQLTMP &= ",tb1.H401002 as tb1_H401002"
        strSQLTMP &= ",tb1.H401003 as tb1_H401003"
        strSQLTMP &= ",tb1.H401004 as tb1_H401004"
        strSQLTMP &= ",tb1.H401005 as tb1_H401005"
        strSQLTMP &= ",tb1.H401006 as tb1_H401006"
        strSQLTMP &= ",tb1.H401007 as tb1_H401007"
        strSQLTMP &= ",tb1.H401008 as tb1_H401008"
        strSQLTMP &= ",tb1.H401009 as tb1_H401009"
        strSQLTMP &= ",tb1.H401101 as tb1_H401101"
        strSQLTMP &= ",tb1.H401102 as tb1_H401102"
        strSQLTMP &= ",tb1.H401103 as tb1_H401103"
        strSQLTMP &= ",tb1.H401104 as tb1_H401104"
        strSQLTMP &= ",tb1.H401105 as tb1_H401105"
        strSQLTMP &= ",tb1.H401106 as tb1_H401106"
        strSQLTMP &= ",tb1.H401107 as tb1_H401107"
        strSQLTMP &= ",tb1.H401108 as tb1_H401108"
        strSQLTMP &= ",tb1.H401109 as tb1_H401109"
        strSQLTMP &= ",tb1.H401201 as tb1_H401201"
        strSQLTMP &= ",tb1.H401202 as tb1_H401202"
        strSQLTMP &= ",tb1.H401203 as tb1_H401203"
        strSQLTMP &= ",tb1.H401204 as tb1_H401204"
        strSQLTMP &= ",tb1.H401205 as tb1_H401205"
        strSQLTMP &= ",tb1.H401206 as tb1_H401206"
        strSQLTMP &= ",tb1.H401207 as tb1_H401207"
        strSQLTMP &= ",tb1.H401208 as tb1_H401208"
        strSQLTMP &= ",tb1.H401209 as tb1_H401209"
        strSQLTMP &= ",tb1.H401301 as tb1_H401301"
        strSQLTMP &= ",tb1.H401302 as tb1_H401302"
        strSQLTMP &= ",tb1.H401303 as tb1_H401303"
        strSQLTMP &= ",tb1.H401304 as tb1_H401304"
        strSQLTMP &= ",tb1.H401305 as tb1_H401305"
        strSQLTMP &= ",tb1.H401306 as tb1_H401306"
        strSQLTMP &= ",tb1.H401307 as tb1_H401307"
        strSQLTMP &= ",tb1.H401308 as tb1_H401308"
        strSQLTMP &= ",tb1.H401309 as tb1_H401309"
        strSQLTMP &= ",tb1.H401401 as tb1_H401401"
        strSQLTMP &= ",tb1.H401402 as tb1_H401402"
        strSQLTMP &= ",tb1.H401403 as tb1_H401403"
        strSQLTMP &= ",tb1.H401404 as tb1_H401404"
        strSQLTMP &= ",tb1.H401405 as tb1_H401405"
        strSQLTMP &= ",tb1.H401406 as tb1_H401406"
        strSQLTMP &= ",tb1.H401407 as tb1_H401407"
        strSQLTMP &= ",tb1.H401408 as tb1_H401408"
        strSQLTMP &= ",tb1.H401409 as tb1_H401409"
        strSQLTMP &= ",tb1.H401501 as tb1_H401501"
        strSQLTMP &= ",tb1.H401502 as tb1_H401502"
        strSQLTMP &= ",tb1.H401503 as tb1_H401503"
        strSQLTMP &= ",tb1.H401504 as tb1_H401504"
        strSQLTMP &= ",tb1.H401505 as tb1_H401505"
        strSQLTMP &= ",tb1.H401506 as tb1_H401506"
        strSQLTMP &= ",tb1.H401507 as tb1_H401507"
        strSQLTMP &= ",tb1.H401508 as tb1_H401508"
        strSQLTMP &= ",tb1.H401509 as tb1_H401509"
        strSQLTMP &= ",tb1.H401701 as tb1_H401701"
        strSQLTMP &= ",tb1.H401702 as tb1_H401702"
        strSQLTMP &= ",tb1.H401703 as tb1_H401703"
        strSQLTMP &= ",tb1.H401704 as tb1_H401704"
        strSQLTMP &= ",tb1.H401705 as tb1_H401705"
        strSQLTMP &= ",tb1.H401706 as tb1_H401706"
        strSQLTMP &= ",tb1.H401707 as tb1_H401707"
        strSQLTMP &= ",tb1.H401708 as tb1_H401708"
        strSQLTMP &= ",tb1.H401709 as tb1_H401709"
        strSQLTMP &= ",tb1.H401801 as tb1_H401801"
        strSQLTMP &= ",tb1.H401802 as tb1_H401802"
        strSQLTMP &= ",tb1.H401803 as tb1_H401803"
        strSQLTMP &= ",tb1.H401804 as tb1_H401804"
        strSQLTMP &= ",tb1.H401805 as tb1_H401805"
        strSQLTMP &= ",tb1.H401806 as tb1_H401806"
        strSQLTMP &= ",tb1.H401807 as tb1_H401807"
        strSQLTMP &= ",tb1.H401808 as tb1_H401808"
        strSQLTMP &= ",tb1.H401809 as tb1_H401809"
        strSQLTMP &= ",tb1.H401901 as tb1_H401901"
        strSQLTMP &= ",tb1.H401902 as tb1_H401902"
        strSQLTMP &= ",tb1.H401903 as tb1_H401903"
        strSQLTMP &= ",tb1.H401904 as tb1_H401904"
        strSQLTMP &= ",tb1.H401905 as tb1_H401905"
        strSQLTMP &= ",tb1.H401906 as tb1_H401906"
        strSQLTMP &= ",tb1.H401907 as tb1_H401907"
        strSQLTMP &= ",tb1.H401908 as tb1_H401908"
        strSQLTMP &= ",tb1.H401909 as tb1_H401909"
        ' DIV decides which slot a row fills, and the nine tb2 values that follow are what gets
        ' copied into that slot. H0016 is absent from this list, just as no H3016nn or H4016nn
        ' target is ever assigned.
        strSQLTMP &= ",tb2.DIV as tb2_DIV"
        strSQLTMP &= ",tb2.H0010 as tb2_H0010"
        strSQLTMP &= ",tb2.H0011 as tb2_H0011"
        strSQLTMP &= ",tb2.H0012 as tb2_H0012"
        strSQLTMP &= ",tb2.H0013 as tb2_H0013"
        strSQLTMP &= ",tb2.H0014 as tb2_H0014"
        strSQLTMP &= ",tb2.H0015 as tb2_H0015"
        strSQLTMP &= ",tb2.H0017 as tb2_H0017"
        strSQLTMP &= ",tb2.H0018 as tb2_H0018"
        strSQLTMP &= ",tb2.H0019 as tb2_H0019"
        ' HENYFINP2 is both the table read here and the table updated in the loop, so each UPDATE
        ' lands on a row this select has already returned.
        strSQLTMP &= " from HENYFINP2 as tb1"
        ' The inner join keeps only HENYFINP2 rows with at least one matching HENY102F21 row. A
        ' key that has several DIV values comes back once per DIV, which is how one target row
        ' receives several slots.
        strSQLTMP &= " inner join HENY102F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The range admits DIV 31–60, but the loop assigns slots only for 31–39 and 46–54. Rows
        ' with 40–45 or 55–60 produce an UPDATE that sets NENDO to its existing value and nothing
        ' else. The between test also drops rows whose DIV is null, so the comparisons below
        ' always see a value.
        strSQLTMP &= " where tb2.DIV between 31 and 60"
        ' gﾈﾝﾄﾞ is quoted with any apostrophe doubled so it stays inside one SQL string literal,
        ' while gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ is appended bare and so has to render as a numeric literal.
        ' Ordering by DIV makes the updates run in ascending DIV order. When two rows share a key
        ' and a DIV, the later UPDATE overwrites the earlier one, and this clause does not fix
        ' which of them comes last.
        strSQLTMP &= " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"
        ' Everything that touches the reader sits inside this Try, so the Finally block disposes
        ' it on every exit path, including the Exit Function below.
        Try
            ' rdTmp stays open for reading over the whole loop, while the loop issues its update
            ' statements one by one.
            rdTmp = db.ExecuteSql2(strSQLTMP, -1)
            ' With no matching rows the loop is skipped entirely and the method still reports
            ' True, having changed nothing.
            If rdTmp.HasRows Then
                ' Each Read advances to one joined row, meaning one NENDO, TCD, HCD and DIV
                ' combination, and each such row produces exactly one UPDATE statement.
                Do While rdTmp.Read
                    ' A fresh statement is started for every row, so no slot assignment from the
                    ' previous row carries over into this one.
                    Dim strSQLTMP2 As String = "UPDATE HENYFINP2 SET "
                    ' NENDO is set to its own current value so the SET list always has a first
                    ' item and every later assignment can start with a comma. For a DIV with no
                    ' slot, this is the only assignment.
                    strSQLTMP2 += " NENDO =  " & "'" + Replace(rdTmp("tb1_NENDO").ToString, "'", "''") + "'"
                    ' H0010 is the only source copied as a quoted string with apostrophes doubled;
                    ' the other eight are appended bare. The slot is DIV − 30, so DIV 31 writes
                    ' H301001 and DIV 39 writes H301009. These are separate Ifs rather than
                    ' ElseIf, so all nine tests run for every row, but a row has one DIV and at
                    ' most one test matches.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301001 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301002 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301003 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301004 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301005 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301006 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301007 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301008 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301009 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    ' H0011 goes to H3011nn with the same slot rule. For DIV 34 the text gains
                    ' ',H301104 =  ' followed by the reader value exactly as ToString renders it,
                    ' with no quotes around it.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301101 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301102 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301103 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301104 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301105 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301106 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301107 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301108 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301109 =  " & rdTmp("tb2_H0011").ToString

                    End If

                    ' Worked trace for DIV 37: the H0010 group appended ',H301007 =  ' with the
                    ' quoted value, and the H0011 group appended ',H301107 =  ' with the bare
                    ' value. This group now adds ',H301207 =  ' plus H0012, and its eight
                    ' non-matching tests add nothing.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301201 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301202 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301203 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301204 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301205 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301206 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301207 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301208 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301209 =  " & rdTmp("tb2_H0012").ToString

                    End If

                    ' H0013 goes to H3013nn. With Option Strict Off, the test rdTmp("tb2_DIV") =
                    ' 33 is resolved at run time from the Object the reader returns, so it holds
                    ' whether DIV arrives as a number or as numeric text.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301301 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301302 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301303 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301304 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301305 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301306 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301307 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301308 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301309 =  " & rdTmp("tb2_H0013").ToString

                    End If

                    ' H0014 goes to H3014nn. Each target name is fixed text in its own branch and
                    ' is never computed from DIV, so adding a slot means adding one branch to each
                    ' of the nine groups.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301401 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301402 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301403 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301404 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301405 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301406 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301407 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301408 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301409 =  " & rdTmp("tb2_H0014").ToString

                    End If

                    ' H0015 goes to H3015nn; this is the last source before the gap at 16. For
                    ' example, a DIV 36 row writes H301506 here.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301501 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301502 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301503 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301504 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301505 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301506 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301507 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301508 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301509 =  " & rdTmp("tb2_H0015").ToString

                    End If

                    ' H0017 goes to H3017nn. The sources jump from H0015 to H0017 and the targets
                    ' jump from H3015nn to H3017nn in step, so a target's middle two digits always
                    ' equal the last two digits of its source.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301701 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301702 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301703 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301704 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301705 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301706 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301707 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301708 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301709 =  " & rdTmp("tb2_H0017").ToString

                    End If

                    ' H0018 goes to H3018nn. By this point a DIV 38 row has built eight slot-08
                    ' assignments besides NENDO.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301801 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301802 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301803 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301804 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301805 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301806 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301807 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301808 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301809 =  " & rdTmp("tb2_H0018").ToString

                    End If

                    ' H0019 goes to H3019nn and completes the H3 half. A row with DIV 31–39 ends
                    ' with exactly ten assignments, NENDO plus nine slot values, and no H4 test
                    ' below can match it.
                    If rdTmp("tb2_DIV") = 31 Then
                        strSQLTMP2 += ",H301901 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 32 Then
                        strSQLTMP2 += ",H301902 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 33 Then
                        strSQLTMP2 += ",H301903 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 34 Then
                        strSQLTMP2 += ",H301904 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 35 Then
                        strSQLTMP2 += ",H301905 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 36 Then
                        strSQLTMP2 += ",H301906 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 37 Then
                        strSQLTMP2 += ",H301907 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 38 Then
                        strSQLTMP2 += ",H301908 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 39 Then
                        strSQLTMP2 += ",H301909 =  " & rdTmp("tb2_H0019").ToString

                    End If

                    ' The H4 half mirrors the H3 half for DIV 46–54, with slot = DIV − 45, so DIV
                    ' 46 writes H401001 and DIV 54 writes H401009. As before, H0010 is the only
                    ' source that is quoted with apostrophes doubled.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401001 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401002 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401003 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401004 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401005 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401006 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401007 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401008 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401009 =  " & "'" + Replace(rdTmp("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    ' H0011 goes to H4011nn. For example, DIV 50 gives slot 05 and appends
                    ' ',H401105 =  ' plus the bare H0011 value.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401101 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401102 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401103 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401104 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401105 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401106 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401107 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401108 =  " & rdTmp("tb2_H0011").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401109 =  " & rdTmp("tb2_H0011").ToString

                    End If

                    ' H0012 goes to H4012nn. Rows with DIV 31–39 pass through all of these tests
                    ' without appending anything, because the two DIV ranges do not overlap.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401201 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401202 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401203 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401204 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401205 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401206 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401207 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401208 =  " & rdTmp("tb2_H0012").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401209 =  " & rdTmp("tb2_H0012").ToString

                    End If

                    ' H0013 goes to H4013nn. For DIV 52, slot 07, this group adds ',H401307 =  '
                    ' plus H0013.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401301 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401302 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401303 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401304 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401305 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401306 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401307 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401308 =  " & rdTmp("tb2_H0013").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401309 =  " & rdTmp("tb2_H0013").ToString

                    End If

                    ' H0014 goes to H4014nn. A DIV of 40–45 or 55–60 lies between or beyond both
                    ' slot ranges and matches none of the 162 tests in the two halves.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401401 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401402 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401403 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401404 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401405 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401406 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401407 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401408 =  " & rdTmp("tb2_H0014").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401409 =  " & rdTmp("tb2_H0014").ToString

                    End If

                    ' H0015 goes to H4015nn; as in the H3 half, this is the last source before the
                    ' skipped H0016.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401501 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401502 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401503 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401504 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401505 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401506 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401507 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401508 =  " & rdTmp("tb2_H0015").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401509 =  " & rdTmp("tb2_H0015").ToString

                    End If

                    ' H0017 goes to H4017nn, keeping the same pairing of source digits to target
                    ' digits used in the H3 half.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401701 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401702 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401703 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401704 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401705 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401706 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401707 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401708 =  " & rdTmp("tb2_H0017").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401709 =  " & rdTmp("tb2_H0017").ToString

                    End If

                    ' H0018 goes to H4018nn. For example, DIV 53 writes H401808 here.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401801 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401802 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401803 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401804 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401805 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401806 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401807 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401808 =  " & rdTmp("tb2_H0018").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401809 =  " & rdTmp("tb2_H0018").ToString

                    End If

                    ' H0019 goes to H4019nn and completes the SET list. A DIV 46–54 row ends with
                    ' NENDO plus nine H4 assignments for a single slot, and every other slot
                    ' column of that HENYFINP2 row keeps its current value.
                    If rdTmp("tb2_DIV") = 46 Then
                        strSQLTMP2 += ",H401901 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 47 Then
                        strSQLTMP2 += ",H401902 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 48 Then
                        strSQLTMP2 += ",H401903 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 49 Then
                        strSQLTMP2 += ",H401904 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 50 Then
                        strSQLTMP2 += ",H401905 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 51 Then
                        strSQLTMP2 += ",H401906 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 52 Then
                        strSQLTMP2 += ",H401907 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 53 Then
                        strSQLTMP2 += ",H401908 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    If rdTmp("tb2_DIV") = 54 Then
                        strSQLTMP2 += ",H401909 =  " & rdTmp("tb2_H0019").ToString

                    End If
                    ' The where clause uses the row's own tb1 key, so each statement updates only
                    ' the HENYFINP2 row this joined row came from. NENDO is quoted with
                    ' apostrophes doubled, while TCD and HCD are concatenated as the reader
                    ' renders them and so must be numeric. For example, TCD 13 and HCD 5 give '
                    ' and TCD = 13 and HCD = 5;'.
                    strSQLTMP2 += " where NENDO = '" & Replace(rdTmp("tb1_NENDO").ToString, "'", "''") & "'" & " and TCD = " & rdTmp("tb1_TCD") & " and HCD = " & rdTmp("tb1_HCD") & ";"
                    ' The statement is passed on before the next Read, so updates follow the
                    ' select's DIV order, one per joined row. If this throws, the loop ends, and
                    ' statements already passed on for earlier rows are not undone here.
                    db.ExecuteSql(strSQLTMP2, -1)
                Loop
            End If
            ' Reached only after every joined row has produced its statement, or straight away
            ' when the select returned no rows.
            H092FZS4 = True
            ' Exit Function still runs the Finally block, so the reader is disposed before True
            ' reaches the caller.
            Exit Function
        Catch ex As Exception
            ' A failure never becomes a False result. The exception is rethrown with the method
            ' name prefixed to its message and the original kept as InnerException, so callers
            ' must catch it to detect an error.
            Throw New Exception("H092FZS4 " & ex.Message, ex)
        Finally
            ' rdTmp is still Nothing if the select call itself threw. This check keeps the Finally
            ' block from raising a NullReferenceException that would replace the original error.
            If rdTmp IsNot Nothing Then
                rdTmp.Dispose()
            End If
        End Try
    End Function
End Class
