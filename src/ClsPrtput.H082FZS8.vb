' Copies per-DIV values from HENY092F21 into the numbered slot columns of matching HENYFINP42 rows
' for one NENDO and one TCD. A single joined SELECT pairs each HENYFINP42 row with every
' HENY092F21 row that has the same NENDO, TCD and HCD and a DIV from 46 to 60. Each joined row
' then drives one UPDATE of the HENYFINP42 row it came from. DIV selects a slot from 01 to 15, and
' the nine source columns H0010 to H0015 and H0017 to H0019 are written into H4010xx to H4015xx
' and H4017xx to H4019xx for that slot. The scope comes from the shared values gﾈﾝﾄﾞ and
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and both statements run through the shared db object, so all three must be ready
' before the call.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Math

Imports SELNETIX.GlobalModule
Imports SELNETIX.ClassModule
Imports SELNETIX.ConstModule

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Returns True once every joined row has been written back, and also when the SELECT finds no
    ''' rows. Any failure in the query, the reading or an UPDATE is rethrown, so a caller gets
    ''' either True or an exception. No transaction is begun in this method, so whether earlier
    ''' UPDATEs survive a later failure depends on how db runs them.
    ''' </summary>
    Public Function H082FZS8() As Boolean

        ' Starts as Nothing so the Finally block can tell whether the query got far enough to
        ' return a reader before it disposes it.
        Dim rs As System.Data.Odbc.OdbcDataReader = Nothing
        ' Assigning to the function name sets the return value. It becomes True only after the
        ' loop finishes, and any exception leaves through the Catch, so this False is not what a
        ' failing call returns.
        H082FZS8 = False
        ' strSQL holds the one SELECT. wsql is rebuilt from scratch for each row read, so no SET
        ' item carries over from one row to the next.
        Dim strSQL, wsql As String
        strSQL = "select "
        ' NENDO, TCD and HCD are read back later to form the WHERE of each UPDATE, so the write
        ' lands on exactly the row the joined data belongs to.
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & ",tb1.TCD as tb1_TCD"
        strSQL = strSQL & ",tb1.HCD as tb1_HCD"
        ' The slot columns of HENYFINP42 are listed by family, fifteen per family with suffixes 01
        ' to 15, matching the fifteen DIV values 46 to 60. Each is aliased with a tb1_ prefix so
        ' it cannot clash with a tb2 column of the same name.
        strSQL = strSQL & ",tb1.H401001 as tb1_H401001"
        strSQL = strSQL & ",tb1.H401002 as tb1_H401002"
        strSQL = strSQL & ",tb1.H401003 as tb1_H401003"
        strSQL = strSQL & ",tb1.H401004 as tb1_H401004"
        strSQL = strSQL & ",tb1.H401005 as tb1_H401005"
        strSQL = strSQL & ",tb1.H401006 as tb1_H401006"
        strSQL = strSQL & ",tb1.H401007 as tb1_H401007"
        strSQL = strSQL & ",tb1.H401008 as tb1_H401008"
        strSQL = strSQL & ",tb1.H401009 as tb1_H401009"
        strSQL = strSQL & ",tb1.H401010 as tb1_H401010"
        strSQL = strSQL & ",tb1.H401011 as tb1_H401011"
        strSQL = strSQL & ",tb1.H401012 as tb1_H401012"
        strSQL = strSQL & ",tb1.H401013 as tb1_H401013"
        strSQL = strSQL & ",tb1.H401014 as tb1_H401014"
        strSQL = strSQL & ",tb1.H401015 as tb1_H401015"
        strSQL = strSQL & ",tb1.H401101 as tb1_H401101"
        strSQL = strSQL & ",tb1.H401102 as tb1_H401102"
        strSQL = strSQL & ",tb1.H401103 as tb1_H401103"
        strSQL = strSQL & ",tb1.H401104 as tb1_H401104"
        strSQL = strSQL & ",tb1.H401105 as tb1_H401105"
        strSQL = strSQL & ",tb1.H401106 as tb1_H401106"
        strSQL = strSQL & ",tb1.H401107 as tb1_H401107"
        strSQL = strSQL & ",tb1.H401108 as tb1_H401108"
        strSQL = strSQL & ",tb1.H401109 as tb1_H401109"
        strSQL = strSQL & ",tb1.H401110 as tb1_H401110"
        strSQL = strSQL & ",tb1.H401111 as tb1_H401111"
        strSQL = strSQL & ",tb1.H401112 as tb1_H401112"
        strSQL = strSQL & ",tb1.H401113 as tb1_H401113"
        strSQL = strSQL & ",tb1.H401114 as tb1_H401114"
        strSQL = strSQL & ",tb1.H401115 as tb1_H401115"
        strSQL = strSQL & ",tb1.H401201 as tb1_H401201"
        strSQL = strSQL & ",tb1.H401202 as tb1_H401202"
        strSQL = strSQL & ",tb1.H401203 as tb1_H401203"
        strSQL = strSQL & ",tb1.H401204 as tb1_H401204"
        strSQL = strSQL & ",tb1.H401205 as tb1_H401205"
        strSQL = strSQL & ",tb1.H401206 as tb1_H401206"
        strSQL = strSQL & ",tb1.H401207 as tb1_H401207"
        strSQL = strSQL & ",tb1.H401208 as tb1_H401208"
        strSQL = strSQL & ",tb1.H401209 as tb1_H401209"
        strSQL = strSQL & ",tb1.H401210 as tb1_H401210"
        strSQL = strSQL & ",tb1.H401211 as tb1_H401211"
        strSQL = strSQL & ",tb1.H401212 as tb1_H401212"
        strSQL = strSQL & ",tb1.H401213 as tb1_H401213"
        strSQL = strSQL & ",tb1.H401214 as tb1_H401214"
        strSQL = strSQL & ",tb1.H401215 as tb1_H401215"
        strSQL = strSQL & ",tb1.H401301 as tb1_H401301"
        strSQL = strSQL & ",tb1.H401302 as tb1_H401302"
        strSQL = strSQL & ",tb1.H401303 as tb1_H401303"
        strSQL = strSQL & ",tb1.H401304 as tb1_H401304"
        strSQL = strSQL & ",tb1.H401305 as tb1_H401305"
        strSQL = strSQL & ",tb1.H401306 as tb1_H401306"
        strSQL = strSQL & ",tb1.H401307 as tb1_H401307"
        strSQL = strSQL & ",tb1.H401308 as tb1_H401308"
        strSQL = strSQL & ",tb1.H401309 as tb1_H401309"
        strSQL = strSQL & ",tb1.H401310 as tb1_H401310"
        strSQL = strSQL & ",tb1.H401311 as tb1_H401311"
        strSQL = strSQL & ",tb1.H401312 as tb1_H401312"
        strSQL = strSQL & ",tb1.H401313 as tb1_H401313"
        strSQL = strSQL & ",tb1.H401314 as tb1_H401314"
        strSQL = strSQL & ",tb1.H401315 as tb1_H401315"
        strSQL = strSQL & ",tb1.H401401 as tb1_H401401"
        strSQL = strSQL & ",tb1.H401402 as tb1_H401402"
        strSQL = strSQL & ",tb1.H401403 as tb1_H401403"
        strSQL = strSQL & ",tb1.H401404 as tb1_H401404"
        strSQL = strSQL & ",tb1.H401405 as tb1_H401405"
        strSQL = strSQL & ",tb1.H401406 as tb1_H401406"
        strSQL = strSQL & ",tb1.H401407 as tb1_H401407"
        strSQL = strSQL & ",tb1.H401408 as tb1_H401408"
        strSQL = strSQL & ",tb1.H401409 as tb1_H401409"
        strSQL = strSQL & ",tb1.H401410 as tb1_H401410"
        strSQL = strSQL & ",tb1.H401411 as tb1_H401411"
        strSQL = strSQL & ",tb1.H401412 as tb1_H401412"
        strSQL = strSQL & ",tb1.H401413 as tb1_H401413"
        strSQL = strSQL & ",tb1.H401414 as tb1_H401414"
        strSQL = strSQL & ",tb1.H401415 as tb1_H401415"
        strSQL = strSQL & ",tb1.H401501 as tb1_H401501"
        strSQL = strSQL & ",tb1.H401502 as tb1_H401502"
        strSQL = strSQL & ",tb1.H401503 as tb1_H401503"
        strSQL = strSQL & ",tb1.H401504 as tb1_H401504"
        strSQL = strSQL & ",tb1.H401505 as tb1_H401505"
        strSQL = strSQL & ",tb1.H401506 as tb1_H401506"
        strSQL = strSQL & ",tb1.H401507 as tb1_H401507"
        strSQL = strSQL & ",tb1.H401508 as tb1_H401508"
        strSQL = strSQL & ",tb1.H401509 as tb1_H401509"
        strSQL = strSQL & ",tb1.H401510 as tb1_H401510"
        strSQL = strSQL & ",tb1.H401511 as tb1_H401511"
        strSQL = strSQL & ",tb1.H401512 as tb1_H401512"
        strSQL = strSQL & ",tb1.H401513 as tb1_H401513"
        strSQL = strSQL & ",tb1.H401514 as tb1_H401514"
        strSQL = strSQL & ",tb1.H401515 as tb1_H401515"
        ' The family list jumps from H4015xx to H4017xx, in step with the source columns, which
        ' also jump from H0015 to H0017. No H4016xx column is read or written anywhere in this
        ' method.
        strSQL = strSQL & ",tb1.H401701 as tb1_H401701"
        strSQL = strSQL & ",tb1.H401702 as tb1_H401702"
        strSQL = strSQL & ",tb1.H401703 as tb1_H401703"
        strSQL = strSQL & ",tb1.H401704 as tb1_H401704"
        strSQL = strSQL & ",tb1.H401705 as tb1_H401705"
        strSQL = strSQL & ",tb1.H401706 as tb1_H401706"
        strSQL = strSQL & ",tb1.H401707 as tb1_H401707"
        strSQL = strSQL & ",tb1.H401708 as tb1_H401708"
        strSQL = strSQL & ",tb1.H401709 as tb1_H401709"
        strSQL = strSQL & ",tb1.H401710 as tb1_H401710"
        strSQL = strSQL & ",tb1.H401711 as tb1_H401711"
        strSQL = strSQL & ",tb1.H401712 as tb1_H401712"
        strSQL = strSQL & ",tb1.H401713 as tb1_H401713"
        strSQL = strSQL & ",tb1.H401714 as tb1_H401714"
        strSQL = strSQL & ",tb1.H401715 as tb1_H401715"
        strSQL = strSQL & ",tb1.H401801 as tb1_H401801"
        strSQL = strSQL & ",tb1.H401802 as tb1_H401802"
        strSQL = strSQL & ",tb1.H401803 as tb1_H401803"
        strSQL = strSQL & ",tb1.H401804 as tb1_H401804"
        strSQL = strSQL & ",tb1.H401805 as tb1_H401805"
        strSQL = strSQL & ",tb1.H401806 as tb1_H401806"
        strSQL = strSQL & ",tb1.H401807 as tb1_H401807"
        strSQL = strSQL & ",tb1.H401808 as tb1_H401808"
        strSQL = strSQL & ",tb1.H401809 as tb1_H401809"
        strSQL = strSQL & ",tb1.H401810 as tb1_H401810"
        strSQL = strSQL & ",tb1.H401811 as tb1_H401811"
        strSQL = strSQL & ",tb1.H401812 as tb1_H401812"
        strSQL = strSQL & ",tb1.H401813 as tb1_H401813"
        strSQL = strSQL & ",tb1.H401814 as tb1_H401814"
        strSQL = strSQL & ",tb1.H401815 as tb1_H401815"
        strSQL = strSQL & ",tb1.H401901 as tb1_H401901"
        strSQL = strSQL & ",tb1.H401902 as tb1_H401902"
        strSQL = strSQL & ",tb1.H401903 as tb1_H401903"
        strSQL = strSQL & ",tb1.H401904 as tb1_H401904"
        strSQL = strSQL & ",tb1.H401905 as tb1_H401905"
        strSQL = strSQL & ",tb1.H401906 as tb1_H401906"
        strSQL = strSQL & ",tb1.H401907 as tb1_H401907"
        strSQL = strSQL & ",tb1.H401908 as tb1_H401908"
        strSQL = strSQL & ",tb1.H401909 as tb1_H401909"
        strSQL = strSQL & ",tb1.H401910 as tb1_H401910"
        strSQL = strSQL & ",tb1.H401911 as tb1_H401911"
        strSQL = strSQL & ",tb1.H401912 as tb1_H401912"
        strSQL = strSQL & ",tb1.H401913 as tb1_H401913"
        strSQL = strSQL & ",tb1.H401914 as tb1_H401914"
        strSQL = strSQL & ",tb1.H401915 as tb1_H401915"
        ' From HENY092F21 come DIV, which chooses the slot, and the nine value columns that are
        ' copied into that slot. The tb2_ prefix keeps their names apart from the tb1 columns in
        ' the reader.
        strSQL = strSQL & ",tb2.DIV as tb2_DIV"
        strSQL = strSQL & ",tb2.H0010 as tb2_H0010"
        strSQL = strSQL & ",tb2.H0011 as tb2_H0011"
        strSQL = strSQL & ",tb2.H0012 as tb2_H0012"
        strSQL = strSQL & ",tb2.H0013 as tb2_H0013"
        strSQL = strSQL & ",tb2.H0014 as tb2_H0014"
        strSQL = strSQL & ",tb2.H0015 as tb2_H0015"
        strSQL = strSQL & ",tb2.H0017 as tb2_H0017"
        strSQL = strSQL & ",tb2.H0018 as tb2_H0018"
        strSQL = strSQL & ",tb2.H0019 as tb2_H0019"
        strSQL = strSQL & " from HENYFINP42 as tb1"
        ' The inner join keeps only HENYFINP42 rows that have a HENY092F21 partner with the same
        ' NENDO, TCD and HCD. A key with no partner is neither read nor updated. A key with
        ' several partners yields one joined row, and so one UPDATE, per partner.
        strSQL = strSQL & " inner join HENY092F21 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Only DIV 46 to 60 inclusive is fetched, which is exactly the range the If chains below
        ' map onto slots 01 to 15.
        strSQL = strSQL & " where tb2.DIV between 46 and 60"
        ' NENDO is compared as a quoted string with any embedded quote doubled, while the TCD
        ' value is appended unquoted as its ToString text. Ordering by DIV makes lower DIVs update
        ' first. When two joined rows share a key and a DIV, the later one overwrites the earlier,
        ' and ORDER BY DIV does not decide which of the two comes later.
        strSQL = strSQL & " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' ExecuteSql2 returns an OdbcDataReader over the joined rows. It is held in rs so that
            ' Finally can dispose of it whatever happens inside the loop.
            rs = db.ExecuteSql2(strSQL, -1)
            ' With no matching rows the loop is skipped entirely and the function still returns
            ' True, having changed nothing.
            If rs.HasRows Then
                ' Read moves to the next joined row and returns False after the last one, which
                ' ends the loop. Each pass builds and runs exactly one UPDATE.
                Do Until rs.Read = False

                    ' Each row's statement starts fresh here, so columns set for the previous DIV
                    ' are not repeated.
                    wsql = "UPDATE HENYFINP42 SET "
                    ' NENDO is set to its own current value, giving the SET list a first item.
                    ' Because of that, every slot column added after it can begin with a comma
                    ' whatever the DIV is.
                    wsql = wsql + " NENDO =  " & "'" & rs("tb1_NENDO").ToString.Replace("'", "''") & "'"
                    ' With Option Strict Off, rs("tb2_DIV") is an Object compared late-bound with
                    ' each integer, so DIV matches whatever numeric type the driver returns. The
                    ' fifteen tests map DIV to slot DIV - 45. For DIV 50 only the fifth test
                    ' fires, and H0010 goes to H401005. H0010 is the only value quoted, with its
                    ' quotes doubled, so it is always written as a string literal.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401001 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401002 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401003 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401004 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401005 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401006 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401007 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401008 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401009 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401010 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401011 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401012 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401013 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401014 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401015 =  " & "'" & rs("tb2_H0010").ToString.Replace("'", "''") & "'"
                    End If
                    ' H0011 goes to the H4011xx column of the same slot. Unlike H0010, it is
                    ' appended as its raw ToString text with no quotes, so that text must read as
                    ' a valid SQL literal. For DIV 46 this adds ",H401101 = " followed by the
                    ' value.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401101 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401102 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401103 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401104 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401105 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401106 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401107 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401108 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401109 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401110 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401111 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401112 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401113 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401114 =  " & rs("tb2_H0011").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401115 =  " & rs("tb2_H0011").ToString
                    End If
                    ' H0012 fills the H4012xx family. Each of the fifteen tests checks a different
                    ' DIV, so for any DIV from 46 to 60 exactly one of them adds a column.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401201 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401202 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401203 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401204 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401205 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401206 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401207 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401208 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401209 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401210 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401211 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401212 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401213 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401214 =  " & rs("tb2_H0012").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401215 =  " & rs("tb2_H0012").ToString
                    End If
                    ' H0013 goes to H4013xx under the same DIV - 45 rule. For DIV 60 the last test
                    ' in this chain fires and sets H401315.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401301 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401302 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401303 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401304 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401305 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401306 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401307 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401308 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401309 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401310 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401311 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401312 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401313 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401314 =  " & rs("tb2_H0013").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401315 =  " & rs("tb2_H0013").ToString
                    End If
                    ' H0014 goes to H4014xx, again unquoted and in the slot chosen by DIV.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401401 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401402 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401403 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401404 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401405 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401406 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401407 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401408 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401409 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401410 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401411 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401412 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401413 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401414 =  " & rs("tb2_H0014").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401415 =  " & rs("tb2_H0014").ToString
                    End If
                    ' H0015 goes to H4015xx, which ends the first run of families. The next chain
                    ' goes straight to H4017xx, with no H4016xx step.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401501 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401502 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401503 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401504 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401505 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401506 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401507 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401508 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401509 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401510 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401511 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401512 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401513 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401514 =  " & rs("tb2_H0015").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401515 =  " & rs("tb2_H0015").ToString
                    End If
                    ' H0017 fills H4017xx. The source column number and the target family digit
                    ' agree, so H0017 pairs with H4017xx and not with the sixth position in the
                    ' list.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401701 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401702 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401703 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401704 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401705 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401706 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401707 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401708 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401709 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401710 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401711 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401712 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401713 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401714 =  " & rs("tb2_H0017").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401715 =  " & rs("tb2_H0017").ToString
                    End If
                    ' H0018 goes to H4018xx in the same slot, unquoted.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401801 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401802 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401803 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401804 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401805 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401806 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401807 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401808 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401809 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401810 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401811 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401812 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401813 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401814 =  " & rs("tb2_H0018").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401815 =  " & rs("tb2_H0018").ToString
                    End If
                    ' This is the last family, H0019 to H4019xx. After it, the SET list for any
                    ' DIV in range holds NENDO plus nine slot columns that all share the same
                    ' two-digit suffix. For DIV 55 these are H401010, H401110, H401210, H401310,
                    ' H401410, H401510, H401710, H401810 and H401910.
                    If rs("tb2_DIV") = 46 Then
                        wsql = wsql + ",H401901 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 47 Then
                        wsql = wsql + ",H401902 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 48 Then
                        wsql = wsql + ",H401903 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 49 Then
                        wsql = wsql + ",H401904 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 50 Then
                        wsql = wsql + ",H401905 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 51 Then
                        wsql = wsql + ",H401906 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 52 Then
                        wsql = wsql + ",H401907 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 53 Then
                        wsql = wsql + ",H401908 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 54 Then
                        wsql = wsql + ",H401909 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 55 Then
                        wsql = wsql + ",H401910 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 56 Then
                        wsql = wsql + ",H401911 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 57 Then
                        wsql = wsql + ",H401912 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 58 Then
                        wsql = wsql + ",H401913 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 59 Then
                        wsql = wsql + ",H401914 =  " & rs("tb2_H0019").ToString
                    End If
                    If rs("tb2_DIV") = 60 Then
                        wsql = wsql + ",H401915 =  " & rs("tb2_H0019").ToString
                    End If

                    ' The WHERE reuses the tb1 key of the same joined row, so each UPDATE changes
                    ' only the HENYFINP42 row with that NENDO, TCD and HCD. NENDO is quoted with
                    ' its quotes doubled, as in the SELECT, while TCD and HCD are inserted
                    ' unquoted as their text.
                    wsql = wsql + " where NENDO = '" & rs("tb1_NENDO").ToString.Replace("'", "''") & "'" & " and TCD = " & rs("tb1_TCD") & " and HCD = " & rs("tb1_HCD") & ";"

                    ' Each UPDATE runs at once, while the reader is still on the current row,
                    ' giving one statement per joined row. Its return value is not used.
                    Call db.ExecuteSql(wsql, -1)

                Loop
            End If
            ' Reached after the last row has been processed, or straight away when there were no
            ' rows.
            H082FZS8 = True
        Catch ex As Exception
            ' The message is prefixed with the method name, and the original exception is kept as
            ' InnerException. A caller's log therefore shows this method first while the original
            ' type and stack trace stay reachable.
            Throw New Exception("H082FZS8 " & ex.Message, ex)
        Finally
            ' The reader is disposed on success and on failure alike. The Nothing check covers a
            ' failure inside ExecuteSql2 that happened before rs was assigned.
            If rs IsNot Nothing Then
                Call rs.Dispose()
            End If
        End Try

    End Function

End Class
