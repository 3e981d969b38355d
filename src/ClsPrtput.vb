' Fills the tables HENYFINP12 and HENYFINP22 with one initial row for each HENY09F11 record that
' matches a year, a TCD and an HCD filter, by building SQL text and passing it to db. The code
' expects gdsn to be set before Open, the filter fields to be set before a fill method, and Open
' to have run before H081FS1 or H081FS2, with Close last. Both fill methods use the one db field
' that Open connects. Each one empties its target table, reads the matching keys and inserts a row
' per key whose first 15 data columns are null and whose other 150 are 0. Every method returns
' True on success and reports failure by throwing an exception whose message starts with the
' method name, with the original exception kept as the inner one.
Partial Public Class ClsPrtput

    ''' <summary>
    ''' TCD value that both fill methods require tb1.TCD to equal; it is written into the SQL as its
    ''' Integer text, so 13 becomes tb1.TCD =  13.
    ''' </summary>
    Public gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' HCD value matched only when the g選択 argument of a fill method is 0; with g選択 = 1 it is
    ''' ignored.
    ''' </summary>
    Public gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Public gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Year key compared with tb1.NENDO; it is concatenated into the SQL between quotes using
    ''' Visual Basic's default Date-to-String conversion, which depends on the current culture, so
    ''' that culture decides the exact text the database compares.
    ''' </summary>
    Public gﾈﾝﾄﾞ As Date
    Public gdiv As Integer
    ''' <summary>
    ''' Data source name passed to db.Connect2 by Open, which reads it at call time, so it has to be
    ''' set before Open.
    ''' </summary>
    Public gdsn As String
    Private gchkkey As String                    'チェック用キー
    Dim cm As New ClsCommon
    Dim db As New OdbcDbIf
    ''' <summary>
    ''' Set to True once Open succeeds and back to False once Close succeeds.
    ''' </summary>
    Private ConFlg As Boolean = False

    '接続オープン
    Public Function Open() As Boolean
        ' Starts as False, but the only way out without reaching True is the rethrown exception
        ' below, so callers see either True or an exception.
        Open = False
        Try
            ' ConFlg and the result change only after this call returns without throwing.
            db.Connect2(gdsn)
            ConFlg = True
            Open = True
        Catch e As Exception
            ' Adds an "Open " prefix and keeps the original as InnerException, so the caller can
            ' tell which step failed while the underlying message stays readable.
            Throw New Exception("Open " + e.Message, e)
        End Try
    End Function
    '接続クロース
    Public Function Close() As Boolean
        ' Same contract as Open: True on success, otherwise an exception.
        Close = False
        Try
            ' Disconnect runs before Dispose; if Disconnect throws, Dispose is skipped and ConFlg
            ' stays True.
            db.Disconnect()
            db.Dispose()
            ConFlg = False
            Close = True
        Catch e As Exception
            ' Adds a "Close " prefix and keeps the original exception as the inner one.
            Throw New Exception("Close " + e.Message, e)
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds HENYFINP12 in three steps. It deletes all of its rows, selects NENDO, TCD and HCD
    ''' from HENY09F11 for the year in gﾈﾝﾄﾞ and the TCD in gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, and inserts one row per
    ''' selected key. g選択 picks how HCD is chosen: 0 keeps only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1 keeps every HCD
    ''' whose 保険者マスタ row has SEL = 1, and any other value matches no row, which leaves the table
    ''' empty.
    ''' </summary>
    Public Function H081FS1(ByVal g選択 As Integer
                            ) As Boolean
        ' Reader over the selected keys; it stays Nothing until the select runs, so the Finally
        ' block disposes it only when it was actually created.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' True is set only after every insert has run; any failure throws instead, so False is
        ' never returned to the caller.
        H081FS1 = False
        Dim delText As String
        Dim cmdText As String

        ' Has no condition, so it removes rows from any earlier call, year or TCD, not just the
        ' ones about to be rewritten.
        delText = "delete from HENYFINP12;"

        ' Each column gets a tb1_ alias, and the insert loop reads the values back by those
        ' aliases, so renaming one here means changing the matching dr(...) lookup too.
        cmdText = "select "
        cmdText += " tb1.NENDO as tb1_NENDO"
        cmdText += ",tb1.TCD as tb1_TCD"
        cmdText += ",tb1.HCD as tb1_HCD"

        cmdText += " from HENY09F11 as tb1"

        ' Exactly one year is matched per call; rows of other years in HENY09F11 are never copied.
        cmdText += "  where tb1.NENDO = " + " '" & gﾈﾝﾄﾞ & "'" + " "
        cmdText += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' g選択 is written into the SQL as a literal on both sides, so the database evaluates the
        ' choice. With g選択 = 0 and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 5 the clause reads ((tb1.HCD = 5 and 0 = 0) or
        ' (... = 1 and 0= 1)), keeping only HCD 5. With g選択 = 1 the first half is false, and a row
        ' is kept only when the 保険者マスタ row with the same TCD and HCD has SEL = 1. A missing master
        ' row makes the subquery null and drops the row.
        cmdText += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & g選択.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & g選択.ToString() & "= 1)) "
        ' The leading zeros do not change the numeric literals, so HCD is limited to 1 through 887
        ' inclusive whatever g選択 chooses; for example, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 900 with g選択 = 0 selects
        ' nothing.
        cmdText += " and  tb1.HCD between 001 and 887 "
        ' Only rows whose DIV is 1 are copied.
        cmdText += " and  tb1.DIV = 1"
        ' The delete is issued before the select inside the same Try. If the delete fails, nothing
        ' is read or inserted. If a later step fails, the delete has already been issued.
        Try
            'SQL実行
            db.ExecuteSql(delText, -1)

            'SQL実行
            dr = db.ExecuteSql2(cmdText, -1)

            ' An empty result skips the loop, so the method still returns True with HENYFINP12
            ' left empty.
            If dr.HasRows Then
                ' Each Read moves to the next selected key; the inserts are issued through the
                ' same db object while dr is still open, one statement per key.
                While (dr.Read)

                    ' cmdText is reused: once dr holds the results the select text is no longer
                    ' needed, so the string is rebuilt from scratch for every row.
                    cmdText = "insert into HENYFINP12("
                    cmdText += "  NENDO"
                    cmdText += " ,TCD"
                    cmdText += " ,HCD"
                    ' The column list runs H101001 to H101015, then nine blocks H1011xx through
                    ' H1019xx of 15 columns each, then H116101 to H116115, 165 data columns in
                    ' all; the values list below must keep the same order and count.
                    cmdText += " ,H101001"
                    cmdText += " ,H101002"
                    cmdText += " ,H101003"
                    cmdText += " ,H101004"
                    cmdText += " ,H101005"
                    cmdText += " ,H101006"
                    cmdText += " ,H101007"
                    cmdText += " ,H101008"
                    cmdText += " ,H101009"
                    cmdText += " ,H101010"
                    cmdText += " ,H101011"
                    cmdText += " ,H101012"
                    cmdText += " ,H101013"
                    cmdText += " ,H101014"
                    cmdText += " ,H101015"
                    cmdText += " ,H101101"
                    cmdText += " ,H101102"
                    cmdText += " ,H101103"
                    cmdText += " ,H101104"
                    cmdText += " ,H101105"
                    cmdText += " ,H101106"
                    cmdText += " ,H101107"
                    cmdText += " ,H101108"
                    cmdText += " ,H101109"
                    cmdText += " ,H101110"
                    cmdText += " ,H101111"
                    cmdText += " ,H101112"
                    cmdText += " ,H101113"
                    cmdText += " ,H101114"
                    cmdText += " ,H101115"
                    cmdText += " ,H101201"
                    cmdText += " ,H101202"
                    cmdText += " ,H101203"
                    cmdText += " ,H101204"
                    cmdText += " ,H101205"
                    cmdText += " ,H101206"
                    cmdText += " ,H101207"
                    cmdText += " ,H101208"
                    cmdText += " ,H101209"
                    cmdText += " ,H101210"
                    cmdText += " ,H101211"
                    cmdText += " ,H101212"
                    cmdText += " ,H101213"
                    cmdText += " ,H101214"
                    cmdText += " ,H101215"
                    cmdText += " ,H101301"
                    cmdText += " ,H101302"
                    cmdText += " ,H101303"
                    cmdText += " ,H101304"
                    cmdText += " ,H101305"
                    cmdText += " ,H101306"
                    cmdText += " ,H101307"
                    cmdText += " ,H101308"
                    cmdText += " ,H101309"
                    cmdText += " ,H101310"
                    cmdText += " ,H101311"
                    cmdText += " ,H101312"
                    cmdText += " ,H101313"
                    cmdText += " ,H101314"
                    cmdText += " ,H101315"
                    cmdText += " ,H101401"
                    cmdText += " ,H101402"
                    cmdText += " ,H101403"
                    cmdText += " ,H101404"
                    cmdText += " ,H101405"
                    cmdText += " ,H101406"
                    cmdText += " ,H101407"
                    cmdText += " ,H101408"
                    cmdText += " ,H101409"
                    cmdText += " ,H101410"
                    cmdText += " ,H101411"
                    cmdText += " ,H101412"
                    cmdText += " ,H101413"
                    cmdText += " ,H101414"
                    cmdText += " ,H101415"
                    cmdText += " ,H101501"
                    cmdText += " ,H101502"
                    cmdText += " ,H101503"
                    cmdText += " ,H101504"
                    cmdText += " ,H101505"
                    cmdText += " ,H101506"
                    cmdText += " ,H101507"
                    cmdText += " ,H101508"
                    cmdText += " ,H101509"
                    cmdText += " ,H101510"
                    cmdText += " ,H101511"
                    cmdText += " ,H101512"
                    cmdText += " ,H101513"
                    cmdText += " ,H101514"
                    cmdText += " ,H101515"
                    cmdText += " ,H101601"
                    cmdText += " ,H101602"
                    cmdText += " ,H101603"
                    cmdText += " ,H101604"
                    cmdText += " ,H101605"
                    cmdText += " ,H101606"
                    cmdText += " ,H101607"
                    cmdText += " ,H101608"
                    cmdText += " ,H101609"
                    cmdText += " ,H101610"
                    cmdText += " ,H101611"
                    cmdText += " ,H101612"
                    cmdText += " ,H101613"
                    cmdText += " ,H101614"
                    cmdText += " ,H101615"
                    cmdText += " ,H101701"
                    cmdText += " ,H101702"
                    cmdText += " ,H101703"
                    cmdText += " ,H101704"
                    cmdText += " ,H101705"
                    cmdText += " ,H101706"
                    cmdText += " ,H101707"
                    cmdText += " ,H101708"
                    cmdText += " ,H101709"
                    cmdText += " ,H101710"
                    cmdText += " ,H101711"
                    cmdText += " ,H101712"
                    cmdText += " ,H101713"
                    cmdText += " ,H101714"
                    cmdText += " ,H101715"
                    cmdText += " ,H101801"
                    cmdText += " ,H101802"
                    cmdText += " ,H101803"
                    cmdText += " ,H101804"
                    cmdText += " ,H101805"
                    cmdText += " ,H101806"
                    cmdText += " ,H101807"
                    cmdText += " ,H101808"
                    cmdText += " ,H101809"
                    cmdText += " ,H101810"
                    cmdText += " ,H101811"
                    cmdText += " ,H101812"
                    cmdText += " ,H101813"
                    cmdText += " ,H101814"
                    cmdText += " ,H101815"
                    cmdText += " ,H101901"
                    cmdText += " ,H101902"
                    cmdText += " ,H101903"
                    cmdText += " ,H101904"
                    cmdText += " ,H101905"
                    cmdText += " ,H101906"
                    cmdText += " ,H101907"
                    cmdText += " ,H101908"
                    cmdText += " ,H101909"
                    cmdText += " ,H101910"
                    cmdText += " ,H101911"
                    cmdText += " ,H101912"
                    cmdText += " ,H101913"
                    cmdText += " ,H101914"
                    cmdText += " ,H101915"
                    ' This is the last block of 15 columns, and it takes the last 15 of the zero
                    ' values below.
                    cmdText += " ,H116101"
                    cmdText += " ,H116102"
                    cmdText += " ,H116103"
                    cmdText += " ,H116104"
                    cmdText += " ,H116105"
                    cmdText += " ,H116106"
                    cmdText += " ,H116107"
                    cmdText += " ,H116108"
                    cmdText += " ,H116109"
                    cmdText += " ,H116110"
                    cmdText += " ,H116111"
                    cmdText += " ,H116112"
                    cmdText += " ,H116113"
                    cmdText += " ,H116114"
                    cmdText += " ,H116115"

                    cmdText += ")"

                    cmdText += " values("
                    ' The year is read back from the selected row rather than from gﾈﾝﾄﾞ and
                    ' wrapped in quotes again, so each inserted NENDO is the stored value of the
                    ' matched row.
                    cmdText += " '" + dr("tb1_NENDO") + "'"
                    ' TCD and HCD are written unquoted as their ToString text, so the source row's
                    ' HCD, within 1 to 887 because of the filter, is copied as it is.
                    cmdText += "," & dr("tb1_TCD").ToString()
                    cmdText += "," & dr("tb1_HCD").ToString()
                    ' These 15 nulls line up with H101001 to H101015, the only data columns
                    ' inserted as null.
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    ' From here on, 150 zeros fill H101101 through H116115 in order; the first
                    ' zero goes to H101101 and the last to H116115.
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    ' Closes the values list; 3 keys plus 165 values must equal the 168 names in
                    ' the column list, otherwise the database rejects the insert.
                    cmdText += ");"

                    ' Each key gets its own statement, so n selected keys produce n inserts; the
                    ' code does not filter out a key that the select returns twice.
                    db.ExecuteSql(cmdText, -1)
                End While
            End If

            ' Reached only when the delete, the select and every insert completed without an
            ' exception.
            H081FS1 = True
        Catch e As Exception
            ' The "H081FS1 " prefix names the failing method; the original exception stays as
            ' InnerException.
            Throw New Exception("H081FS1 " + e.Message, e)
        Finally
            ' Disposes the reader on success and on failure; dr is still Nothing when the delete
            ' or the select threw, hence the check.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Same steps as H081FS1 with the identical HENY09F11 filter, but it empties and fills
    ''' HENYFINP22, whose columns use the H2 prefix instead of H1. Running both methods with the
    ''' same field values and g選択 therefore gives the two tables the same set of NENDO, TCD and HCD
    ''' keys.
    ''' </summary>
    Public Function H081FS2(ByVal g選択 As Integer
                            ) As Boolean
        ' Created by the select below and disposed in Finally; it stays Nothing if the delete
        ' throws.
        Dim dr As Odbc.OdbcDataReader = Nothing
        ' Stays False only until the end of the Try; callers see True or an exception.
        H081FS2 = False
        Dim delText As String
        Dim cmdText As String

        ' Clears all of HENYFINP22, whatever the year or TCD, before any row is selected.
        delText = "delete from HENYFINP22;"

        ' Built the same way as in H081FS1; a change to the filter there has to be mirrored here
        ' for the two tables to keep matching keys.
        cmdText = "select "
        cmdText += " tb1.NENDO as tb1_NENDO"
        cmdText += ",tb1.TCD as tb1_TCD"
        cmdText += ",tb1.HCD as tb1_HCD"

        cmdText += " from HENY09F11 as tb1"

        ' Year filter from gﾈﾝﾄﾞ, converted to text as described for that field.
        cmdText += "  where tb1.NENDO = " + " '" & gﾈﾝﾄﾞ & "'" + " "
        cmdText += " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " "
        ' g選択 behaves as in H081FS1: 0 keeps only gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and 1 keeps HCDs marked SEL = 1 in
        ' 保険者マスタ. Any other number, say 2, makes both halves false, so nothing is selected.
        cmdText += " and  ((tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & "  and   " & g選択.ToString() & " = 0) or ( (select SEL from 保険者マスタ where  TCD = tb1.TCD  and  HCD = tb1.HCD)  = 1  and   " & g選択.ToString() & "= 1)) "
        ' Limits HCD to 1 through 887 inclusive, and only rows whose DIV is 1 pass the next line.
        cmdText += " and  tb1.HCD between 001 and 887 "
        cmdText += " and  tb1.DIV = 1"
        ' Here too the delete comes before the select, so a failure in the select comes after the
        ' delete has already been issued.
        Try
            'SQL実行
            db.ExecuteSql(delText, -1)

            'SQL実行
            dr = db.ExecuteSql2(cmdText, -1)

            ' With no matching keys there are no inserts, and the result is still True.
            If dr.HasRows Then
                While (dr.Read)

                    ' Rebuilt for each key read from dr.
                    cmdText = "insert into HENYFINP22("
                    cmdText += "  NENDO"
                    cmdText += " ,TCD"
                    cmdText += " ,HCD"
                    ' Same 168-column layout as HENYFINP12 but with H2 names: H201001 to H201015,
                    ' the nine 15-column blocks H2011xx to H2019xx, then H216101 to H216115.
                    cmdText += " ,H201001"
                    cmdText += " ,H201002"
                    cmdText += " ,H201003"
                    cmdText += " ,H201004"
                    cmdText += " ,H201005"
                    cmdText += " ,H201006"
                    cmdText += " ,H201007"
                    cmdText += " ,H201008"
                    cmdText += " ,H201009"
                    cmdText += " ,H201010"
                    cmdText += " ,H201011"
                    cmdText += " ,H201012"
                    cmdText += " ,H201013"
                    cmdText += " ,H201014"
                    cmdText += " ,H201015"
                    cmdText += " ,H201101"
                    cmdText += " ,H201102"
                    cmdText += " ,H201103"
                    cmdText += " ,H201104"
                    cmdText += " ,H201105"
                    cmdText += " ,H201106"
                    cmdText += " ,H201107"
                    cmdText += " ,H201108"
                    cmdText += " ,H201109"
                    cmdText += " ,H201110"
                    cmdText += " ,H201111"
                    cmdText += " ,H201112"
                    cmdText += " ,H201113"
                    cmdText += " ,H201114"
                    cmdText += " ,H201115"
                    cmdText += " ,H201201"
                    cmdText += " ,H201202"
                    cmdText += " ,H201203"
                    cmdText += " ,H201204"
                    cmdText += " ,H201205"
                    cmdText += " ,H201206"
                    cmdText += " ,H201207"
                    cmdText += " ,H201208"
                    cmdText += " ,H201209"
                    cmdText += " ,H201210"
                    cmdText += " ,H201211"
                    cmdText += " ,H201212"
                    cmdText += " ,H201213"
                    cmdText += " ,H201214"
                    cmdText += " ,H201215"
                    cmdText += " ,H201301"
                    cmdText += " ,H201302"
                    cmdText += " ,H201303"
                    cmdText += " ,H201304"
                    cmdText += " ,H201305"
                    cmdText += " ,H201306"
                    cmdText += " ,H201307"
                    cmdText += " ,H201308"
                    cmdText += " ,H201309"
                    cmdText += " ,H201310"
                    cmdText += " ,H201311"
                    cmdText += " ,H201312"
                    cmdText += " ,H201313"
                    cmdText += " ,H201314"
                    cmdText += " ,H201315"
                    cmdText += " ,H201401"
                    cmdText += " ,H201402"
                    cmdText += " ,H201403"
                    cmdText += " ,H201404"
                    cmdText += " ,H201405"
                    cmdText += " ,H201406"
                    cmdText += " ,H201407"
                    cmdText += " ,H201408"
                    cmdText += " ,H201409"
                    cmdText += " ,H201410"
                    cmdText += " ,H201411"
                    cmdText += " ,H201412"
                    cmdText += " ,H201413"
                    cmdText += " ,H201414"
                    cmdText += " ,H201415"
                    cmdText += " ,H201501"
                    cmdText += " ,H201502"
                    cmdText += " ,H201503"
                    cmdText += " ,H201504"
                    cmdText += " ,H201505"
                    cmdText += " ,H201506"
                    cmdText += " ,H201507"
                    cmdText += " ,H201508"
                    cmdText += " ,H201509"
                    cmdText += " ,H201510"
                    cmdText += " ,H201511"
                    cmdText += " ,H201512"
                    cmdText += " ,H201513"
                    cmdText += " ,H201514"
                    cmdText += " ,H201515"
                    cmdText += " ,H201601"
                    cmdText += " ,H201602"
                    cmdText += " ,H201603"
                    cmdText += " ,H201604"
                    cmdText += " ,H201605"
                    cmdText += " ,H201606"
                    cmdText += " ,H201607"
                    cmdText += " ,H201608"
                    cmdText += " ,H201609"
                    cmdText += " ,H201610"
                    cmdText += " ,H201611"
                    cmdText += " ,H201612"
                    cmdText += " ,H201613"
                    cmdText += " ,H201614"
                    cmdText += " ,H201615"
                    cmdText += " ,H201701"
                    cmdText += " ,H201702"
                    cmdText += " ,H201703"
                    cmdText += " ,H201704"
                    cmdText += " ,H201705"
                    cmdText += " ,H201706"
                    cmdText += " ,H201707"
                    cmdText += " ,H201708"
                    cmdText += " ,H201709"
                    cmdText += " ,H201710"
                    cmdText += " ,H201711"
                    cmdText += " ,H201712"
                    cmdText += " ,H201713"
                    cmdText += " ,H201714"
                    cmdText += " ,H201715"
                    cmdText += " ,H201801"
                    cmdText += " ,H201802"
                    cmdText += " ,H201803"
                    cmdText += " ,H201804"
                    cmdText += " ,H201805"
                    cmdText += " ,H201806"
                    cmdText += " ,H201807"
                    cmdText += " ,H201808"
                    cmdText += " ,H201809"
                    cmdText += " ,H201810"
                    cmdText += " ,H201811"
                    cmdText += " ,H201812"
                    cmdText += " ,H201813"
                    cmdText += " ,H201814"
                    cmdText += " ,H201815"
                    cmdText += " ,H201901"
                    cmdText += " ,H201902"
                    cmdText += " ,H201903"
                    cmdText += " ,H201904"
                    cmdText += " ,H201905"
                    cmdText += " ,H201906"
                    cmdText += " ,H201907"
                    cmdText += " ,H201908"
                    cmdText += " ,H201909"
                    cmdText += " ,H201910"
                    cmdText += " ,H201911"
                    cmdText += " ,H201912"
                    cmdText += " ,H201913"
                    cmdText += " ,H201914"
                    cmdText += " ,H201915"
                    cmdText += " ,H216101"
                    cmdText += " ,H216102"
                    cmdText += " ,H216103"
                    cmdText += " ,H216104"
                    cmdText += " ,H216105"
                    cmdText += " ,H216106"
                    cmdText += " ,H216107"
                    cmdText += " ,H216108"
                    cmdText += " ,H216109"
                    cmdText += " ,H216110"
                    cmdText += " ,H216111"
                    cmdText += " ,H216112"
                    cmdText += " ,H216113"
                    cmdText += " ,H216114"
                    cmdText += " ,H216115"

                    cmdText += ")"

                    cmdText += " values("
                    ' NENDO, TCD and HCD come from the current dr row and are formatted as in
                    ' H081FS1.
                    cmdText += " '" + dr("tb1_NENDO") + "'"
                    cmdText += "," & dr("tb1_TCD").ToString()
                    cmdText += "," & dr("tb1_HCD").ToString()
                    ' 15 nulls for H201001 to H201015.
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    cmdText += ",null"
                    ' 150 zeros for H201101 through H216115, in column-list order.
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    cmdText += ",0"
                    ' Closes the 168 values that match the 168 column names.
                    cmdText += ");"

                    ' One insert per selected key, issued while dr is still open.
                    db.ExecuteSql(cmdText, -1)
                End While
            End If

            ' Set only after every insert succeeded.
            H081FS2 = True
        Catch e As Exception
            ' Adds the "H081FS2 " prefix and keeps the original exception as the inner one.
            Throw New Exception("H081FS2 " + e.Message, e)
        Finally
            ' Releases the reader whether the method succeeded or threw.
            If dr IsNot Nothing Then dr.Dispose()
        End Try
    End Function

End Class
