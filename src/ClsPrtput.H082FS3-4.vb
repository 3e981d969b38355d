' Fills two per-insurer result tables with rows of nulls and zeros for the selected year, TCD and
' insurers: H082FS3 writes HENYFINP32 and H082FS4 writes HENYFINP42. Each method empties its
' target table, then reads NENDO, TCD and HCD keys from pTable (HENY09F21 by default). The rows
' are filtered by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and the g選択 argument, and each selected key
' gets one row inserted. In that row the first column group is null and the other eight groups are
' 0. All SQL goes through the shared db object: ExecuteSql runs the delete and each insert, and
' ExecuteSql2 opens the reader for the select. Neither method reads the other's table, so they can
' be called in either order, and each one either returns True or throws.
Option Explicit On

Imports System

Partial Public Class ClsPrtput

#Region "集計関連"


    '**********************************************************
    ' * 機能      : 集計処理（標準給付費（一部負担金反映））
    ' * 入力      : 選択した集計単位
    ' * 出力      : なし
    ' * 戻り値    : True（正常終了）
    ' * 備考      : 新規作成
    '**********************************************************
    Public Function H082FS3(ByVal g選択 As Integer, Optional ByVal pTable As String = "HENY09F21") As Boolean

        ' H082FS3 works in three steps: it clears HENYFINP32, opens a reader over the matching
        ' keys, and inserts one fixed-shape row per key while the reader is still open. The reader
        ' is declared outside the Try so that the Finally block can reach it and dispose it.
        Dim cmd1 As System.Data.Odbc.OdbcDataReader = Nothing

        ' The only assignment to True comes after every insert has run. Every failure is rethrown
        ' in the Catch, so a caller sees either True or an exception, never a returned False.
        Dim rtn As Boolean = False          '戻り値

        'データ取得

        Dim SqlSt As String = ""
        ' The delete has no where clause, so it removes every row in HENYFINP32. That includes
        ' rows for other years or TCD values left by an earlier run with different settings.
        Dim DelSt As String = "delete from HENYFINP32;"

        ' Only the three key columns are read from the source table. None of its amount columns is
        ' copied into the output rows.
        SqlSt = "select "
        SqlSt += " tb1.NENDO as tb1_NENDO"
        SqlSt += ",tb1.TCD as tb1_TCD"
        SqlSt += ",tb1.HCD as tb1_HCD"
        ' pTable is placed into the text as the table name itself. The alias tb1 must stay,
        ' because the correlated subquery below refers to tb1.TCD and tb1.HCD.
        SqlSt += " from " & pTable & " as tb1"

        ' g選択 is written into the SQL as a literal, so the database chooses the branch. With g選択 =
        ' 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 5, the first branch reads "HCD = 5 and 0 = 0" and the second ends
        ' in "0= 1", so only HCD 5 is kept. With g選択 = 1, the first branch ends in "1 = 0" and
        ' fails, so every HCD whose 保険者マスタ row has SEL = 1 is kept. Any other g選択 value fails both
        ' branches and selects nothing. If the subquery finds no row, it yields null, which never
        ' equals 1.
        SqlSt += "  where " & _
                "tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'" & " " & _
                " and " & _
                " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and " & _
                " (" & _
                "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and " & _
                "  " & g選択.ToString & " = 0" & _
                ")" & _
                " or ( " & _
                "(select " & _
                "SEL" & _
                " from 保険者マスタ where " & _
                " TCD = tb1.TCD " & _
                " and " & _
                " HCD = tb1.HCD) " & _
                " = 1  and " & _
                "  " & g選択.ToString & "= 1" & _
                ")" & _
                ")" & _
                "  and " & _
                " tb1.HCD between 001 and 887 " & _
                " and " & _
                " tb1.DIV = 1"

        ' Whatever fails inside this block, whether the delete, the select or any single insert,
        ' reaches the Catch below.
        Try

            ' The delete runs before the select. If no key matches, HENYFINP32 is left empty and
            ' the method still returns True.
            db.ExecuteSql(DelSt, -1)

            ' The reader stays open for the whole loop, and each insert is issued through db while
            ' the reader is still being read.
            cmd1 = db.ExecuteSql2(SqlSt, -1)

            ' If there are no rows, the loop is skipped and control goes straight to setting the
            ' result to True.
            If cmd1.HasRows Then

                ' Each Read produces exactly one insert, so the output gets one row per source
                ' key. If pTable holds the same NENDO, TCD and HCD more than once with DIV = 1,
                ' the same key is inserted more than once.
                Do While (cmd1.Read())

                    ' SqlSt is reassigned from scratch on each pass. Reusing the variable that
                    ' held the select text does no harm, because the reader has already been
                    ' opened.
                    SqlSt = "insert into HENYFINP32("
                    SqlSt += "  NENDO"
                    SqlSt += " ,TCD"
                    SqlSt += " ,HCD"
                    ' The data columns come in groups of fifteen, with suffixes 01 to 15. The
                    ' group digit runs 0, 1, 2, 3, 4, 5, 7, 8, 9. There is no H3016xx group, and
                    ' the values list below also skips a 3-6 block.
                    SqlSt += " ,H301001"
                    SqlSt += " ,H301002"
                    SqlSt += " ,H301003"
                    SqlSt += " ,H301004"
                    SqlSt += " ,H301005"
                    SqlSt += " ,H301006"
                    SqlSt += " ,H301007"
                    SqlSt += " ,H301008"
                    SqlSt += " ,H301009"
                    SqlSt += " ,H301010"
                    SqlSt += " ,H301011"
                    SqlSt += " ,H301012"
                    SqlSt += " ,H301013"
                    SqlSt += " ,H301014"
                    SqlSt += " ,H301015"


                    ' This is the H3011xx group. It receives the first block of zeros in the
                    ' values list.
                    SqlSt += " ,H301101"
                    SqlSt += " ,H301102"
                    SqlSt += " ,H301103"
                    SqlSt += " ,H301104"
                    SqlSt += " ,H301105"
                    SqlSt += " ,H301106"
                    SqlSt += " ,H301107"
                    SqlSt += " ,H301108"
                    SqlSt += " ,H301109"
                    SqlSt += " ,H301110"
                    SqlSt += " ,H301111"
                    SqlSt += " ,H301112"
                    SqlSt += " ,H301113"
                    SqlSt += " ,H301114"
                    SqlSt += " ,H301115"


                    SqlSt += " ,H301201"
                    SqlSt += " ,H301202"
                    SqlSt += " ,H301203"
                    SqlSt += " ,H301204"
                    SqlSt += " ,H301205"
                    SqlSt += " ,H301206"
                    SqlSt += " ,H301207"
                    SqlSt += " ,H301208"
                    SqlSt += " ,H301209"
                    SqlSt += " ,H301210"
                    SqlSt += " ,H301211"
                    SqlSt += " ,H301212"
                    SqlSt += " ,H301213"
                    SqlSt += " ,H301214"
                    SqlSt += " ,H301215"


                    SqlSt += " ,H301301"
                    SqlSt += " ,H301302"
                    SqlSt += " ,H301303"
                    SqlSt += " ,H301304"
                    SqlSt += " ,H301305"
                    SqlSt += " ,H301306"
                    SqlSt += " ,H301307"
                    SqlSt += " ,H301308"
                    SqlSt += " ,H301309"
                    SqlSt += " ,H301310"
                    SqlSt += " ,H301311"
                    SqlSt += " ,H301312"
                    SqlSt += " ,H301313"
                    SqlSt += " ,H301314"
                    SqlSt += " ,H301315"

                    ' The H3014xx group lines up with the block of values labelled 3-4.
                    SqlSt += " ,H301401"
                    SqlSt += " ,H301402"
                    SqlSt += " ,H301403"
                    SqlSt += " ,H301404"
                    SqlSt += " ,H301405"
                    SqlSt += " ,H301406"
                    SqlSt += " ,H301407"
                    SqlSt += " ,H301408"
                    SqlSt += " ,H301409"
                    SqlSt += " ,H301410"
                    SqlSt += " ,H301411"
                    SqlSt += " ,H301412"
                    SqlSt += " ,H301413"
                    SqlSt += " ,H301414"
                    SqlSt += " ,H301415"

                    SqlSt += " ,H301501"
                    SqlSt += " ,H301502"
                    SqlSt += " ,H301503"
                    SqlSt += " ,H301504"
                    SqlSt += " ,H301505"
                    SqlSt += " ,H301506"
                    SqlSt += " ,H301507"
                    SqlSt += " ,H301508"
                    SqlSt += " ,H301509"
                    SqlSt += " ,H301510"
                    SqlSt += " ,H301511"
                    SqlSt += " ,H301512"
                    SqlSt += " ,H301513"
                    SqlSt += " ,H301514"
                    SqlSt += " ,H301515"

                    ' After H3015xx the list jumps to H3017xx. Adding a group here also needs a
                    ' matching block of fifteen values, placed at the same position in the values
                    ' list.
                    SqlSt += " ,H301701"
                    SqlSt += " ,H301702"
                    SqlSt += " ,H301703"
                    SqlSt += " ,H301704"
                    SqlSt += " ,H301705"
                    SqlSt += " ,H301706"
                    SqlSt += " ,H301707"
                    SqlSt += " ,H301708"
                    SqlSt += " ,H301709"
                    SqlSt += " ,H301710"
                    SqlSt += " ,H301711"
                    SqlSt += " ,H301712"
                    SqlSt += " ,H301713"
                    SqlSt += " ,H301714"
                    SqlSt += " ,H301715"

                    SqlSt += " ,H301801"
                    SqlSt += " ,H301802"
                    SqlSt += " ,H301803"
                    SqlSt += " ,H301804"
                    SqlSt += " ,H301805"
                    SqlSt += " ,H301806"
                    SqlSt += " ,H301807"
                    SqlSt += " ,H301808"
                    SqlSt += " ,H301809"
                    SqlSt += " ,H301810"
                    SqlSt += " ,H301811"
                    SqlSt += " ,H301812"
                    SqlSt += " ,H301813"
                    SqlSt += " ,H301814"
                    SqlSt += " ,H301815"

                    SqlSt += " ,H301901"
                    SqlSt += " ,H301902"
                    SqlSt += " ,H301903"
                    SqlSt += " ,H301904"
                    SqlSt += " ,H301905"
                    SqlSt += " ,H301906"
                    SqlSt += " ,H301907"
                    SqlSt += " ,H301908"
                    SqlSt += " ,H301909"
                    SqlSt += " ,H301910"
                    SqlSt += " ,H301911"
                    SqlSt += " ,H301912"
                    SqlSt += " ,H301913"
                    SqlSt += " ,H301914"
                    SqlSt += " ,H301915"
                    ' The column list closes at 138 names: 3 keys plus 9 groups of 15.
                    SqlSt += ")"
                    SqlSt += " values("
                    ' NENDO is wrapped in quotes as a string literal. The + works on the reader's
                    ' Object value through late binding, and the result is text.
                    SqlSt += " '" + cmd1("tb1_NENDO") + "'"
                    ' TCD and HCD are written unquoted, so they are inserted as numbers using the
                    ' text form that ToString gives for each value.
                    SqlSt += "," & cmd1("tb1_TCD").ToString
                    SqlSt += "," & cmd1("tb1_HCD").ToString

                    '３－０１
                    SqlSt += ",null"
                    ' The first group, H301001 to H301015, is given SQL null, while every later
                    ' group gets 0. Under standard SQL, SUM skips nulls and any null in an
                    ' arithmetic expression makes the whole result null, so later calculations
                    ' treat these columns differently from zero columns.
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null" '現物給付費

                    '３－１
                    SqlSt += ",0"
                    ' The fifteen zeros from here to the next block fill H301101 to H301115, in
                    ' order.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"

                    '３－２
                    SqlSt += ",0"
                    ' These fifteen zeros fill H301201 to H301215.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"

                    '３－３
                    SqlSt += ",0"
                    ' These fifteen zeros fill H301301 to H301315.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"

                    '３－４
                    SqlSt += ",0"
                    ' These fifteen zeros fill H301401 to H301415.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '入院時食事・生活療養費

                    '３－５

                    SqlSt += ",0"
                    ' These fifteen zeros fill H301501 to H301515. The next block in the values
                    ' list is labelled 3-7, matching the missing H3016xx columns.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '訪問看護療養費

                    '３－７

                    SqlSt += ",0"
                    ' These fifteen zeros fill H301701 to H301715.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '移送費

                    '３－８

                    SqlSt += ",0"
                    ' These fifteen zeros fill H301801 to H301815.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '療養費

                    '３－９

                    SqlSt += ",0"
                    ' These fifteen zeros fill H301901 to H301915, the last group in the column
                    ' list.
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '高額療養費

                    ' The values total 3 keys, 15 nulls and 8 × 15 zeros, which is 138 and matches
                    ' the 138 columns. Adding or removing one value without its column makes the
                    ' insert fail.
                    SqlSt += ");"
                    ' Each insert is executed on its own. If a later one fails, nothing in this
                    ' method removes the rows already written to HENYFINP32.
                    db.ExecuteSql(SqlSt, -1)

                Loop

            End If
            ' This line is reached only after the delete, the select and every insert have
            ' succeeded, or when the select returned no rows.
            rtn = True

        Catch ex As Exception
            ' The method name is prefixed to the message so that a caller running both methods can
            ' tell which one failed. The original exception is kept as the inner exception.
            Throw New Exception("H082FS3 " & ex.Message, ex)
        Finally
            ' cmd1 is still Nothing if the delete or the select itself failed. The check lets this
            ' block run on every path without a null reference error.
            If cmd1 IsNot Nothing Then cmd1.Dispose()
        End Try

        ' Because every failure throws, the value returned here is True whenever this line is
        ' reached.
        Return rtn

    End Function

    '**********************************************************
    ' * 機能      : 集計処理（電算処理分）
    ' * 入力      : 選択した集計単位
    ' * 出力      : なし
    ' * 戻り値    : True（正常終了）
    ' * 備考      : 新規作成
    '**********************************************************
    Public Function H082FS4(ByVal g選択 As Integer, Optional ByVal pTable As String = "HENY09F21") As Boolean

        ' H082FS4 follows the same steps as H082FS3, using the same key query and filters. It
        ' differs only in writing to HENYFINP42 with H401 columns, so a change to the selection
        ' rules belongs in both methods.
        Dim cmd1 As System.Data.Odbc.OdbcDataReader = Nothing

        ' As in H082FS3, this stays False only on paths that end in an exception. Those paths
        ' never return a value.
        Dim rtn As Boolean = False          '戻り値

        'データ取得

        Dim SqlSt As String = ""
        ' Every row of HENYFINP42 is removed, whatever its NENDO or TCD. HENYFINP32 is left
        ' untouched.
        Dim DelSt As String = "delete from HENYFINP42;"

        SqlSt = "select "
        SqlSt += " tb1.NENDO as tb1_NENDO"
        SqlSt += ",tb1.TCD as tb1_TCD"
        SqlSt += ",tb1.HCD as tb1_HCD"
        ' The table name comes from pTable. The alias tb1 must remain, because the subquery
        ' against 保険者マスタ uses it.
        SqlSt += " from " & pTable & " as tb1"

        ' The filter works the same way as in H082FS3. With g選択 = 1, an HCD of 900 is still
        ' dropped even if its SEL is 1, because only 1 to 887 passes the between test; SQL reads
        ' the literal 001 as the number 1. Only rows with DIV = 1 count.
        SqlSt += "  where " & _
                "tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "'" & " " & _
                " and " & _
                " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & _
                " and " & _
                " (" & _
                "(tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and " & _
                "  " & g選択.ToString & " = 0" & _
                ")" & _
                " or ( " & _
                "(select " & _
                "SEL" & _
                " from 保険者マスタ where " & _
                " TCD = tb1.TCD " & _
                " and " & _
                " HCD = tb1.HCD) " & _
                " = 1  and " & _
                "  " & g選択.ToString & "= 1" & _
                ")" & _
                ")" & _
                "  and " & _
                " tb1.HCD between 001 and 887 " & _
                " and " & _
                " tb1.DIV = 1"

        Try

            ' The delete runs first. An empty key set therefore leaves HENYFINP42 empty, and the
            ' method still returns True.
            db.ExecuteSql(DelSt, -1)

            ' The reader is kept open while the inserts run. Disposal happens only in the Finally
            ' block.
            cmd1 = db.ExecuteSql2(SqlSt, -1)

            If cmd1.HasRows Then

                ' Each source key yields exactly one output row, with the same duplicate behaviour
                ' as H082FS3.
                Do While (cmd1.Read())

                    ' The variable that held the select text is reused to build each insert. The
                    ' reader has already been opened, so the select text is no longer needed.
                    SqlSt = "insert into HENYFINP42("
                    SqlSt += "  NENDO"
                    SqlSt += " ,TCD"
                    SqlSt += " ,HCD"
                    ' The groups follow the same pattern as the H301 columns: digits 0 to 5, then
                    ' 7 to 9, with no H4016xx group, and fifteen columns in each group.
                    SqlSt += " ,H401001"
                    SqlSt += " ,H401002"
                    SqlSt += " ,H401003"
                    SqlSt += " ,H401004"
                    SqlSt += " ,H401005"
                    SqlSt += " ,H401006"
                    SqlSt += " ,H401007"
                    SqlSt += " ,H401008"
                    SqlSt += " ,H401009"
                    SqlSt += " ,H401010"
                    SqlSt += " ,H401011"
                    SqlSt += " ,H401012"
                    SqlSt += " ,H401013"
                    SqlSt += " ,H401014"
                    SqlSt += " ,H401015"


                    SqlSt += " ,H401101"
                    SqlSt += " ,H401102"
                    SqlSt += " ,H401103"
                    SqlSt += " ,H401104"
                    SqlSt += " ,H401105"
                    SqlSt += " ,H401106"
                    SqlSt += " ,H401107"
                    SqlSt += " ,H401108"
                    SqlSt += " ,H401109"
                    SqlSt += " ,H401110"
                    SqlSt += " ,H401111"
                    SqlSt += " ,H401112"
                    SqlSt += " ,H401113"
                    SqlSt += " ,H401114"
                    SqlSt += " ,H401115"


                    SqlSt += " ,H401201"
                    SqlSt += " ,H401202"
                    SqlSt += " ,H401203"
                    SqlSt += " ,H401204"
                    SqlSt += " ,H401205"
                    SqlSt += " ,H401206"
                    SqlSt += " ,H401207"
                    SqlSt += " ,H401208"
                    SqlSt += " ,H401209"
                    SqlSt += " ,H401210"
                    SqlSt += " ,H401211"
                    SqlSt += " ,H401212"
                    SqlSt += " ,H401213"
                    SqlSt += " ,H401214"
                    SqlSt += " ,H401215"


                    SqlSt += " ,H401301"
                    SqlSt += " ,H401302"
                    SqlSt += " ,H401303"
                    SqlSt += " ,H401304"
                    SqlSt += " ,H401305"
                    SqlSt += " ,H401306"
                    SqlSt += " ,H401307"
                    SqlSt += " ,H401308"
                    SqlSt += " ,H401309"
                    SqlSt += " ,H401310"
                    SqlSt += " ,H401311"
                    SqlSt += " ,H401312"
                    SqlSt += " ,H401313"
                    SqlSt += " ,H401314"
                    SqlSt += " ,H401315"

                    SqlSt += " ,H401401"
                    SqlSt += " ,H401402"
                    SqlSt += " ,H401403"
                    SqlSt += " ,H401404"
                    SqlSt += " ,H401405"
                    SqlSt += " ,H401406"
                    SqlSt += " ,H401407"
                    SqlSt += " ,H401408"
                    SqlSt += " ,H401409"
                    SqlSt += " ,H401410"
                    SqlSt += " ,H401411"
                    SqlSt += " ,H401412"
                    SqlSt += " ,H401413"
                    SqlSt += " ,H401414"
                    SqlSt += " ,H401415"

                    SqlSt += " ,H401501"
                    SqlSt += " ,H401502"
                    SqlSt += " ,H401503"
                    SqlSt += " ,H401504"
                    SqlSt += " ,H401505"
                    SqlSt += " ,H401506"
                    SqlSt += " ,H401507"
                    SqlSt += " ,H401508"
                    SqlSt += " ,H401509"
                    SqlSt += " ,H401510"
                    SqlSt += " ,H401511"
                    SqlSt += " ,H401512"
                    SqlSt += " ,H401513"
                    SqlSt += " ,H401514"
                    SqlSt += " ,H401515"

                    ' The jump from H4015xx to H4017xx matches the values list going from 4-5 to
                    ' 4-7. Any new group needs a matching block of fifteen values.
                    SqlSt += " ,H401701"
                    SqlSt += " ,H401702"
                    SqlSt += " ,H401703"
                    SqlSt += " ,H401704"
                    SqlSt += " ,H401705"
                    SqlSt += " ,H401706"
                    SqlSt += " ,H401707"
                    SqlSt += " ,H401708"
                    SqlSt += " ,H401709"
                    SqlSt += " ,H401710"
                    SqlSt += " ,H401711"
                    SqlSt += " ,H401712"
                    SqlSt += " ,H401713"
                    SqlSt += " ,H401714"
                    SqlSt += " ,H401715"

                    SqlSt += " ,H401801"
                    SqlSt += " ,H401802"
                    SqlSt += " ,H401803"
                    SqlSt += " ,H401804"
                    SqlSt += " ,H401805"
                    SqlSt += " ,H401806"
                    SqlSt += " ,H401807"
                    SqlSt += " ,H401808"
                    SqlSt += " ,H401809"
                    SqlSt += " ,H401810"
                    SqlSt += " ,H401811"
                    SqlSt += " ,H401812"
                    SqlSt += " ,H401813"
                    SqlSt += " ,H401814"
                    SqlSt += " ,H401815"

                    SqlSt += " ,H401901"
                    SqlSt += " ,H401902"
                    SqlSt += " ,H401903"
                    SqlSt += " ,H401904"
                    SqlSt += " ,H401905"
                    SqlSt += " ,H401906"
                    SqlSt += " ,H401907"
                    SqlSt += " ,H401908"
                    SqlSt += " ,H401909"
                    SqlSt += " ,H401910"
                    SqlSt += " ,H401911"
                    SqlSt += " ,H401912"
                    SqlSt += " ,H401913"
                    SqlSt += " ,H401914"
                    SqlSt += " ,H401915"

                    ' The list closes at 138 columns: 3 keys plus 9 groups of 15.
                    SqlSt += ")"
                    SqlSt += " values("
                    ' NENDO is quoted as text, while TCD and HCD below are inserted as unquoted
                    ' numbers.
                    SqlSt += " '" + cmd1("tb1_NENDO") + "'"
                    SqlSt += "," & cmd1("tb1_TCD").ToString
                    SqlSt += "," & cmd1("tb1_HCD").ToString

                    '４－入院外

                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null"
                    SqlSt += ",null" '現物給付費

                    '４－１
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '療養費

                    '４－２
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '入院時食事・生活療養費

                    '４－３
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '訪問看護療養費

                    '４－４
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '移送費

                    '４－５
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '特定療養費

                    '４－７
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '食事一般

                    '４－８
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '食事長期

                    '４－９
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0"
                    SqlSt += ",0" '生活療養費

                    ' The values total 3 + 15 + 120 = 138, matching the column list position by
                    ' position.
                    SqlSt += ");"
                    ' Each insert runs separately. A failure partway through leaves the earlier
                    ' rows in HENYFINP42, and the exception is passed on to the caller.
                    db.ExecuteSql(SqlSt, -1)

                Loop


            End If
            rtn = True

        Catch ex As Exception
            ' The message is prefixed with H082FS4, so it can be told apart from a failure in
            ' H082FS3. The original exception is kept as the inner exception.
            Throw New Exception("H082FS4 " & ex.Message, ex)
        Finally
            ' This covers the case where the delete or select failed before cmd1 was assigned.
            If cmd1 IsNot Nothing Then cmd1.Dispose()
        End Try

        Return rtn

    End Function


#End Region


End Class
