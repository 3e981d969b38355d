' Copies per-division values from HENY092F11 into numbered slot columns of HENYFINP42 for one
' NENDO and TCD. One joined query reads every HENYFINP42 row together with each matching
' HENY092F11 row whose DIV is between 46 and 60. For each joined row, an UPDATE writes nine
' HENY092F11 values into the nine HENYFINP42 columns for that DIV's slot. The slot number is DIV
' minus 45, so DIV 46 fills the columns ending in 01 and DIV 60 fills those ending in 15. The
' filter values come from the shared globals gﾈﾝﾄﾞ and gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, which must hold the wanted
' year and number before the call, and all SQL goes through the shared db object.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Returns True when the query and every update finish, including when nothing matches. Any
    ''' failure is rethrown rather than turned into False, so a caller gets either True or an
    ''' exception. With Option Strict Off, the reader's Object values can be compared with integer
    ''' literals and concatenated into SQL through late binding.
    ''' </summary>
    Public Function H081FZS8() As Boolean
        ' Starts as Nothing so the Finally block can tell whether ExecuteSql2 ever handed back a
        ' reader that needs disposing.
        Dim objDataReader As Odbc.OdbcDataReader = Nothing
        ' Becomes True only after the loop completes. The Catch block always rethrows, so this
        ' initial False is never what the method returns.
        Dim result As Boolean = False
        ' The select list is built one column at a time. Each column gets a tb1_ or tb2_ alias, so
        ' the loop reads values by alias and it is clear which table each one came from.
        Dim strSQL As String = "select "
        ' NENDO, TCD and HCD from HENYFINP42 are read back in the loop to rebuild the WHERE clause
        ' of each UPDATE, so every update hits the row the result came from.
        strSQL &= " tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        ' The HENYFINP42 slot columns follow the pattern H401, then a group digit, then a
        ' two-digit slot from 01 to 15. Groups 0 to 5 and 7 to 9 each have fifteen slots, giving
        ' 135 columns in this list, and there is no group 6.
        strSQL &= ",tb1.H401001 as tb1_H401001"
        strSQL &= ",tb1.H401002 as tb1_H401002"
        strSQL &= ",tb1.H401003 as tb1_H401003"
        strSQL &= ",tb1.H401004 as tb1_H401004"
        strSQL &= ",tb1.H401005 as tb1_H401005"
        strSQL &= ",tb1.H401006 as tb1_H401006"
        strSQL &= ",tb1.H401007 as tb1_H401007"
        strSQL &= ",tb1.H401008 as tb1_H401008"
        strSQL &= ",tb1.H401009 as tb1_H401009"
        strSQL &= ",tb1.H401010 as tb1_H401010"
        strSQL &= ",tb1.H401011 as tb1_H401011"
        strSQL &= ",tb1.H401012 as tb1_H401012"
        strSQL &= ",tb1.H401013 as tb1_H401013"
        strSQL &= ",tb1.H401014 as tb1_H401014"
        strSQL &= ",tb1.H401015 as tb1_H401015"
        ' Group 1 begins here, again with slots 01 to 15 matching DIV 46 to 60 in order.
        strSQL &= ",tb1.H401101 as tb1_H401101"
        strSQL &= ",tb1.H401102 as tb1_H401102"
        strSQL &= ",tb1.H401103 as tb1_H401103"
        strSQL &= ",tb1.H401104 as tb1_H401104"
        strSQL &= ",tb1.H401105 as tb1_H401105"
        strSQL &= ",tb1.H401106 as tb1_H401106"
        strSQL &= ",tb1.H401107 as tb1_H401107"
        strSQL &= ",tb1.H401108 as tb1_H401108"
        strSQL &= ",tb1.H401109 as tb1_H401109"
        strSQL &= ",tb1.H401110 as tb1_H401110"
        strSQL &= ",tb1.H401111 as tb1_H401111"
        strSQL &= ",tb1.H401112 as tb1_H401112"
        strSQL &= ",tb1.H401113 as tb1_H401113"
        strSQL &= ",tb1.H401114 as tb1_H401114"
        strSQL &= ",tb1.H401115 as tb1_H401115"
        strSQL &= ",tb1.H401201 as tb1_H401201"
        strSQL &= ",tb1.H401202 as tb1_H401202"
        strSQL &= ",tb1.H401203 as tb1_H401203"
        strSQL &= ",tb1.H401204 as tb1_H401204"
        strSQL &= ",tb1.H401205 as tb1_H401205"
        strSQL &= ",tb1.H401206 as tb1_H401206"
        strSQL &= ",tb1.H401207 as tb1_H401207"
        strSQL &= ",tb1.H401208 as tb1_H401208"
        strSQL &= ",tb1.H401209 as tb1_H401209"
        strSQL &= ",tb1.H401210 as tb1_H401210"
        strSQL &= ",tb1.H401211 as tb1_H401211"
        strSQL &= ",tb1.H401212 as tb1_H401212"
        strSQL &= ",tb1.H401213 as tb1_H401213"
        strSQL &= ",tb1.H401214 as tb1_H401214"
        strSQL &= ",tb1.H401215 as tb1_H401215"
        strSQL &= ",tb1.H401301 as tb1_H401301"
        strSQL &= ",tb1.H401302 as tb1_H401302"
        strSQL &= ",tb1.H401303 as tb1_H401303"
        strSQL &= ",tb1.H401304 as tb1_H401304"
        strSQL &= ",tb1.H401305 as tb1_H401305"
        strSQL &= ",tb1.H401306 as tb1_H401306"
        strSQL &= ",tb1.H401307 as tb1_H401307"
        strSQL &= ",tb1.H401308 as tb1_H401308"
        strSQL &= ",tb1.H401309 as tb1_H401309"
        strSQL &= ",tb1.H401310 as tb1_H401310"
        strSQL &= ",tb1.H401311 as tb1_H401311"
        strSQL &= ",tb1.H401312 as tb1_H401312"
        strSQL &= ",tb1.H401313 as tb1_H401313"
        strSQL &= ",tb1.H401314 as tb1_H401314"
        strSQL &= ",tb1.H401315 as tb1_H401315"
        strSQL &= ",tb1.H401401 as tb1_H401401"
        strSQL &= ",tb1.H401402 as tb1_H401402"
        strSQL &= ",tb1.H401403 as tb1_H401403"
        strSQL &= ",tb1.H401404 as tb1_H401404"
        strSQL &= ",tb1.H401405 as tb1_H401405"
        strSQL &= ",tb1.H401406 as tb1_H401406"
        strSQL &= ",tb1.H401407 as tb1_H401407"
        strSQL &= ",tb1.H401408 as tb1_H401408"
        strSQL &= ",tb1.H401409 as tb1_H401409"
        strSQL &= ",tb1.H401410 as tb1_H401410"
        strSQL &= ",tb1.H401411 as tb1_H401411"
        strSQL &= ",tb1.H401412 as tb1_H401412"
        strSQL &= ",tb1.H401413 as tb1_H401413"
        strSQL &= ",tb1.H401414 as tb1_H401414"
        strSQL &= ",tb1.H401415 as tb1_H401415"
        strSQL &= ",tb1.H401501 as tb1_H401501"
        strSQL &= ",tb1.H401502 as tb1_H401502"
        strSQL &= ",tb1.H401503 as tb1_H401503"
        strSQL &= ",tb1.H401504 as tb1_H401504"
        strSQL &= ",tb1.H401505 as tb1_H401505"
        strSQL &= ",tb1.H401506 as tb1_H401506"
        strSQL &= ",tb1.H401507 as tb1_H401507"
        strSQL &= ",tb1.H401508 as tb1_H401508"
        strSQL &= ",tb1.H401509 as tb1_H401509"
        strSQL &= ",tb1.H401510 as tb1_H401510"
        strSQL &= ",tb1.H401511 as tb1_H401511"
        strSQL &= ",tb1.H401512 as tb1_H401512"
        strSQL &= ",tb1.H401513 as tb1_H401513"
        strSQL &= ",tb1.H401514 as tb1_H401514"
        strSQL &= ",tb1.H401515 as tb1_H401515"
        ' The list jumps from group 5 to group 7 here, matching the source columns, which also
        ' skip H0016.
        strSQL &= ",tb1.H401701 as tb1_H401701"
        strSQL &= ",tb1.H401702 as tb1_H401702"
        strSQL &= ",tb1.H401703 as tb1_H401703"
        strSQL &= ",tb1.H401704 as tb1_H401704"
        strSQL &= ",tb1.H401705 as tb1_H401705"
        strSQL &= ",tb1.H401706 as tb1_H401706"
        strSQL &= ",tb1.H401707 as tb1_H401707"
        strSQL &= ",tb1.H401708 as tb1_H401708"
        strSQL &= ",tb1.H401709 as tb1_H401709"
        strSQL &= ",tb1.H401710 as tb1_H401710"
        strSQL &= ",tb1.H401711 as tb1_H401711"
        strSQL &= ",tb1.H401712 as tb1_H401712"
        strSQL &= ",tb1.H401713 as tb1_H401713"
        strSQL &= ",tb1.H401714 as tb1_H401714"
        strSQL &= ",tb1.H401715 as tb1_H401715"
        strSQL &= ",tb1.H401801 as tb1_H401801"
        strSQL &= ",tb1.H401802 as tb1_H401802"
        strSQL &= ",tb1.H401803 as tb1_H401803"
        strSQL &= ",tb1.H401804 as tb1_H401804"
        strSQL &= ",tb1.H401805 as tb1_H401805"
        strSQL &= ",tb1.H401806 as tb1_H401806"
        strSQL &= ",tb1.H401807 as tb1_H401807"
        strSQL &= ",tb1.H401808 as tb1_H401808"
        strSQL &= ",tb1.H401809 as tb1_H401809"
        strSQL &= ",tb1.H401810 as tb1_H401810"
        strSQL &= ",tb1.H401811 as tb1_H401811"
        strSQL &= ",tb1.H401812 as tb1_H401812"
        strSQL &= ",tb1.H401813 as tb1_H401813"
        strSQL &= ",tb1.H401814 as tb1_H401814"
        strSQL &= ",tb1.H401815 as tb1_H401815"
        strSQL &= ",tb1.H401901 as tb1_H401901"
        strSQL &= ",tb1.H401902 as tb1_H401902"
        strSQL &= ",tb1.H401903 as tb1_H401903"
        strSQL &= ",tb1.H401904 as tb1_H401904"
        strSQL &= ",tb1.H401905 as tb1_H401905"
        strSQL &= ",tb1.H401906 as tb1_H401906"
        strSQL &= ",tb1.H401907 as tb1_H401907"
        strSQL &= ",tb1.H401908 as tb1_H401908"
        strSQL &= ",tb1.H401909 as tb1_H401909"
        strSQL &= ",tb1.H401910 as tb1_H401910"
        strSQL &= ",tb1.H401911 as tb1_H401911"
        strSQL &= ",tb1.H401912 as tb1_H401912"
        strSQL &= ",tb1.H401913 as tb1_H401913"
        strSQL &= ",tb1.H401914 as tb1_H401914"
        strSQL &= ",tb1.H401915 as tb1_H401915"
        ' DIV chooses the slot, and H0010 to H0019 (without H0016) are the nine source values.
        ' H0010 feeds group 0 and H0011 feeds group 1, and so on, so H0017, H0018 and H0019 feed
        ' groups 7, 8 and 9.
        strSQL &= ",tb2.DIV as tb2_DIV"
        strSQL &= ",tb2.H0010 as tb2_H0010"
        strSQL &= ",tb2.H0011 as tb2_H0011"
        strSQL &= ",tb2.H0012 as tb2_H0012"
        strSQL &= ",tb2.H0013 as tb2_H0013"
        strSQL &= ",tb2.H0014 as tb2_H0014"
        strSQL &= ",tb2.H0015 as tb2_H0015"
        strSQL &= ",tb2.H0017 as tb2_H0017"
        strSQL &= ",tb2.H0018 as tb2_H0018"
        strSQL &= ",tb2.H0019 as tb2_H0019"
        ' HENYFINP42 is both the source of this query and the target of every UPDATE built in the
        ' loop.
        strSQL &= " from HENYFINP42 as tb1"
        ' The inner join on all three key columns gives one result row for each HENY092F11 row
        ' that has a matching HENYFINP42 row. HENYFINP42 rows with no partner produce no result
        ' and are left untouched. One HENYFINP42 row can appear several times, once per DIV.
        strSQL &= " inner join HENY092F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Limiting DIV to 46 through 60 keeps every result within the fifteen slots handled below.
        ' DIV values outside that range never reach the loop, so no update is built for them.
        strSQL &= " where tb2.DIV between 46 and 60"
        ' The year is embedded as a quoted string and the TCD number without quotes. Ordering by
        ' DIV runs the updates from slot 01 upward. That only matters if two joined rows share a
        ' key and a DIV; their order among themselves is not fixed here, and whichever runs last
        ' wins.
        strSQL &= " and tb1.NENDO = '" & gﾈﾝﾄﾞ & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        ' Everything from the query to the last update is inside one Try, so a failure at any
        ' point is reported the same way.
        Try
            ' The reader stays open for the whole loop while each UPDATE is sent through
            ' db.ExecuteSql.
            objDataReader = db.ExecuteSql2(strSQL, -1)
            ' With no matching rows the loop is skipped and the method still reports True.
            If objDataReader.HasRows = True Then
                ' Each joined row produces exactly one UPDATE statement, which is executed before
                ' the next row is read.
                While objDataReader.Read = True
                    ' strSQL2 is rebuilt from scratch for every row, so no SET fragment from one
                    ' row leaks into the next row's statement.
                    Dim strSQL2 As String = "UPDATE HENYFINP42 SET "
                    ' NENDO is set to its own value so the SET list always starts with a real
                    ' assignment and each later fragment can begin with a comma. The stored year
                    ' does not change. Single quotes are doubled so the value stays a valid SQL
                    ' string literal.
                    strSQL2 &= " NENDO =  " & "'" & objDataReader("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' The fifteen tests that follow choose the group-0 column for this row's slot,
                    ' which is DIV minus 45. Since DIV holds one value, at most one test in each
                    ' block of fifteen matches. Group 0 is the only group written as a quoted,
                    ' quote-escaped string, so H0010 is handled as text.
                    If objDataReader("tb2_DIV") = 46 Then
                        ' For DIV 46 this appends text of the form ,H401001 = 'value', the first
                        ' slot of group 0.
                        strSQL2 &= ",H401001 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' Example: a row with DIV 47 lands here and writes H0010 into H401002, because
                    ' 47 minus 45 is 2.
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401002 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401003 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401004 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401005 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401006 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401007 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401008 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401009 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401010 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401011 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401012 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401013 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401014 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' DIV 60 is the top of the range and maps to slot 15, the last group-0 column.
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401015 =  " & "'" & objDataReader("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If

                    ' Group 1 uses the same DIV-to-slot mapping for H0011. The value is appended
                    ' without quotes, so the statement relies on the value's text form being a
                    ' literal the database accepts for that column.
                    If objDataReader("tb2_DIV") = 46 Then
                        ' Like every fragment after the first, this starts with a comma and
                        ' depends on the NENDO assignment already opening the SET list.
                        strSQL2 &= ",H401101 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401102 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401103 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401104 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401105 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401106 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401107 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401108 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401109 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401110 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401111 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401112 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401113 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401114 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401115 =  " & objDataReader("tb2_H0011").ToString
                    End If
                    ' Group 2 writes H0012 into the H4012 column for the slot, unquoted; for DIV
                    ' 50 (slot 5) this is H401205.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401201 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401202 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401203 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401204 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401205 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401206 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401207 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401208 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401209 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401210 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401211 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401212 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401213 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401214 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401215 =  " & objDataReader("tb2_H0012").ToString
                    End If
                    ' Group 3 writes H0013 into the H4013 column. The slot digits always match the
                    ' group-0 column chosen above for the same row, so one row fills one slot
                    ' across all nine groups.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401301 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401302 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401303 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401304 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401305 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401306 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401307 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401308 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401309 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401310 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401311 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401312 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401313 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401314 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401315 =  " & objDataReader("tb2_H0013").ToString
                    End If
                    ' Group 4 writes H0014 into the H4014 column for the same slot, unquoted.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401401 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401402 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401403 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401404 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401405 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401406 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401407 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401408 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401409 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401410 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401411 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401412 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401413 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401414 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401415 =  " & objDataReader("tb2_H0014").ToString
                    End If
                    ' Group 5 writes H0015 into the H4015 column. After this block the numbering
                    ' skips from 5 to 7, because no group 6 is selected or written.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401501 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401502 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401503 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401504 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401505 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401506 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401507 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401508 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401509 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401510 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401511 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401512 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401513 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401514 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401515 =  " & objDataReader("tb2_H0015").ToString
                    End If
                    ' Group 7 writes H0017 into the H4017 column; the source and target group
                    ' digits match here as well.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401701 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401702 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401703 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401704 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401705 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401706 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401707 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401708 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401709 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401710 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401711 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401712 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401713 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401714 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401715 =  " & objDataReader("tb2_H0017").ToString
                    End If
                    ' Group 8 writes H0018 into the H4018 column for the same slot.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401801 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401802 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401803 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401804 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401805 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401806 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401807 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401808 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401809 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401810 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401811 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401812 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401813 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401814 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401815 =  " & objDataReader("tb2_H0018").ToString
                    End If
                    ' Group 9 writes H0019 into the H4019 column, the last of the nine
                    ' assignments. For DIV 55 the slot is 10, so the UPDATE sets H401010, H401110,
                    ' H401210, H401310, H401410, H401510, H401710, H401810 and H401910.
                    If objDataReader("tb2_DIV") = 46 Then
                        strSQL2 &= ",H401901 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 47 Then
                        strSQL2 &= ",H401902 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 48 Then
                        strSQL2 &= ",H401903 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 49 Then
                        strSQL2 &= ",H401904 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 50 Then
                        strSQL2 &= ",H401905 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 51 Then
                        strSQL2 &= ",H401906 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 52 Then
                        strSQL2 &= ",H401907 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 53 Then
                        strSQL2 &= ",H401908 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 54 Then
                        strSQL2 &= ",H401909 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 55 Then
                        strSQL2 &= ",H401910 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 56 Then
                        strSQL2 &= ",H401911 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 57 Then
                        strSQL2 &= ",H401912 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 58 Then
                        strSQL2 &= ",H401913 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 59 Then
                        strSQL2 &= ",H401914 =  " & objDataReader("tb2_H0019").ToString
                    End If
                    If objDataReader("tb2_DIV") = 60 Then
                        strSQL2 &= ",H401915 =  " & objDataReader("tb2_H0019").ToString
                    End If

                    ' The WHERE clause uses this result row's tb1 key values, not the globals. So
                    ' it targets the HENYFINP42 rows sharing its NENDO, TCD and HCD, and rows with
                    ' different HCD are updated separately.
                    strSQL2 &= " where NENDO = '" & objDataReader("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' TCD and HCD are concatenated without quotes, as numbers, just as TCD is
                    ' filtered in the select.
                    strSQL2 &= " and TCD = " & objDataReader("tb1_TCD")
                    strSQL2 &= " and HCD = " & objDataReader("tb1_HCD")
                    strSQL2 &= ";"

                    ' Each UPDATE runs as soon as it is built. An exception here stops the loop,
                    ' and this method does not undo updates already executed for earlier rows.
                    db.ExecuteSql(strSQL2, -1)

                End While
            End If
            ' Reached only after every joined row has been processed without an exception,
            ' including the case where none matched.
            result = True
        Catch ex As Exception
            ' The method name is put in front of the message so a caller can tell which routine
            ' failed, and the original exception is kept as InnerException.
            Throw New Exception("H081FZS8 " & ex.Message, ex)
        Finally
            ' Disposing in Finally releases the reader whether the loop finishes, finds no rows or
            ' throws. The Nothing check covers a failure inside ExecuteSql2 before any reader was
            ' assigned.
            If objDataReader IsNot Nothing Then
                objDataReader.Dispose()
            End If
        End Try

        ' result is True whenever this line is reached, because the exception path leaves through
        ' the Throw above.
        Return result
    End Function

End Class
