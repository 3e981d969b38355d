' Copies values from rows of a source table into numbered slot columns of HENYFINP2, for the year
' held in gﾈﾝﾄﾞ and the TCD held in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ. One SELECT joins each HENYFINP2 row to the
' source rows with the same NENDO, TCD and HCD whose DIV lies between 19 and 36, ordered by DIV.
' Each joined row becomes its own UPDATE of that HENYFINP2 row, and the row's DIV decides which
' slot columns it fills. The UPDATEs are run while the reader is still open. Every text value is
' embedded through the shared QuoteForH093FS4 helper.
Option Strict Off
Imports System.Data.Odbc
Imports Microsoft.VisualBasic

Partial Public Class ClsPrtput
    ''' <summary>
    ''' Fills the H301 and H401 slot columns of HENYFINP2 from pTable, which must have the columns
    ''' NENDO, TCD, HCD, DIV, H0010 to H0015 and H0017 to H0019. It returns True whenever it
    ''' returns, because the only Catch always rethrows. Any failure therefore reaches the caller as
    ''' an exception whose message starts with "H093FS4 ".
    ''' </summary>
    Public Function H093FS4(Optional ByVal pTable As String = "HENY101F31") As Boolean
        ' Starts as Nothing so the Finally block can tell whether a reader was ever opened before
        ' it disposes it.
        Dim dr As OdbcDataReader = Nothing
        ' Set to True only after every joined row has been read and its UPDATE sent.
        Dim flag As Boolean = False
        Dim SQL As String = ""
        SQL = "select "
        ' Every selected column gets a tb1_ or tb2_ alias because both tables have NENDO, TCD and
        ' HCD, and the reader is indexed by these aliases below.
        SQL = SQL & " tb1.NENDO as tb1_NENDO"
        SQL = SQL & ",tb1.TCD as tb1_TCD"
        SQL = SQL & ",tb1.HCD as tb1_HCD"
        SQL = SQL & ",tb1.H301001 as tb1_H301001"
        SQL = SQL & ",tb1.H301002 as tb1_H301002"
        SQL = SQL & ",tb1.H301003 as tb1_H301003"
        SQL = SQL & ",tb1.H301004 as tb1_H301004"
        SQL = SQL & ",tb1.H301005 as tb1_H301005"
        SQL = SQL & ",tb1.H301006 as tb1_H301006"
        SQL = SQL & ",tb1.H301007 as tb1_H301007"
        SQL = SQL & ",tb1.H301101 as tb1_H301101"
        SQL = SQL & ",tb1.H301102 as tb1_H301102"
        SQL = SQL & ",tb1.H301103 as tb1_H301103"
        SQL = SQL & ",tb1.H301104 as tb1_H301104"
        SQL = SQL & ",tb1.H301105 as tb1_H301105"
        SQL = SQL & ",tb1.H301106 as tb1_H301106"
        SQL = SQL & ",tb1.H301107 as tb1_H301107"
        SQL = SQL & ",tb1.H301201 as tb1_H301201"
        SQL = SQL & ",tb1.H301202 as tb1_H301202"
        SQL = SQL & ",tb1.H301203 as tb1_H301203"
        SQL = SQL & ",tb1.H301204 as tb1_H301204"
        SQL = SQL & ",tb1.H301205 as tb1_H301205"
        SQL = SQL & ",tb1.H301206 as tb1_H301206"
        SQL = SQL & ",tb1.H301207 as tb1_H301207"
        SQL = SQL & ",tb1.H301301 as tb1_H301301"
        SQL = SQL & ",tb1.H301302 as tb1_H301302"
        SQL = SQL & ",tb1.H301303 as tb1_H301303"
        SQL = SQL & ",tb1.H301304 as tb1_H301304"
        SQL = SQL & ",tb1.H301305 as tb1_H301305"
        SQL = SQL & ",tb1.H301306 as tb1_H301306"
        SQL = SQL & ",tb1.H301307 as tb1_H301307"
        SQL = SQL & ",tb1.H301401 as tb1_H301401"
        SQL = SQL & ",tb1.H301402 as tb1_H301402"
        SQL = SQL & ",tb1.H301403 as tb1_H301403"
        SQL = SQL & ",tb1.H301404 as tb1_H301404"
        SQL = SQL & ",tb1.H301405 as tb1_H301405"
        SQL = SQL & ",tb1.H301406 as tb1_H301406"
        SQL = SQL & ",tb1.H301407 as tb1_H301407"
        SQL = SQL & ",tb1.H301501 as tb1_H301501"
        SQL = SQL & ",tb1.H301502 as tb1_H301502"
        SQL = SQL & ",tb1.H301503 as tb1_H301503"
        SQL = SQL & ",tb1.H301504 as tb1_H301504"
        SQL = SQL & ",tb1.H301505 as tb1_H301505"
        SQL = SQL & ",tb1.H301506 as tb1_H301506"
        SQL = SQL & ",tb1.H301507 as tb1_H301507"
        SQL = SQL & ",tb1.H301701 as tb1_H301701"
        SQL = SQL & ",tb1.H301702 as tb1_H301702"
        SQL = SQL & ",tb1.H301703 as tb1_H301703"
        SQL = SQL & ",tb1.H301704 as tb1_H301704"
        SQL = SQL & ",tb1.H301705 as tb1_H301705"
        SQL = SQL & ",tb1.H301706 as tb1_H301706"
        SQL = SQL & ",tb1.H301707 as tb1_H301707"
        SQL = SQL & ",tb1.H301801 as tb1_H301801"
        SQL = SQL & ",tb1.H301802 as tb1_H301802"
        SQL = SQL & ",tb1.H301803 as tb1_H301803"
        SQL = SQL & ",tb1.H301804 as tb1_H301804"
        SQL = SQL & ",tb1.H301805 as tb1_H301805"
        SQL = SQL & ",tb1.H301806 as tb1_H301806"
        SQL = SQL & ",tb1.H301807 as tb1_H301807"
        SQL = SQL & ",tb1.H301901 as tb1_H301901"
        SQL = SQL & ",tb1.H301902 as tb1_H301902"
        SQL = SQL & ",tb1.H301903 as tb1_H301903"
        SQL = SQL & ",tb1.H301904 as tb1_H301904"
        SQL = SQL & ",tb1.H301905 as tb1_H301905"
        SQL = SQL & ",tb1.H301906 as tb1_H301906"
        SQL = SQL & ",tb1.H301907 as tb1_H301907"
        SQL = SQL & ",tb1.H401001 as tb1_H401001"
        SQL = SQL & ",tb1.H401002 as tb1_H401002"
        SQL = SQL & ",tb1.H401003 as tb1_H401003"
        SQL = SQL & ",tb1.H401004 as tb1_H401004"
        SQL = SQL & ",tb1.H401005 as tb1_H401005"
        SQL = SQL & ",tb1.H401006 as tb1_H401006"
        SQL = SQL & ",tb1.H401007 as tb1_H401007"
        SQL = SQL & ",tb1.H401101 as tb1_H401101"
        SQL = SQL & ",tb1.H401102 as tb1_H401102"
        SQL = SQL & ",tb1.H401103 as tb1_H401103"
        SQL = SQL & ",tb1.H401104 as tb1_H401104"
        SQL = SQL & ",tb1.H401105 as tb1_H401105"
        SQL = SQL & ",tb1.H401106 as tb1_H401106"
        SQL = SQL & ",tb1.H401107 as tb1_H401107"
        SQL = SQL & ",tb1.H401201 as tb1_H401201"
        SQL = SQL & ",tb1.H401202 as tb1_H401202"
        SQL = SQL & ",tb1.H401203 as tb1_H401203"
        SQL = SQL & ",tb1.H401204 as tb1_H401204"
        SQL = SQL & ",tb1.H401205 as tb1_H401205"
        SQL = SQL & ",tb1.H401206 as tb1_H401206"
        SQL = SQL & ",tb1.H401207 as tb1_H401207"
        SQL = SQL & ",tb1.H401301 as tb1_H401301"
        SQL = SQL & ",tb1.H401302 as tb1_H401302"
        SQL = SQL & ",tb1.H401303 as tb1_H401303"
        SQL = SQL & ",tb1.H401304 as tb1_H401304"
        SQL = SQL & ",tb1.H401305 as tb1_H401305"
        SQL = SQL & ",tb1.H401306 as tb1_H401306"
        SQL = SQL & ",tb1.H401307 as tb1_H401307"
        SQL = SQL & ",tb1.H401401 as tb1_H401401"
        SQL = SQL & ",tb1.H401402 as tb1_H401402"
        SQL = SQL & ",tb1.H401403 as tb1_H401403"
        SQL = SQL & ",tb1.H401404 as tb1_H401404"
        SQL = SQL & ",tb1.H401405 as tb1_H401405"
        SQL = SQL & ",tb1.H401406 as tb1_H401406"
        SQL = SQL & ",tb1.H401407 as tb1_H401407"
        SQL = SQL & ",tb1.H401501 as tb1_H401501"
        SQL = SQL & ",tb1.H401502 as tb1_H401502"
        SQL = SQL & ",tb1.H401503 as tb1_H401503"
        SQL = SQL & ",tb1.H401504 as tb1_H401504"
        SQL = SQL & ",tb1.H401505 as tb1_H401505"
        SQL = SQL & ",tb1.H401506 as tb1_H401506"
        SQL = SQL & ",tb1.H401507 as tb1_H401507"
        SQL = SQL & ",tb1.H401701 as tb1_H401701"
        SQL = SQL & ",tb1.H401702 as tb1_H401702"
        SQL = SQL & ",tb1.H401703 as tb1_H401703"
        SQL = SQL & ",tb1.H401704 as tb1_H401704"
        SQL = SQL & ",tb1.H401705 as tb1_H401705"
        SQL = SQL & ",tb1.H401706 as tb1_H401706"
        SQL = SQL & ",tb1.H401707 as tb1_H401707"
        SQL = SQL & ",tb1.H401801 as tb1_H401801"
        SQL = SQL & ",tb1.H401802 as tb1_H401802"
        SQL = SQL & ",tb1.H401803 as tb1_H401803"
        SQL = SQL & ",tb1.H401804 as tb1_H401804"
        SQL = SQL & ",tb1.H401805 as tb1_H401805"
        SQL = SQL & ",tb1.H401806 as tb1_H401806"
        SQL = SQL & ",tb1.H401807 as tb1_H401807"
        SQL = SQL & ",tb1.H401901 as tb1_H401901"
        SQL = SQL & ",tb1.H401902 as tb1_H401902"
        SQL = SQL & ",tb1.H401903 as tb1_H401903"
        SQL = SQL & ",tb1.H401904 as tb1_H401904"
        SQL = SQL & ",tb1.H401905 as tb1_H401905"
        SQL = SQL & ",tb1.H401906 as tb1_H401906"
        SQL = SQL & ",tb1.H401907 as tb1_H401907"
        ' DIV picks the target slot for the row; H0010 to H0015 and H0017 to H0019 are the nine
        ' values copied into that slot. No H0016 is read.
        SQL = SQL & ",tb2.DIV as tb2_DIV"
        SQL = SQL & ",tb2.H0010 as tb2_H0010"
        SQL = SQL & ",tb2.H0011 as tb2_H0011"
        SQL = SQL & ",tb2.H0012 as tb2_H0012"
        SQL = SQL & ",tb2.H0013 as tb2_H0013"
        SQL = SQL & ",tb2.H0014 as tb2_H0014"
        SQL = SQL & ",tb2.H0015 as tb2_H0015"
        SQL = SQL & ",tb2.H0017 as tb2_H0017"
        SQL = SQL & ",tb2.H0018 as tb2_H0018"
        SQL = SQL & ",tb2.H0019 as tb2_H0019"
        ' HENYFINP2 is both the table read here and the table updated in the loop.
        SQL = SQL & " from HENYFINP2 as tb1"
        ' pTable is pasted into the statement as a bare identifier, without quoting or escaping,
        ' so it must be a plain table name. The three equality conditions make each result row one
        ' pairing of a HENYFINP2 row with one source row for the same key.
        SQL = SQL & " inner join " & pTable & " as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The range admits DIV 26, 27, 35 and 36, but only 19 to 25 and 28 to 34 have assignments
        ' in the loop, so rows with those four values reach the UPDATE with no slot columns.
        SQL = SQL & " where tb2.DIV between 19 and 36"
        ' NENDO is compared as a quoted literal, escaped by the helper; TCD is embedded as the
        ' plain text of the global's value, so it must format as a number. Ordering by DIV makes
        ' the UPDATEs for one key run in rising slot order, for example slot 01 before slot 02.
        SQL = SQL & " and tb1.NENDO = '" & QuoteForH093FS4(gﾈﾝﾄﾞ) & "' and tb1.TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " order by tb2.DIV" & ";"
        Try
            ' The reader stays open for the whole loop, and DB.ExecuteSql is called on each row
            ' while it is still open.
            dr = DB.ExecuteSql2(SQL, -1)

            '読込レコードの存在チェック
            If dr.HasRows = True Then

                ' Runs while Read returns True, so each pass handles one joined row and the loop
                ' ends after the last row. Because of the HasRows check above, an empty result
                ' never enters the loop, and flag still becomes True.
                Do Until dr.Read <> True
                    ' A new statement is built for every row, so assignments from an earlier row
                    ' never carry over.
                    Dim sqli As String = "UPDATE HENYFINP2 SET "
                    ' NENDO is set to the value it already has, so the SET list always has a first
                    ' item and every slot assignment below can begin with a comma. For DIV 26, 27,
                    ' 35 and 36 this is the only assignment, so those rows change nothing else.
                    sqli = sqli + " NENDO =  " + "'" + QuoteForH093FS4(dr("tb1_NENDO")) + "'"
                    ' With Option Strict Off, the Object returned by dr("tb2_DIV") is compared
                    ' with 19 through late binding. DIV 19 to 25 map to slots 01 to 07, that is
                    ' slot = DIV - 18. For example, DIV 23 gives slot 05 and fills H301005,
                    ' H301105, and so on through H301905.
                    If dr("tb2_DIV") = 19 Then
                        ' H0010 is the only copied value written as a quoted, escaped string
                        ' literal, so it may hold text that contains apostrophes.
                        sqli += ",H301001 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli += ",H301002 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli += ",H301003 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli += ",H301004 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli += ",H301005 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli += ",H301006 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli += ",H301007 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    ' From here on, the values are appended as their ToString text with no quotes,
                    ' so the target columns receive them as numeric literals. Each group repeats
                    ' the same seven DIV tests, and the source column's last two digits become the
                    ' middle digits of the target name (H0011 goes to H3011xx).
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301101 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301102 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301103 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301104 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301105 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301106 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301107 =  " + dr("tb2_H0011").ToString
                    End If
                    ' H0012 goes to H3012xx with the same slot rule. Each group has exactly one
                    ' test matching any DIV from 19 to 25, so a row in that range adds nine slot
                    ' assignments.
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301201 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301202 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301203 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301204 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301205 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301206 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301207 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301301 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301302 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301303 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301304 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301305 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301306 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301307 =  " + dr("tb2_H0013").ToString
                    End If
                    ' H0014 goes to H3014xx; a DIV of 22 here selects H301404.
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301401 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301402 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301403 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301404 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301405 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301406 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301407 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301501 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301502 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301503 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301504 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301505 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301506 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301507 =  " + dr("tb2_H0015").ToString
                    End If
                    ' The targets skip from H3015xx to H3017xx, matching the source, which has no
                    ' H0016.
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301701 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301702 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301703 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301704 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301705 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301706 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301707 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301801 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301802 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301803 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301804 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301805 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301806 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301807 =  " + dr("tb2_H0018").ToString
                    End If
                    ' This is the last H301 group. After it, a DIV 19 to 25 row has NENDO plus
                    ' nine assignments, all sharing one slot number.
                    If dr("tb2_DIV") = 19 Then
                        sqli = sqli + ",H301901 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 20 Then
                        sqli = sqli + ",H301902 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 21 Then
                        sqli = sqli + ",H301903 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 22 Then
                        sqli = sqli + ",H301904 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 23 Then
                        sqli = sqli + ",H301905 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 24 Then
                        sqli = sqli + ",H301906 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 25 Then
                        sqli = sqli + ",H301907 =  " + dr("tb2_H0019").ToString
                    End If


                    ' DIV 28 to 34 fill the H401 columns with slot = DIV - 27, using the same nine
                    ' source columns. For example, DIV 30 gives slot 03: H401003 gets the quoted
                    ' H0010, and H401103 to H401903 get H0011 to H0019.
                    If dr("tb2_DIV") = 28 Then
                        sqli += ",H401001 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli += ",H401002 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli += ",H401003 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli += ",H401004 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli += ",H401005 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli += ",H401006 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli += ",H401007 =  " + "'" + QuoteForH093FS4(dr("tb2_H0010")) + "'"
                    End If
                    ' The numeric H0011 value goes unquoted into H4011xx; DIV 34 selects H401107.
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401101 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401102 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401103 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401104 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401105 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401106 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401107 =  " + dr("tb2_H0011").ToString
                    End If
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401201 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401202 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401203 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401204 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401205 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401206 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401207 =  " + dr("tb2_H0012").ToString
                    End If
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401301 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401302 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401303 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401304 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401305 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401306 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401307 =  " + dr("tb2_H0013").ToString
                    End If
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401401 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401402 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401403 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401404 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401405 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401406 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401407 =  " + dr("tb2_H0014").ToString
                    End If
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401501 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401502 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401503 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401504 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401505 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401506 =  " + dr("tb2_H0015").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401507 =  " + dr("tb2_H0015").ToString
                    End If
                    ' The H4016xx group is skipped here too, because there is no H0016 source
                    ' column.
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401701 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401702 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401703 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401704 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401705 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401706 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401707 =  " + dr("tb2_H0017").ToString
                    End If
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401801 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401802 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401803 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401804 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401805 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401806 =  " + dr("tb2_H0018").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401807 =  " + dr("tb2_H0018").ToString
                    End If
                    ' This is the last H401 group. A row's DIV matches at most one of the two
                    ' ranges, so one statement never mixes H301 and H401 columns.
                    If dr("tb2_DIV") = 28 Then
                        sqli = sqli + ",H401901 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 29 Then
                        sqli = sqli + ",H401902 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 30 Then
                        sqli = sqli + ",H401903 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 31 Then
                        sqli = sqli + ",H401904 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 32 Then
                        sqli = sqli + ",H401905 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 33 Then
                        sqli = sqli + ",H401906 =  " + dr("tb2_H0019").ToString
                    End If
                    If dr("tb2_DIV") = 34 Then
                        sqli = sqli + ",H401907 =  " + dr("tb2_H0019").ToString
                    End If

                    ' The key is the joined row's own NENDO, TCD and HCD, so each statement
                    ' changes only the HENYFINP2 row it was paired with. NENDO is quoted and
                    ' escaped, while TCD and HCD are appended as plain text without quotes.
                    sqli = sqli & " where NENDO = '" & QuoteForH093FS4(dr("tb1_NENDO")) & "'" &
                   " and TCD = " & dr("tb1_TCD") &
                   " and HCD = " & dr("tb1_HCD") & ";"
                    ' Each statement runs at once, one row at a time. Several source rows for one
                    ' key, such as DIV 19 and DIV 20, become separate UPDATEs of the same row that
                    ' fill different slots. Statements sent before a failing one have already run
                    ' by the time the exception reaches the Catch block.
                    DB.ExecuteSql(sqli, -1)
                Loop
            End If

            ' Reached only after the last row, or straight away when the query returns no rows.
            flag = True
        Catch ex As Exception
            ' The method name is prepended to the message for context, and the original exception
            ' is kept as the inner exception.
            Throw New Exception("H093FS4 " & ex.Message, ex)
        Finally
            ' Runs on success and on failure. The reader is disposed only if ExecuteSql2 returned
            ' one, which is why dr started as Nothing.
            If dr IsNot Nothing Then
                dr.Dispose()
            End If
        End Try
        ' Because the Catch block always throws, this line is reached only with flag set to True.
        Return flag
    End Function

    ''' <summary>
    ''' Turns a value into text that can sit inside a single-quoted SQL literal; it is Shared
    ''' because it uses no instance state. It is used for NENDO in the query and the WHERE clause,
    ''' and for the H0010 values.
    ''' </summary>
    Private Shared Function QuoteForH093FS4(ByVal value As Object) As String
        ' Convert.ToString gives an empty string for Nothing and for DBNull.Value, so a null
        ' source becomes ''. Each apostrophe is doubled so it cannot end the literal early; for
        ' example, a value containing O'Hara becomes O''Hara.
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
