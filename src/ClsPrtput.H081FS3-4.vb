' Rebuilds two work tables, HENYFINP32 and HENYFINP42, so that each holds one starting row per
' insurer code picked from HENY09F11, keyed by year, prefecture code and insurer code. H081FS3 and
' H081FS4 follow the same path and differ only in the target table and its column prefix (H301
' versus H401). Each empties its table, runs one select filtered by the shared values gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ plus its g選択 argument, then inserts one row per result through
' db. Those shared values and db must be set before either method runs, because both read them
' directly. Every inserted row gets null in its first fifteen value columns and 0 in the other
' 120.
Imports System.Data.Odbc

Partial Public Class ClsPrtput
#Region "保険者別被保険者数"
    ''' <summary>
    ''' g選択 picks the insurer set: 0 keeps only the single insurer in gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every
    ''' insurer whose SEL in 保険者マスタ is 1, and any other value matches nothing. The method returns
    ''' True once the table is rebuilt; a failure reaches the caller as an exception rather than as
    ''' False.
    ''' </summary>
    Public Function H081FS3(g選択 As Integer) As Boolean
        ' Declared outside the Try so the Finally block can dispose it; it stays Nothing if the
        ' delete or ExecuteSql2 throws before a reader is returned.
        Dim dbReader As OdbcDataReader = Nothing
        ' Stays False until the loop has finished; because the Catch rethrows, the caller sees
        ' either True or an exception.
        Dim flg As Boolean = False
        Dim strDelSQL As String
        Dim strSQL As String

        '削除
        strDelSQL = "delete from HENYFINP32;"
        '検索
        strSQL = "select "
        ' Only the three key columns are read. The aliases tb1_NENDO, tb1_TCD and tb1_HCD are the
        ' names the insert loop passes to dbReader.Item, so renaming one here means renaming it
        ' there as well.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        ' The tb1 alias is used by the correlated subquery in the where clause, which looks up SEL
        ' in 保険者マスタ for the same TCD and HCD. When no master row exists, the subquery yields null,
        ' the "= 1" test is not true, and that insurer is left out under g選択 = 1.
        strSQL += " from HENY09F11 as tb1"

        ' g選択 is written into both branches so the database picks the branch. With g選択 = 0 the
        ' text reads "HCD = <insurer> and 0 = 0" or "... and 0= 1", so at most one insurer
        ' matches. With g選択 = 1 the first branch becomes "1 = 0", so only the SEL = 1 branch can
        ' match. In both modes HCD must lie from 1 to 887 inclusive and DIV must be 1. NENDO is
        ' compared as a quoted string and the codes as bare numbers.
        strSQL += "  where tb1.NENDO = " + " '" + gﾈﾝﾄﾞ + "' " _
                    + " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                    + "  and  ((tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                    + "  and   " + g選択.ToString + " = 0) or ( " _
                    + "(select SEL from 保険者マスタ where  TCD = tb1.TCD " _
                    + " and  HCD = tb1.HCD) " _
                    + " = 1 " _
                    + " and   " + g選択.ToString + "= 1))" _
                    + "  and  tb1.HCD between 001 and 887 " _
                    + " and  tb1.DIV = 1"
        ' The order is delete, then select, then the inserts. The delete has no where clause, so
        ' rows from any earlier year, prefecture or mode are removed, and the table ends up
        ' holding only this run's rows.
        Try
            ' This runs even when the select will find nothing, so a filter with no match (for
            ' example g選択 = 2) leaves the table empty and the method still returns True.
            Call db.ExecuteSql(strDelSQL, -1)
            ' The reader returned here is walked row by row below, while each insert is sent
            ' separately through db.ExecuteSql.
            dbReader = db.ExecuteSql2(strSQL, -1)

            'データリーダ（OdbcDataReader）を反復処理する
            If dbReader.HasRows = True Then
                ' Each result row produces its own insert statement; the loop does no merging or
                ' duplicate checking of its own.
                While dbReader.Read

                    '更新SQL(SQL作成)
                    Dim wSQL = "insert into HENYFINP32("
                    ' The column list and the values list are matched by position only: three key
                    ' columns followed by 135 counter columns. Adding or removing a column on one
                    ' side without the same change on the other shifts every later value or makes
                    ' the statement fail.
                    wSQL += "  NENDO"
                    wSQL += " ,TCD"
                    wSQL += " ,HCD"
                    ' The counter columns come in nine groups of fifteen, H3010xx through H3015xx
                    ' and then H3017xx through H3019xx, each numbered 01 to 15; this first group
                    ' is the only one set to null below.
                    wSQL += " ,H301001"
                    wSQL += " ,H301002"
                    wSQL += " ,H301003"
                    wSQL += " ,H301004"
                    wSQL += " ,H301005"
                    wSQL += " ,H301006"
                    wSQL += " ,H301007"
                    wSQL += " ,H301008"
                    wSQL += " ,H301009"
                    wSQL += " ,H301010"
                    wSQL += " ,H301011"
                    wSQL += " ,H301012"
                    wSQL += " ,H301013"
                    wSQL += " ,H301014"
                    wSQL += " ,H301015"
                    ' The H3011xx group starts here; it and every later group receive 0 in the
                    ' values list.
                    wSQL += " ,H301101"
                    wSQL += " ,H301102"
                    wSQL += " ,H301103"
                    wSQL += " ,H301104"
                    wSQL += " ,H301105"
                    wSQL += " ,H301106"
                    wSQL += " ,H301107"
                    wSQL += " ,H301108"
                    wSQL += " ,H301109"
                    wSQL += " ,H301110"
                    wSQL += " ,H301111"
                    wSQL += " ,H301112"
                    wSQL += " ,H301113"
                    wSQL += " ,H301114"
                    wSQL += " ,H301115"
                    wSQL += " ,H301201"
                    wSQL += " ,H301202"
                    wSQL += " ,H301203"
                    wSQL += " ,H301204"
                    wSQL += " ,H301205"
                    wSQL += " ,H301206"
                    wSQL += " ,H301207"
                    wSQL += " ,H301208"
                    wSQL += " ,H301209"
                    wSQL += " ,H301210"
                    wSQL += " ,H301211"
                    wSQL += " ,H301212"
                    wSQL += " ,H301213"
                    wSQL += " ,H301214"
                    wSQL += " ,H301215"
                    wSQL += " ,H301301"
                    wSQL += " ,H301302"
                    wSQL += " ,H301303"
                    wSQL += " ,H301304"
                    wSQL += " ,H301305"
                    wSQL += " ,H301306"
                    wSQL += " ,H301307"
                    wSQL += " ,H301308"
                    wSQL += " ,H301309"
                    wSQL += " ,H301310"
                    wSQL += " ,H301311"
                    wSQL += " ,H301312"
                    wSQL += " ,H301313"
                    wSQL += " ,H301314"
                    wSQL += " ,H301315"
                    wSQL += " ,H301401"
                    wSQL += " ,H301402"
                    wSQL += " ,H301403"
                    wSQL += " ,H301404"
                    wSQL += " ,H301405"
                    wSQL += " ,H301406"
                    wSQL += " ,H301407"
                    wSQL += " ,H301408"
                    wSQL += " ,H301409"
                    wSQL += " ,H301410"
                    wSQL += " ,H301411"
                    wSQL += " ,H301412"
                    wSQL += " ,H301413"
                    wSQL += " ,H301414"
                    wSQL += " ,H301415"
                    wSQL += " ,H301501"
                    wSQL += " ,H301502"
                    wSQL += " ,H301503"
                    wSQL += " ,H301504"
                    wSQL += " ,H301505"
                    wSQL += " ,H301506"
                    wSQL += " ,H301507"
                    wSQL += " ,H301508"
                    wSQL += " ,H301509"
                    wSQL += " ,H301510"
                    wSQL += " ,H301511"
                    wSQL += " ,H301512"
                    wSQL += " ,H301513"
                    wSQL += " ,H301514"
                    wSQL += " ,H301515"
                    ' The next group is H3017xx. The values list counts positions, not names, so
                    ' this step in the numbering needs nothing matching on the values side.
                    wSQL += " ,H301701"
                    wSQL += " ,H301702"
                    wSQL += " ,H301703"
                    wSQL += " ,H301704"
                    wSQL += " ,H301705"
                    wSQL += " ,H301706"
                    wSQL += " ,H301707"
                    wSQL += " ,H301708"
                    wSQL += " ,H301709"
                    wSQL += " ,H301710"
                    wSQL += " ,H301711"
                    wSQL += " ,H301712"
                    wSQL += " ,H301713"
                    wSQL += " ,H301714"
                    wSQL += " ,H301715"
                    wSQL += " ,H301801"
                    wSQL += " ,H301802"
                    wSQL += " ,H301803"
                    wSQL += " ,H301804"
                    wSQL += " ,H301805"
                    wSQL += " ,H301806"
                    wSQL += " ,H301807"
                    wSQL += " ,H301808"
                    wSQL += " ,H301809"
                    wSQL += " ,H301810"
                    wSQL += " ,H301811"
                    wSQL += " ,H301812"
                    wSQL += " ,H301813"
                    wSQL += " ,H301814"
                    wSQL += " ,H301815"
                    wSQL += " ,H301901"
                    wSQL += " ,H301902"
                    wSQL += " ,H301903"
                    wSQL += " ,H301904"
                    wSQL += " ,H301905"
                    wSQL += " ,H301906"
                    wSQL += " ,H301907"
                    wSQL += " ,H301908"
                    wSQL += " ,H301909"
                    wSQL += " ,H301910"
                    wSQL += " ,H301911"
                    wSQL += " ,H301912"
                    wSQL += " ,H301913"
                    wSQL += " ,H301914"
                    wSQL += " ,H301915"
                    wSQL += ")"
                    wSQL += " values("
                    ' NENDO is written back in quotes, the same way it was compared in the select,
                    ' while TCD and HCD below are written as bare numbers through ToString.
                    wSQL += " '" + dbReader.Item("tb1_NENDO") + "'"
                    wSQL += "," & dbReader.Item("tb1_TCD").ToString
                    wSQL += "," & dbReader.Item("tb1_HCD").ToString
                    ' Fifteen nulls fill H301001 to H301015, so the first group starts with no
                    ' value rather than a zero count.
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    ' From H301101 onward, all 120 remaining columns start at 0. Count check: 15
                    ' nulls plus 120 zeros gives the 135 values that the column list expects after
                    ' the three keys.
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    ' This closes the statement with 138 values in total, 3 keys plus 135
                    ' counters, which matches the 138 names in the column list.
                    wSQL += ");"

                    '更新SQL実行
                    Call db.ExecuteSql(wSQL, -1)
                End While
            End If
            ' This is reached only after the loop ends without error, including the case where the
            ' select returned no rows.
            flg = True
        Catch ex As Exception
            ' The message is prefixed with the method name so the caller can tell which of the two
            ' builders failed, and the original exception is kept as the inner exception. Rows
            ' already deleted or inserted before the failure are not restored here.
            Throw New Exception("H081FS3 " + ex.Message, ex)
        Finally
            ' This runs on both success and failure. The Nothing check covers a failure in the
            ' delete or in ExecuteSql2 that happened before any reader existed.
            If dbReader IsNot Nothing Then
                Call dbReader.Dispose()
            End If
        End Try

        Return flg
    End Function
#End Region
#Region "保険者別被保険者数"
    ''' <summary>
    ''' This runs the same steps as H081FS3 but fills HENYFINP42 and its H401 columns. g選択 again
    ''' selects one insurer (0), all SEL = 1 insurers (1), or none (any other value).
    ''' </summary>
    Public Function H081FS4(g選択 As Integer) As Boolean
        Dim dbReader As OdbcDataReader = Nothing
        ' As in H081FS3, this becomes True only after the loop completes, because errors are
        ' rethrown from the Catch.
        Dim flg As Boolean = False
        Dim strDelSQL As String
        Dim strSQL As String

        '削除
        strDelSQL = "delete from HENYFINP42;"
        '検索
        strSQL = "select "
        ' These aliases must match the names read back with dbReader.Item in the insert loop
        ' below.
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += " from HENY09F11 as tb1"

        ' The filter text is identical to the one in H081FS3. With the same shared values and g選択,
        ' both tables are therefore built from the same set of keys, and an edit to one filter
        ' breaks that unless it is made to both.
        strSQL += "  where tb1.NENDO = " + " '" + gﾈﾝﾄﾞ + "' " _
                    + " and  tb1.TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                    + "  and  ((tb1.HCD =  " + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                    + "  and   " + g選択.ToString + " = 0) or ( " _
                    + "(select SEL from 保険者マスタ where  TCD = tb1.TCD " _
                    + " and  HCD = tb1.HCD) " _
                    + " = 1 " _
                    + " and   " + g選択.ToString + "= 1))" _
                    + "  and  tb1.HCD between 001 and 887 " _
                    + " and  tb1.DIV = 1"
        Try
            ' HENYFINP42 is emptied completely before the select runs, so a run with no matching
            ' rows leaves it empty and still returns True.
            Call db.ExecuteSql(strDelSQL, -1)
            dbReader = db.ExecuteSql2(strSQL, -1)

            'データリーダ（OdbcDataReader）を反復処理する
            If dbReader.HasRows = True Then
                ' There is one insert per result row, issued through db.ExecuteSql while the
                ' reader is still being read.
                While dbReader.Read

                    '更新SQL(SQL作成)
                    Dim wSQL = "insert into HENYFINP42("
                    ' As in H081FS3, names and values pair up by position: three keys followed by
                    ' 135 counters, so both lists must change together.
                    wSQL += "  NENDO"
                    wSQL += " ,TCD"
                    wSQL += " ,HCD"
                    ' This group, H4010xx, is the one that receives null. The groups continue
                    ' through H4015xx and then H4017xx to H4019xx, fifteen columns each.
                    wSQL += " ,H401001"
                    wSQL += " ,H401002"
                    wSQL += " ,H401003"
                    wSQL += " ,H401004"
                    wSQL += " ,H401005"
                    wSQL += " ,H401006"
                    wSQL += " ,H401007"
                    wSQL += " ,H401008"
                    wSQL += " ,H401009"
                    wSQL += " ,H401010"
                    wSQL += " ,H401011"
                    wSQL += " ,H401012"
                    wSQL += " ,H401013"
                    wSQL += " ,H401014"
                    wSQL += " ,H401015"
                    wSQL += " ,H401101"
                    wSQL += " ,H401102"
                    wSQL += " ,H401103"
                    wSQL += " ,H401104"
                    wSQL += " ,H401105"
                    wSQL += " ,H401106"
                    wSQL += " ,H401107"
                    wSQL += " ,H401108"
                    wSQL += " ,H401109"
                    wSQL += " ,H401110"
                    wSQL += " ,H401111"
                    wSQL += " ,H401112"
                    wSQL += " ,H401113"
                    wSQL += " ,H401114"
                    wSQL += " ,H401115"
                    wSQL += " ,H401201"
                    wSQL += " ,H401202"
                    wSQL += " ,H401203"
                    wSQL += " ,H401204"
                    wSQL += " ,H401205"
                    wSQL += " ,H401206"
                    wSQL += " ,H401207"
                    wSQL += " ,H401208"
                    wSQL += " ,H401209"
                    wSQL += " ,H401210"
                    wSQL += " ,H401211"
                    wSQL += " ,H401212"
                    wSQL += " ,H401213"
                    wSQL += " ,H401214"
                    wSQL += " ,H401215"
                    wSQL += " ,H401301"
                    wSQL += " ,H401302"
                    wSQL += " ,H401303"
                    wSQL += " ,H401304"
                    wSQL += " ,H401305"
                    wSQL += " ,H401306"
                    wSQL += " ,H401307"
                    wSQL += " ,H401308"
                    wSQL += " ,H401309"
                    wSQL += " ,H401310"
                    wSQL += " ,H401311"
                    wSQL += " ,H401312"
                    wSQL += " ,H401313"
                    wSQL += " ,H401314"
                    wSQL += " ,H401315"
                    wSQL += " ,H401401"
                    wSQL += " ,H401402"
                    wSQL += " ,H401403"
                    wSQL += " ,H401404"
                    wSQL += " ,H401405"
                    wSQL += " ,H401406"
                    wSQL += " ,H401407"
                    wSQL += " ,H401408"
                    wSQL += " ,H401409"
                    wSQL += " ,H401410"
                    wSQL += " ,H401411"
                    wSQL += " ,H401412"
                    wSQL += " ,H401413"
                    wSQL += " ,H401414"
                    wSQL += " ,H401415"
                    wSQL += " ,H401501"
                    wSQL += " ,H401502"
                    wSQL += " ,H401503"
                    wSQL += " ,H401504"
                    wSQL += " ,H401505"
                    wSQL += " ,H401506"
                    wSQL += " ,H401507"
                    wSQL += " ,H401508"
                    wSQL += " ,H401509"
                    wSQL += " ,H401510"
                    wSQL += " ,H401511"
                    wSQL += " ,H401512"
                    wSQL += " ,H401513"
                    wSQL += " ,H401514"
                    wSQL += " ,H401515"
                    wSQL += " ,H401701"
                    wSQL += " ,H401702"
                    wSQL += " ,H401703"
                    wSQL += " ,H401704"
                    wSQL += " ,H401705"
                    wSQL += " ,H401706"
                    wSQL += " ,H401707"
                    wSQL += " ,H401708"
                    wSQL += " ,H401709"
                    wSQL += " ,H401710"
                    wSQL += " ,H401711"
                    wSQL += " ,H401712"
                    wSQL += " ,H401713"
                    wSQL += " ,H401714"
                    wSQL += " ,H401715"
                    wSQL += " ,H401801"
                    wSQL += " ,H401802"
                    wSQL += " ,H401803"
                    wSQL += " ,H401804"
                    wSQL += " ,H401805"
                    wSQL += " ,H401806"
                    wSQL += " ,H401807"
                    wSQL += " ,H401808"
                    wSQL += " ,H401809"
                    wSQL += " ,H401810"
                    wSQL += " ,H401811"
                    wSQL += " ,H401812"
                    wSQL += " ,H401813"
                    wSQL += " ,H401814"
                    wSQL += " ,H401815"
                    wSQL += " ,H401901"
                    wSQL += " ,H401902"
                    wSQL += " ,H401903"
                    wSQL += " ,H401904"
                    wSQL += " ,H401905"
                    wSQL += " ,H401906"
                    wSQL += " ,H401907"
                    wSQL += " ,H401908"
                    wSQL += " ,H401909"
                    wSQL += " ,H401910"
                    wSQL += " ,H401911"
                    wSQL += " ,H401912"
                    wSQL += " ,H401913"
                    wSQL += " ,H401914"
                    wSQL += " ,H401915"
                    wSQL += ")"
                    wSQL += " values("
                    ' NENDO is quoted to match the string comparison in the select; TCD and HCD
                    ' follow as unquoted numbers.
                    wSQL += " '" + dbReader.Item("tb1_NENDO") + "'"
                    wSQL += "," & dbReader.Item("tb1_TCD").ToString
                    wSQL += "," & dbReader.Item("tb1_HCD").ToString
                    ' Fifteen nulls cover H401001 to H401015.
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    wSQL += ",null"
                    ' The remaining 120 columns, H401101 through H401915, start at 0. Together
                    ' with the 15 nulls and 3 keys, this gives the 138 values that the column list
                    ' names.
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ",0"
                    wSQL += ");"

                    '更新SQL実行
                    Call db.ExecuteSql(wSQL, -1)
                End While
            End If
            ' This is set only when the delete, the select and every insert have finished without
            ' an exception.
            flg = True
        Catch ex As Exception
            ' The H081FS4 prefix separates this failure from one in H081FS3, and the original
            ' exception is kept as the inner exception.
            Throw New Exception("H081FS4 " + ex.Message, ex)
        Finally
            ' The reader is disposed on both paths; it is still Nothing if the failure came before
            ' ExecuteSql2 returned.
            If dbReader IsNot Nothing Then
                Call dbReader.Dispose()
            End If
        End Try

        Return flg
    End Function
#End Region
End Class
