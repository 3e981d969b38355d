' Copies values from HENY09F11 into numbered slot columns of HENYFINP42, for the rows whose NENDO
' equals gﾈﾝﾄﾞ and whose TCD equals gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. H081FS8 first reads a join of the two tables
' on NENDO, TCD and HCD, limited to DIV values 46 through 60, through db.ExecuteSql2. For each
' joined row it builds one UPDATE statement whose target columns are picked by DIV, so DIV 46
' fills slot 01 and DIV 60 fills slot 15. It runs that statement through db.ExecuteSql before
' moving the reader to the next row. gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and db must be usable before the call,
' and the method either returns True or throws.
Imports System.Data.Odbc
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.exceptions

Partial Public Class ClsPrtput

    ''' <summary>
    ''' Returns True once every joined row has been processed, and also when the join finds no rows.
    ''' Any failure while querying or updating is raised as a wrapped exception rather than being
    ''' reported as False.
    ''' </summary>
    Function H081FS8() As Boolean
        ' Declared outside the Try so that the Finally block can reach it. It stays Nothing if
        ' ExecuteSql2 throws before handing back a reader, which is why the Finally block checks
        ' it.
        Dim read_dr As OdbcDataReader = Nothing
        ' Set to True only after the loop ends without an exception. The Catch block always
        ' rethrows, so a caller never receives the initial False.
        Dim _return As Boolean = False

        ' The SELECT list is built by appending one column per statement. Every fragment after the
        ' first starts with a comma, so the order of the appends is the order of the columns.
        Dim strsql As String = "select "

        ' The key columns get a tb1_ alias because NENDO, TCD and HCD exist in both tables. The
        ' loop reads tb1_NENDO, tb1_TCD and tb1_HCD back to build the WHERE clause of each UPDATE.
        strsql += " tb1.NENDO as tb1_NENDO"
        strsql += ",tb1.TCD as tb1_TCD"
        strsql += ",tb1.HCD as tb1_HCD"

        ' Slot columns come in groups of fifteen, H4010nn through H4019nn with no H4016nn group.
        ' In each group nn runs from 01 to 15 and equals DIV minus 45, so H401005 is the slot that
        ' DIV 50 fills (50 − 45 = 5).
        strsql += ",tb1.H401001 as tb1_H401001"
        strsql += ",tb1.H401002 as tb1_H401002"
        strsql += ",tb1.H401003 as tb1_H401003"
        strsql += ",tb1.H401004 as tb1_H401004"
        strsql += ",tb1.H401005 as tb1_H401005"
        strsql += ",tb1.H401006 as tb1_H401006"
        strsql += ",tb1.H401007 as tb1_H401007"
        strsql += ",tb1.H401008 as tb1_H401008"
        strsql += ",tb1.H401009 as tb1_H401009"
        strsql += ",tb1.H401010 as tb1_H401010"
        strsql += ",tb1.H401011 as tb1_H401011"
        strsql += ",tb1.H401012 as tb1_H401012"
        strsql += ",tb1.H401013 as tb1_H401013"
        strsql += ",tb1.H401014 as tb1_H401014"
        strsql += ",tb1.H401015 as tb1_H401015"

        ' H4011nn group, the target of tb2 column H0011.
        strsql += ",tb1.H401101 as tb1_H401101"
        strsql += ",tb1.H401102 as tb1_H401102"
        strsql += ",tb1.H401103 as tb1_H401103"
        strsql += ",tb1.H401104 as tb1_H401104"
        strsql += ",tb1.H401105 as tb1_H401105"
        strsql += ",tb1.H401106 as tb1_H401106"
        strsql += ",tb1.H401107 as tb1_H401107"
        strsql += ",tb1.H401108 as tb1_H401108"
        strsql += ",tb1.H401109 as tb1_H401109"
        strsql += ",tb1.H401110 as tb1_H401110"
        strsql += ",tb1.H401111 as tb1_H401111"
        strsql += ",tb1.H401112 as tb1_H401112"
        strsql += ",tb1.H401113 as tb1_H401113"
        strsql += ",tb1.H401114 as tb1_H401114"
        strsql += ",tb1.H401115 as tb1_H401115"

        ' H4012nn group, the target of tb2 column H0012.
        strsql += ",tb1.H401201 as tb1_H401201"
        strsql += ",tb1.H401202 as tb1_H401202"
        strsql += ",tb1.H401203 as tb1_H401203"
        strsql += ",tb1.H401204 as tb1_H401204"
        strsql += ",tb1.H401205 as tb1_H401205"
        strsql += ",tb1.H401206 as tb1_H401206"
        strsql += ",tb1.H401207 as tb1_H401207"
        strsql += ",tb1.H401208 as tb1_H401208"
        strsql += ",tb1.H401209 as tb1_H401209"
        strsql += ",tb1.H401210 as tb1_H401210"
        strsql += ",tb1.H401211 as tb1_H401211"
        strsql += ",tb1.H401212 as tb1_H401212"
        strsql += ",tb1.H401213 as tb1_H401213"
        strsql += ",tb1.H401214 as tb1_H401214"
        strsql += ",tb1.H401215 as tb1_H401215"

        ' H4013nn group, the target of tb2 column H0013.
        strsql += ",tb1.H401301 as tb1_H401301"
        strsql += ",tb1.H401302 as tb1_H401302"
        strsql += ",tb1.H401303 as tb1_H401303"
        strsql += ",tb1.H401304 as tb1_H401304"
        strsql += ",tb1.H401305 as tb1_H401305"
        strsql += ",tb1.H401306 as tb1_H401306"
        strsql += ",tb1.H401307 as tb1_H401307"
        strsql += ",tb1.H401308 as tb1_H401308"
        strsql += ",tb1.H401309 as tb1_H401309"
        strsql += ",tb1.H401310 as tb1_H401310"
        strsql += ",tb1.H401311 as tb1_H401311"
        strsql += ",tb1.H401312 as tb1_H401312"
        strsql += ",tb1.H401313 as tb1_H401313"
        strsql += ",tb1.H401314 as tb1_H401314"
        strsql += ",tb1.H401315 as tb1_H401315"

        ' H4014nn group, the target of tb2 column H0014.
        strsql += ",tb1.H401401 as tb1_H401401"
        strsql += ",tb1.H401402 as tb1_H401402"
        strsql += ",tb1.H401403 as tb1_H401403"
        strsql += ",tb1.H401404 as tb1_H401404"
        strsql += ",tb1.H401405 as tb1_H401405"
        strsql += ",tb1.H401406 as tb1_H401406"
        strsql += ",tb1.H401407 as tb1_H401407"
        strsql += ",tb1.H401408 as tb1_H401408"
        strsql += ",tb1.H401409 as tb1_H401409"
        strsql += ",tb1.H401410 as tb1_H401410"
        strsql += ",tb1.H401411 as tb1_H401411"
        strsql += ",tb1.H401412 as tb1_H401412"
        strsql += ",tb1.H401413 as tb1_H401413"
        strsql += ",tb1.H401414 as tb1_H401414"
        strsql += ",tb1.H401415 as tb1_H401415"

        ' H4015nn group, the target of tb2 column H0015.
        strsql += ",tb1.H401501 as tb1_H401501"
        strsql += ",tb1.H401502 as tb1_H401502"
        strsql += ",tb1.H401503 as tb1_H401503"
        strsql += ",tb1.H401504 as tb1_H401504"
        strsql += ",tb1.H401505 as tb1_H401505"
        strsql += ",tb1.H401506 as tb1_H401506"
        strsql += ",tb1.H401507 as tb1_H401507"
        strsql += ",tb1.H401508 as tb1_H401508"
        strsql += ",tb1.H401509 as tb1_H401509"
        strsql += ",tb1.H401510 as tb1_H401510"
        strsql += ",tb1.H401511 as tb1_H401511"
        strsql += ",tb1.H401512 as tb1_H401512"
        strsql += ",tb1.H401513 as tb1_H401513"
        strsql += ",tb1.H401514 as tb1_H401514"
        strsql += ",tb1.H401515 as tb1_H401515"

        ' The H4017nn group follows H4015nn directly. This matches the tb2 list below, which has
        ' H0015 followed by H0017.
        strsql += ",tb1.H401701 as tb1_H401701"
        strsql += ",tb1.H401702 as tb1_H401702"
        strsql += ",tb1.H401703 as tb1_H401703"
        strsql += ",tb1.H401704 as tb1_H401704"
        strsql += ",tb1.H401705 as tb1_H401705"
        strsql += ",tb1.H401706 as tb1_H401706"
        strsql += ",tb1.H401707 as tb1_H401707"
        strsql += ",tb1.H401708 as tb1_H401708"
        strsql += ",tb1.H401709 as tb1_H401709"
        strsql += ",tb1.H401710 as tb1_H401710"
        strsql += ",tb1.H401711 as tb1_H401711"
        strsql += ",tb1.H401712 as tb1_H401712"
        strsql += ",tb1.H401713 as tb1_H401713"
        strsql += ",tb1.H401714 as tb1_H401714"
        strsql += ",tb1.H401715 as tb1_H401715"

        ' H4018nn group, the target of tb2 column H0018.
        strsql += ",tb1.H401801 as tb1_H401801"
        strsql += ",tb1.H401802 as tb1_H401802"
        strsql += ",tb1.H401803 as tb1_H401803"
        strsql += ",tb1.H401804 as tb1_H401804"
        strsql += ",tb1.H401805 as tb1_H401805"
        strsql += ",tb1.H401806 as tb1_H401806"
        strsql += ",tb1.H401807 as tb1_H401807"
        strsql += ",tb1.H401808 as tb1_H401808"
        strsql += ",tb1.H401809 as tb1_H401809"
        strsql += ",tb1.H401810 as tb1_H401810"
        strsql += ",tb1.H401811 as tb1_H401811"
        strsql += ",tb1.H401812 as tb1_H401812"
        strsql += ",tb1.H401813 as tb1_H401813"
        strsql += ",tb1.H401814 as tb1_H401814"
        strsql += ",tb1.H401815 as tb1_H401815"

        ' H4019nn group, the target of tb2 column H0019, which is the last group the UPDATE
        ' writes.
        strsql += ",tb1.H401901 as tb1_H401901"
        strsql += ",tb1.H401902 as tb1_H401902"
        strsql += ",tb1.H401903 as tb1_H401903"
        strsql += ",tb1.H401904 as tb1_H401904"
        strsql += ",tb1.H401905 as tb1_H401905"
        strsql += ",tb1.H401906 as tb1_H401906"
        strsql += ",tb1.H401907 as tb1_H401907"
        strsql += ",tb1.H401908 as tb1_H401908"
        strsql += ",tb1.H401909 as tb1_H401909"
        strsql += ",tb1.H401910 as tb1_H401910"
        strsql += ",tb1.H401911 as tb1_H401911"
        strsql += ",tb1.H401912 as tb1_H401912"
        strsql += ",tb1.H401913 as tb1_H401913"
        strsql += ",tb1.H401914 as tb1_H401914"
        strsql += ",tb1.H401915 as tb1_H401915"

        ' DIV decides which slot of every group the current row writes. It is also the only sort
        ' key of the query.
        strsql += ",tb2.DIV as tb2_DIV"

        ' These are the source values, H0010 through H0019 without H0016. Each one feeds the group
        ' with the same two middle digits, so H0013 feeds H4013nn and H0019 feeds H4019nn.
        strsql += ",tb2.H0010 as tb2_H0010"
        strsql += ",tb2.H0011 as tb2_H0011"
        strsql += ",tb2.H0012 as tb2_H0012"
        strsql += ",tb2.H0013 as tb2_H0013"
        strsql += ",tb2.H0014 as tb2_H0014"
        strsql += ",tb2.H0015 as tb2_H0015"
        strsql += ",tb2.H0017 as tb2_H0017"
        strsql += ",tb2.H0018 as tb2_H0018"
        strsql += ",tb2.H0019 as tb2_H0019"


        ' HENYFINP42 supplies the keys of the rows to update. HENY09F11 supplies the DIV and the
        ' values written into them.
        strsql += " from HENYFINP42 as tb1"
        ' The inner join keeps only HENYFINP42 rows that have at least one matching HENY09F11 row
        ' on all three keys. A HENYFINP42 row with several DIV values comes back once per DIV.
        strsql += " inner join HENY09F11 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' Limiting DIV to 46 through 60 means each returned row matches exactly one If block in
        ' every group of the loop, because these fifteen values map one to one onto slots 01 to
        ' 15.
        strsql += " where tb2.DIV between 46 and 60"
        ' gﾈﾝﾄﾞ goes into the query as a quoted literal with any single quotes doubled, so it
        ' stays inside the literal. gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ goes in unquoted, as a number. Ordering by DIV
        ' makes the updates run in ascending slot order; rows with the same DIV but different HCD
        ' come back in no set order.
        strsql += " and tb1.NENDO = '" & Replace(CStr(gﾈﾝﾄﾞ), "'", "''") & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " order by tb2.DIV;"

        Try
            ' Runs the join and returns a reader. Its rows are consumed one at a time while the
            ' UPDATE statements below are issued.
            read_dr = db.ExecuteSql2(strsql, -1)


            ' With no rows the loop is skipped entirely. Nothing is updated and the method still
            ' reaches the True result.
            If read_dr.HasRows = True Then


                ' Read moves to the next row and returns False after the last one, which ends the
                ' loop.
                Do Until read_dr.Read() = False

                    ' A new UPDATE is started for each joined row. A HENYFINP42 row with several
                    ' DIV values therefore receives several separate UPDATEs, each filling a
                    ' different slot. If two joined rows share the same keys and DIV, the later
                    ' one overwrites the same slot.
                    Dim strsql2 As String = "UPDATE HENYFINP42 SET "

                    ' Setting NENDO to its own value gives the SET list a first item, so every
                    ' slot assignment below can start with a comma.
                    strsql2 += " NENDO =  " & "'" + Replace(read_dr("tb1_NENDO").ToString, "'", "''") + "'"

                    ' The reader returns Object, so comparing it with 46 is a late-bound numeric
                    ' comparison. In this group the H0010 value is written as a quoted string
                    ' literal with its quotes doubled, unlike the value in every later group.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 += ",H401001 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    ' Each block in this group tests a different DIV, so exactly one of the
                    ' fifteen adds a column for a given row.
                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 += ",H401002 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 += ",H401003 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 += ",H401004 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 += ",H401005 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 += ",H401006 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 += ",H401007 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 += ",H401008 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 += ",H401009 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 += ",H401010 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 += ",H401011 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 += ",H401012 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 += ",H401013 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 += ",H401014 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 += ",H401015 =  " & "'" + Replace(read_dr("tb2_H0010").ToString, "'", "''") + "'"

                    End If



                    ' From this group on, values are appended without quotes, exactly as ToString
                    ' renders them. With DIV 47, for example, only the block below for 47 fires
                    ' and adds ",H401102 =  " followed by the H0011 value.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401101 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401102 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401103 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401104 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401105 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401106 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401107 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401108 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401109 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401110 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401111 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401112 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401113 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401114 =  " & read_dr("tb2_H0011").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401115 =  " & read_dr("tb2_H0011").ToString

                    End If


                    ' Same DIV-to-slot mapping, now copying H0012 into H4012nn. DIV 60, for
                    ' example, writes H401215.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401201 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401202 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401203 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401204 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401205 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401206 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401207 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401208 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401209 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401210 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401211 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401212 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401213 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401214 =  " & read_dr("tb2_H0012").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401215 =  " & read_dr("tb2_H0012").ToString

                    End If


                    ' Same mapping for H0013 into H4013nn. DIV 46 writes H401301.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401301 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401302 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401303 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401304 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401305 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401306 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401307 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401308 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401309 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401310 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401311 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401312 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401313 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401314 =  " & read_dr("tb2_H0013").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401315 =  " & read_dr("tb2_H0013").ToString

                    End If


                    ' Same mapping for H0014 into H4014nn. DIV 53 writes H401408.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401401 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401402 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401403 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401404 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401405 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401406 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401407 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401408 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401409 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401410 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401411 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401412 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401413 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401414 =  " & read_dr("tb2_H0014").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401415 =  " & read_dr("tb2_H0014").ToString

                    End If

                    ' Same mapping for H0015 into H4015nn. DIV 55 writes H401510.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401501 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401502 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401503 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401504 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401505 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401506 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401507 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401508 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401509 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401510 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401511 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401512 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401513 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401514 =  " & read_dr("tb2_H0015").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401515 =  " & read_dr("tb2_H0015").ToString

                    End If


                    ' Same mapping for H0017 into H4017nn. No H4016nn column is written, because
                    ' neither the query nor this loop handles that group.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401701 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401702 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401703 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401704 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401705 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401706 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401707 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401708 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401709 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401710 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401711 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401712 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401713 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401714 =  " & read_dr("tb2_H0017").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401715 =  " & read_dr("tb2_H0017").ToString

                    End If

                    ' Same mapping for H0018 into H4018nn. DIV 58 writes H401813.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401801 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401802 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401803 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401804 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401805 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401806 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401807 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401808 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401809 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401810 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401811 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401812 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401813 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401814 =  " & read_dr("tb2_H0018").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401815 =  " & read_dr("tb2_H0018").ToString

                    End If

                    ' Last group, copying H0019 into H4019nn. After it, the SET list holds NENDO
                    ' plus exactly nine slot assignments for the row's DIV.
                    If read_dr("tb2_DIV") = 46 Then

                        strsql2 = strsql2 & ",H401901 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 47 Then

                        strsql2 = strsql2 & ",H401902 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 48 Then

                        strsql2 = strsql2 & ",H401903 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 49 Then

                        strsql2 = strsql2 & ",H401904 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 50 Then

                        strsql2 = strsql2 & ",H401905 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 51 Then

                        strsql2 = strsql2 & ",H401906 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 52 Then

                        strsql2 = strsql2 & ",H401907 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 53 Then

                        strsql2 = strsql2 & ",H401908 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 54 Then

                        strsql2 = strsql2 & ",H401909 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 55 Then

                        strsql2 = strsql2 & ",H401910 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 56 Then

                        strsql2 = strsql2 & ",H401911 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 57 Then

                        strsql2 = strsql2 & ",H401912 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 58 Then

                        strsql2 = strsql2 & ",H401913 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 59 Then

                        strsql2 = strsql2 & ",H401914 =  " & read_dr("tb2_H0019").ToString

                    End If

                    If read_dr("tb2_DIV") = 60 Then

                        strsql2 = strsql2 & ",H401915 =  " & read_dr("tb2_H0019").ToString

                    End If


                    ' The WHERE clause uses the tb1 keys of the current row, so the UPDATE hits
                    ' the same HENYFINP42 row that produced the joined row. NENDO is quoted and
                    ' escaped, while TCD and HCD are unquoted. For DIV 50 the finished statement
                    ' sets NENDO plus H401005, H401105, H401205, H401305, H401405, H401505,
                    ' H401705, H401805 and H401905 for that key.
                    strsql2 += " where NENDO = '" & Replace(read_dr("tb1_NENDO").ToString, "'", "''") & "'" & " and TCD = " & read_dr("tb1_TCD") & " and HCD = " & read_dr("tb1_HCD") & ";"

                    ' Each UPDATE runs at once, before the reader moves on. Rows already updated
                    ' keep their new values if a later row throws.
                    db.ExecuteSql(strsql2, -1)

                Loop


            End If

            ' Reached only after the loop has consumed every row, or after an empty result,
            ' without an exception.
            _return = True

        Catch ex As Exception

            ' Adds the method name in front of the message and keeps the original exception as
            ' InnerException, so a caller can trace the failure to this step.
            Throw New Exception("H081FS8 " + ex.Message, ex)

        Finally

            ' Runs on both the success path and the exception path and releases the reader. The
            ' Nothing check covers the case where ExecuteSql2 itself failed.
            If read_dr IsNot Nothing Then read_dr.Dispose()

        End Try

        ' This line runs only when no exception escaped, so the value returned here is True.
        Return _return
    End Function


End Class
