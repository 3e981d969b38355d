' Creates, flags and time-stamps rows in the 状況F, 変更有無表, 状況WK and 状況県F tables through one shared
' OdbcDbIf connection, building every SQL statement by string concatenation. The HS and HAN
' methods select TCD/HCD pairs from 保険者マスタ with the same filter, then look up a row for each pair
' and insert or update it while the outer reader stays open. The HSK methods work on the 状況県F rows
' keyed by NENDO, TCD and DIV 'H'. Every public method except Close and the Exist overloads
' connects db itself and releases it in Finally, so calls run one after another rather than
' nested; HS画 calls HSKCL before opening its own connection. The Exist overloads run a probe query
' on an already-open connection and drive the flag calculations in HAN更新, HSK更 and HSKCK.
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.html.simpleparser

''' <summary>
''' Derives from System.Web.UI.Page, which supplies the Session collection that HS画 reads. All
''' database work goes through the db field below, except in the second Exist overload, which takes
''' its connection as a parameter.
''' </summary>
Public Class ClsHan
    Inherits System.Web.UI.Page

    Dim cm As New ClsCommon
    ''' <summary>
    ''' Shared connection wrapper for every method. Each public method except Close and the Exist
    ''' overloads calls Connect("kokuho") on it and disconnects or disposes it before returning. The
    ''' Exist overloads and the per-row statements inside the loops reuse whatever connection is
    ''' open at that moment.
    ''' </summary>
    Dim db As New OdbcDbIf

    ''' <summary>
    ''' Set to True after a successful Connect and back to False only by Close. HSK完, HSFD1 and
    ''' HTFD1 declare a local variable of the same name that shadows this field, so their connection
    ''' state never reaches it.
    ''' </summary>
    Dim ConFlg As Boolean = False
'　<<データベース接続>>
Public Function Open() As Boolean
    ' The False assignment is only the starting value. Any failure is rethrown with "Open "
    ' prefixed to the message, so whenever the call returns normally, it returns True.
    Open = False
    Try
        db.Connect("kokuho")
        ConFlg = True
        Open = True
    Catch ex As Exception
        Throw New Exception("Open " & ex.Message, ex)
    End Try
End Function

'　<<データベース切断>>
Public Function Close() As Boolean
    ' Disconnect runs before Dispose, and ConFlg is cleared only when both succeed. Failures are
    ' rethrown with "Close " prefixed, so a normal return always yields True.
    Close = False
    Try
        db.Disconnect()
        db.Dispose()
        ConFlg = False
        Close = True
    Catch ex As Exception
        Throw New Exception("Close " & ex.Message, ex)
    End Try
End Function
''' <summary>
''' Ensures each selected TCD/HCD pair has a 状況F row with DIV 'H' for gNENDO. Only NENDO, TCD, HCD
''' and DIV are supplied, so every other column takes its column default. Returns True once the loop
''' finishes. Errors are rethrown with "HS作" as the message and the cause as the inner exception.
''' </summary>
Public Function HS作(ByVal gNENDO As Date,
                     ByVal gTCD As Integer, ByVal gHCD As Integer, ByVal gSEL As Integer,
                     ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

    Dim HJ_reader As OdbcDataReader = Nothing
    Dim SJ_reader As OdbcDataReader = Nothing
    HS作 = False

    'Sql文設定
    Dim strSql As String
    ' This selection is shared by the five HS and HAN pair methods. gSEL = 0 picks the single HCD
    ' gHCD; any other gSEL picks every row with SEL = 1. Both cases are limited to gSHCD..gEHCD
    ' inclusive. Example: gSEL = 0, gHCD = 12, range 1 to 887 yields HCD 12 only. gHCD = 12 with
    ' range 20 to 30 yields no rows, and the method simply returns True.
    strSql = "Select"
    strSql &= " TCD"
    strSql &= ",HCD"
    strSql &= " From 保険者マスタ"
    strSql &= " Where TCD =" & gTCD
    If gSEL = 0 Then
        strSql &= " And HCD =" & gHCD
    Else
        strSql &= " And SEL =1"
    End If
    strSql &= " And HCD Between " & gSHCD & " And " & gEHCD
    strSql &= " Order By HCD"
    strSql &= ";"

    ' The outer reader HJ_reader remains open while the inner SELECT and INSERT run on the same db
    ' object. The loop therefore relies on that connection accepting further statements during an
    ' active read.
    Try
        db.Connect("kokuho")
        ConFlg = True
        'データセットの取得
        HJ_reader = db.ExecuteSql2(strSql, -1)
        Do Until HJ_reader.Read = False
            Dim strSQLs As String
            strSQLs = "Select"
            strSQLs &= " NENDO"
            strSQLs &= ",TCD"
            strSQLs &= ",HCD"
            strSQLs &= " From 状況F"
            ' gNENDO is a Date turned into text by VB string conversion. The literal follows the
            ' current culture's date format, and the time part is left out when it is midnight.
            ' The database has to parse that text back as the NENDO value.
            strSQLs &= " Where NENDO ='" & gNENDO & "'"
            strSQLs &= "   And TCD =" & HJ_reader("TCD")
            strSQLs &= "   And HCD =" & HJ_reader("HCD")
            strSQLs &= "   And DIV ='H'"
            strSQLs &= ";"
            SJ_reader = db.ExecuteSql2(strSQLs, -1)
            ' No existing row means the pair is new for this NENDO. SJ_reader is disposed at the
            ' end of every iteration, so at most one inner reader is open beside HJ_reader.
            If SJ_reader.HasRows = False Then     'データなしの場合
                Dim ins As String
                ins = "Insert Into 状況F ("
                ins &= " NENDO"
                ins &= ",TCD"
                ins &= ",HCD"
                ins &= ",DIV"
                ins &= ")"
                ins &= " SELECT "
                ins &= " '" & gNENDO & "'"
                ins &= ", " & HJ_reader("TCD")
                ins &= ", " & HJ_reader("HCD")
                ins &= ",'H'"
                ' The NOT EXISTS clause repeats the lookup inside the statement itself. A row that
                ' appears between the SELECT and this INSERT is not duplicated, and a second run
                ' over the same pairs leaves one row per pair.
                ins &= " WHERE NOT EXISTS(SELECT HCD FROM 状況F WHERE NENDO ='" & gNENDO & "' AND TCD = " & HJ_reader("TCD") & " And HCD = " & HJ_reader("HCD") & " And DIV ='H')"
                db.ExecuteSql(ins, -1)
            End If
            SJ_reader.Dispose()
        Loop
        ' Disconnect is reached only when the loop completes. The Dispose in Finally runs on both
        ' the success and the error path.
        db.Disconnect()
        HJ_reader.Dispose()
        HS作 = True
    Catch ex As Exception
        Throw New Exception("HS作", ex)
    Finally
        db.Dispose()
    End Try
End Function

''' <summary>
''' Same pattern as HS作, but for 変更有無表: inserts a row with NENDO, TCD and HCD for each selected pair
''' that has none. HAN更新 only updates pairs whose row exists here, so this must run before HAN更新 for
''' new pairs.
''' </summary>
Public Function HAN作成(ByVal gNENDO As Date,
                     ByVal gTCD As Integer, ByVal gHCD As Integer, ByVal gSEL As Integer,
                     ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

    Dim HJ_reader As OdbcDataReader = Nothing
    Dim SJ_reader As OdbcDataReader = Nothing
    HAN作成 = False

    'Sql文設定
    Dim strSql As String
    strSql = "Select"
    strSql &= " TCD"
    strSql &= ",HCD"
    strSql &= " From 保険者マスタ"
    strSql &= " Where TCD =" & gTCD
    If gSEL = 0 Then
        strSql &= " And HCD =" & gHCD
    Else
        strSql &= " And SEL =1"
    End If
    strSql &= " And HCD Between " & gSHCD & " And " & gEHCD
    strSql &= " Order By HCD"
    strSql &= ";"

    Try
        db.Connect("kokuho")
        ConFlg = True
        'データセットの取得
        HJ_reader = db.ExecuteSql2(strSql, -1)
        Do Until HJ_reader.Read = False
            Dim strSQLs As String
            strSQLs = "Select"
            strSQLs &= " NENDO"
            strSQLs &= ",TCD"
            strSQLs &= ",HCD"
            strSQLs &= " From 変更有無表"
            ' Unlike the 状況F lookups, this table has no DIV column in the key, so one row per
            ' NENDO/TCD/HCD is expected.
            strSQLs &= " Where NENDO ='" & gNENDO & "'"
            strSQLs &= "   And TCD =" & HJ_reader("TCD")
            strSQLs &= "   And HCD =" & HJ_reader("HCD")
            strSQLs &= ";"
            SJ_reader = db.ExecuteSql2(strSQLs, -1)
            If SJ_reader.HasRows = False Then     'データなしの場合
                Dim ins As String
                ins = "Insert Into 変更有無表 ("
                ins &= " NENDO"
                ins &= ",TCD"
                ins &= ",HCD"
                ins &= ")"
                ' A plain VALUES insert with no NOT EXISTS guard. Whether a duplicate is avoided
                ' depends only on the SELECT check just above.
                ins &= " Values("
                ins &= " '" & gNENDO & "'"
                ins &= ", " & HJ_reader("TCD")
                ins &= ", " & HJ_reader("HCD")
                ins &= ");"
                db.ExecuteSql(ins, -1)
            End If
            SJ_reader.Dispose()
        Loop
        db.Disconnect()
        HJ_reader.Dispose()
        HAN作成 = True
    Catch ex As Exception
        Throw New Exception("HAN作成", ex)
    Finally
        db.Dispose()
    End Try
End Function

''' <summary>
''' For each selected pair with a 変更有無表 row, probes a fixed list of tables for rows matching NENDO,
''' TCD and HCD. It sets to 1 the Fld slot tied to each table that has such a row, then writes
''' FLG01–FLG99 and their count into TOTAL. A pair without a 変更有無表 row is skipped, so it gets no
''' update until HAN作成 has created one.
''' </summary>
Public Function HAN更新(ByVal gNENDO As Date,
                     ByVal gTCD As Integer, ByVal gHCD As Integer, ByVal gSEL As Integer,
                     ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

    Dim HJ_reader As OdbcDataReader = Nothing
    Dim SJ_reader As OdbcDataReader = Nothing
    HAN更新 = False

    Dim cnt As Integer
    ' Fld has indices 0 to 99 because a VB array bound is inclusive; only 1 to 99 are used. It is
    ' declared once outside the loop, so the reset inside the loop is what keeps one pair's flags
    ' from carrying into the next.
    Dim Fld(99) As Integer
    Dim wStr As String

    'Sql文設定
    Dim strSql As String
    strSql = "Select"
    strSql &= " TCD"
    strSql &= ",HCD"
    strSql &= " From 保険者マスタ"
    strSql &= " Where TCD =" & gTCD
    If gSEL = 0 Then
        strSql &= " And HCD =" & gHCD
    Else
        strSql &= " And SEL =1"
    End If
    strSql &= " And HCD Between " & gSHCD & " And " & gEHCD
    strSql &= " Order By HCD"
    strSql &= ";"

    Try
        db.Connect("kokuho")
        ConFlg = True
        'データセットの取得
        HJ_reader = db.ExecuteSql2(strSql, -1)
        Do Until HJ_reader.Read = False
            ' KEI restarts at 0 for every outer row through its initializer. Each successful probe
            ' sets a different Fld slot and adds 1 to KEI, so TOTAL always equals the number of
            ' FLG columns written as 1.
            Dim KEI As Integer = 0
            Dim strSQLs As String
            strSQLs = "Select"
            strSQLs &= " NENDO"
            strSQLs &= ",TCD"
            strSQLs &= ",HCD"
            strSQLs &= " From 変更有無表"
            strSQLs &= " Where NENDO ='" & gNENDO & "'"
            strSQLs &= "   And TCD =" & HJ_reader("TCD")
            strSQLs &= "   And HCD =" & HJ_reader("HCD")
            strSQLs &= ";"
            SJ_reader = db.ExecuteSql2(strSQLs, -1)
            If SJ_reader.HasRows = True Then
                ' Clears all 99 slots before probing. Slots that no probe below assigns, such as
                ' 5, 11, 12, 18 and 19, are therefore always written as 0.
                For cnt = 1 To 99
                    Fld(cnt) = 0
                Next
                ' Each probe calls Exist with pKbn 1 on the already-open db. It selects HCD from
                ' the named table filtered by NENDO, TCD and HCD, and is True when at least one
                ' row comes back. The slot numbers follow the order of the probes, not the table
                ' names.
                If Exist(1, "HENY02", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(1) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY051", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(2) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY06", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(3) = 1
                    KEI += 1
                End If
                ' HENY071 is probed twice, depending on HCD. A match sets Fld(4) only for HCD
                ' 1..299 and Fld(55) only for HCD 300..887. Example: HCD 150 with a matching row
                ' gives FLG04=1 and FLG55=0; HCD 450 gives the reverse.
                If (SJ_reader("HCD") >= 1 And SJ_reader("HCD") <= 299) Then
                    If Exist(1, "HENY071", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                        Fld(4) = 1
                        KEI += 1
                    End If
                End If
                If Exist(1, "HENY09F12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(6) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY09F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(7) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY09F32", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(8) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY09F42", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(9) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY091", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(10) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY101F12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(13) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY101F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(14) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY101F32", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(15) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY101F42", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(16) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY1011", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(17) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08001", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(20) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08011", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(21) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08021", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(22) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08031", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(23) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY11", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(24) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY111", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(25) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY112", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(26) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(27) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY13", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(28) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY01", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(30) = 1
                    KEI += 1
                End If
                If Exist(1, "HENK03", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(31) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY012", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(32) = 1
                    KEI += 1
                End If
                If Exist(1, "HENK032", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(33) = 1
                    KEI += 1
                End If
                If Exist(1, "HENK03B", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(34) = 1
                    KEI += 1
                End If
                If Exist(1, "HENK032B", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(35) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY0912", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(37) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY0913", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(40) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY0914", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(43) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY10112", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(46) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY10113", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(49) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY10114", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(52) = 1
                    KEI += 1
                End If
                ' The second HENY071 range is disjoint from the first, so at most one of FLG04 and
                ' FLG55 can be 1. An HCD of 0, or one above 887, sets neither, even when HENY071
                ' has a matching row.
                If (SJ_reader("HCD") >= 300 And SJ_reader("HCD") <= 887) Then
                    If Exist(1, "HENY071", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                        Fld(55) = 1
                        KEI += 1
                    End If
                End If
                If Exist(1, "HENY072", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(56) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY092F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(57) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY102F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(58) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08003A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(59) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08011A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(60) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08021A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(61) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY08031A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(62) = 1
                    KEI += 1
                End If
                If Exist(1, "HENY092F12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & SJ_reader("TCD") & " And HCD =" & SJ_reader("HCD")) Then
                    Fld(63) = 1
                    KEI += 1
                End If
                ' Builds one UPDATE that covers all 99 columns. Format(cnt, "00") turns 1 into
                ' "01" and 99 into "99", giving " Set FLG01=..,FLG02=..,…,FLG99=..". Example: with
                ' rows only in HENY02 and HENY06, it writes FLG01=1, FLG03=1, every other FLG 0
                ' and TOTAL = 2. 削除後TOTAL is reset to 0 on every run.
                wStr = ""
                wStr &= "Update 変更有無表"
                For cnt = 1 To 99
                    If cnt = 1 Then
                        wStr &= " Set FLG" & Format(cnt, "00") & "=" & Fld(cnt)
                    Else
                        wStr &= ",FLG" & Format(cnt, "00") & "=" & Fld(cnt)
                    End If
                Next
                wStr &= ",TOTAL = " & KEI
                wStr &= ",削除後TOTAL = 0"
                wStr &= " Where NENDO ='" & gNENDO & "'"
                wStr &= "   And   TCD = " & SJ_reader("TCD")
                wStr &= "   And   HCD = " & SJ_reader("HCD")
                wStr &= ";"
                ' The WHERE clause uses NENDO, TCD and HCD only, matching the 変更有無表 key used in
                ' the lookup above.
                db.ExecuteSql(wStr, -1)

            End If
            SJ_reader.Dispose()
        Loop
        db.Disconnect()
        HJ_reader.Dispose()
        HAN更新 = True
    Catch ex As Exception
        Throw New Exception("HAN更新", ex)
    Finally
        db.Dispose()
    End Try
End Function

''' <summary>
''' Marks each selected pair's 状況F DIV 'H' row as 前処理F = 1 and 画面F = 1, and sets 更新F and ﾁｪｯｸF from
''' gFLG without lowering a value that is already 1. It resets the later-stage flags and every
''' date/time column, then deletes matching log情報 rows. Pairs with no 状況F row are skipped, not
''' inserted.
''' </summary>
Public Function HS画(ByVal gNENDO As Date,
                     ByVal gTCD As Integer, ByVal gHCD As Integer, ByVal gFLG As Integer, ByVal gSEL As Integer,
                     ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

    Dim HJ_reader As OdbcDataReader = Nothing
    Dim SJ_reader As OdbcDataReader = Nothing

    HS画 = False

    ' Session("Param") may be missing. In that case a new Param_Struct is used, so the gken test
    ' below always has a structure to read.
    Dim work As Object = Session("Param")
    Dim prmData As ClsCommon.Param_Struct
    If work Is Nothing Then
        prmData = New ClsCommon.Param_Struct
    Else
        prmData = CType(work, ClsCommon.Param_Struct)
    End If

    ' HSKCL connects and disconnects db on its own, so it is called here before this method's
    ' Connect. It sits outside the Try, so its exceptions reach the caller without the "HS画"
    ' wrapper. As written, HSKCL returns True or throws, so the Return False path is not taken
    ' through it.
    If prmData.gken = "1" Then
        If HSKCL(gTCD, gNENDO) = False Then
            Return False
        End If
    End If

    'Sql文設定
    Dim strSql As String

    strSql = "Select"
    strSql &= " TCD"
    strSql &= ",HCD"
    strSql &= " From 保険者マスタ"
    strSql &= " Where TCD =" & gTCD
    If gSEL = 0 Then
        strSql &= " And HCD =" & gHCD
    Else
        strSql &= " And SEL =1"
    End If
    strSql &= " And HCD Between " & gSHCD & " And " & gEHCD
    strSql &= " Order By HCD"
    strSql &= ";"

    Try
        db.Connect("kokuho")
        ConFlg = True
        'データセットの取得
        HJ_reader = db.ExecuteSql2(strSql, -1)
        Do Until HJ_reader.Read = False
            Dim strSQLs As String = ""

            strSQLs = "Select"
            strSQLs &= " *"
            strSQLs &= " From 状況F"
            strSQLs &= " Where NENDO ='" & gNENDO & "'"
            strSQLs &= "   And TCD =" & HJ_reader("TCD")
            strSQLs &= "   And HCD =" & HJ_reader("HCD")
            strSQLs &= "   And DIV ='H'"
            strSQLs &= ";"
            SJ_reader = db.ExecuteSql2(strSQLs, -1)
            If SJ_reader.HasRows = True Then
                Dim upd As String
                upd = ""
                upd &= " Update 状況F"
                upd &= " Set 前処理F  = 1"
                upd &= "    ,画面F    = 1"
                upd &= "    ,更新F    = "
                ' Makes the flag sticky. A stored 1 stays 1 whatever gFLG is; a stored 0 becomes
                ' gFLG. Example: stored 0 with gFLG 1 gives 1, and stored 0 with gFLG 0 gives 0.
                ' gFLG is concatenated as a number, so its integer value lands in the column
                ' verbatim.
                If SJ_reader("更新F") = 1 Then
                    upd &= "1"
                Else
                    upd &= gFLG
                End If
                upd &= "    ,ﾁｪｯｸF    = "
                If SJ_reader("ﾁｪｯｸF") = 1 Then
                    upd &= "1"
                Else
                    upd &= gFLG
                End If
                ' Resets every later-stage flag and clears the check, print and report stamps.
                ' This includes 報告日付/報告時間, which HSFD1 writes, so reopening a pair also removes
                ' its report time.
                upd &= "    ,ﾁｪｯｸ未F  = 0"
                upd &= "    ,印刷F    = 0"
                upd &= "    ,集計F    = 0"
                upd &= "    ,ﾌﾛｯﾋﾟｨF  = 0"
                upd &= "    ,完了F    = 0"
                upd &= "    ,ﾁｪｯｸ日付 = Null"
                upd &= "    ,ﾁｪｯｸ時間 = Null"
                upd &= "    ,印刷日付 = Null"
                upd &= "    ,印刷時間 = Null"
                upd &= "      ,報告日付 = Null"
                upd &= "      ,報告時間 = Null"
                ' The key values are taken from the row just read, including its DIV, so the
                ' UPDATE addresses that 状況F record.
                upd &= " Where NENDO = '" & SJ_reader("NENDO") & "'"
                upd &= "   And TCD   = " & SJ_reader("TCD")
                upd &= "   And HCD   = " & SJ_reader("HCD")
                upd &= "   And DIV   = '" & SJ_reader("DIV") & "'"
                db.ExecuteSql(upd, -1)
            End If

            SJ_reader.Dispose()

        Loop

        ' Runs once per call, after the loop, even when no pair was selected. Its filter is only
        ' NENDO plus the two literal 業務 and 動作内容 values; TCD and HCD are not in it.
        Dim er_del2 As String = "Delete From log情報 Where NENDO ='" & gNENDO & "'" & " And 業務 = '変更申請' And 動作内容 = '県への報告（成功）';"
        db.ExecuteSql5(er_del2, -1)

        db.Disconnect()
        HJ_reader.Dispose()
        HS画 = True
    Catch ex As Exception
        Throw New Exception("HS画", ex)
    Finally
        db.Dispose()
    End Try
End Function

''' <summary>
''' Stamps 印刷日付 and 印刷時間 on the 状況F DIV 'H' row of each selected pair. Pairs without that row are
''' skipped, and no flags change.
''' </summary>
Public Function HS印(ByVal gNENDO As Date,
                     ByVal gTCD As Integer, ByVal gHCD As Integer, ByVal gSEL As Integer,
                     ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

    Dim HJ_reader As OdbcDataReader = Nothing
    Dim SJ_reader As OdbcDataReader = Nothing
    HS印 = False

    'Sql文設定
    Dim strSql As String

    strSql = "Select"
    strSql &= " TCD"
    strSql &= ",HCD"
    strSql &= " From 保険者マスタ"
    strSql &= " Where TCD =" & gTCD
    If gSEL = 0 Then
        strSql &= " And HCD =" & gHCD
    Else
        strSql &= " And SEL =1"
    End If
    strSql &= " And HCD Between " & gSHCD & " And " & gEHCD
    strSql &= " Order By HCD"
    strSql &= ";"

    Try
        db.Connect("kokuho")
        ConFlg = True
        'データセットの取得
        HJ_reader = db.ExecuteSql2(strSql, -1)
        Do Until HJ_reader.Read = False
            Dim strSQLs As String = ""

            strSQLs = "Select"
            strSQLs &= " *"
            strSQLs &= " From 状況F"
            strSQLs &= " Where NENDO ='" & gNENDO & "'"
            strSQLs &= "   And TCD =" & HJ_reader("TCD")
            strSQLs &= "   And HCD =" & HJ_reader("HCD")
            strSQLs &= "   And DIV ='H'"
            strSQLs &= ";"
            SJ_reader = db.ExecuteSql2(strSQLs, -1)
            If SJ_reader.HasRows = True Then

                Dim upd As String
                upd = ""
                upd &= " Update 状況F"
                ' Date.Today converts to the culture's short date with no time part, because its
                ' time is midnight. ToLongTimeString uses the culture's long time pattern. Both
                ' are stored as quoted text, so the columns must accept those formats.
                upd &= " Set 印刷日付 = '" & Date.Today & "'"
                upd &= "    ,印刷時間 = '" & DateTime.Now.ToLongTimeString & "'"
                upd &= " Where NENDO = '" & SJ_reader("NENDO") & "'"
                upd &= "   And TCD   = " & SJ_reader("TCD")
                upd &= "   And HCD   = " & SJ_reader("HCD")
                upd &= "   And DIV   = '" & SJ_reader("DIV") & "'"
                db.ExecuteSql(upd, -1)
            End If

            SJ_reader.Dispose()

        Loop
        db.Disconnect()
        HJ_reader.Dispose()
        HS印 = True
    Catch ex As Exception
        Throw New Exception("HS印", ex)
    Finally
        db.Dispose()
    End Try
End Function

'********************************************************************************
'   県状況表個人作成処理
'********************************************************************************
Public Function HSK作(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Creates the 状況県F row with HCD 0 and DIV 'H' for gNENDO and gTCD. This happens only when
    ' 都道府県ﾏｽﾀ has the TCD and 状況県F has no row for that NENDO/TCD/DIV yet. All flags start at 0,
    ' and TUKI and all timestamps start as Null. Returns True, or throws with "HSK作 " prefixed.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        '県状況表にレコードの無い保険者を取得し県状況表にレコード作成

        strSql = ""
        strSql &= " SELECT * FROM 都道府県ﾏｽﾀ as t1"
        strSql &= "  WHERE TCD=" & gTCD
        ' The NOT EXISTS test ignores HCD, so any DIV 'H' row for the TCD and NENDO counts as
        ' present. Rows found by this SELECT are exactly the ones still lacking a 状況県F row.
        strSql &= "    AND NOT EXISTS(SELECT TCD FROM 状況県F WHERE NENDO='" & gNENDO & "' AND TCD=t1.TCD AND DIV='H')"
        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                strSql = ""
                strSql &= "INSERT INTO 状況県F"
                strSql &= "  ("
                strSql &= "   NENDO"
                strSql &= "  ,TUKI"
                strSql &= "  ,TCD"
                strSql &= "  ,HCD"
                strSql &= "  ,DIV"
                strSql &= "  ,保険者F"
                strSql &= "  ,ﾁｪｯｸF"
                strSql &= "  ,ﾁｪｯｸ未F"
                strSql &= "  ,集計F"
                strSql &= "  ,印刷F"
                strSql &= "  ,ﾌﾛｯﾋﾟｨF"
                strSql &= "  ,完了F"
                strSql &= "  ,ﾁｪｯｸ日付"
                strSql &= "  ,ﾁｪｯｸ時間"
                strSql &= "  ,印刷日付"
                strSql &= "  ,印刷時間"
                strSql &= ") SELECT "
                strSql &= "'" & gNENDO & "'"                ',NENDO
                strSql &= ",Null"                           ',TUKI
                strSql &= "," & SQLReader("TCD")         ',TCD
                strSql &= ",0"                              ',HCD
                strSql &= ",'H'"                            ',DIV
                strSql &= ",0"                              ',保険者F
                strSql &= ",0"                              ',ﾁｪｯｸF
                strSql &= ",0"                              ',ﾁｪｯｸ未F
                strSql &= ",0"                              ',集計F
                strSql &= ",0"                              ',印刷F
                strSql &= ",0"                              ',ﾌﾛｯﾋﾟｨF
                strSql &= ",0"                              ',完了F
                strSql &= ",Null"                           ',ﾁｪｯｸ日付
                strSql &= ",Null"                           ',ﾁｪｯｸ時間
                strSql &= ",Null"                           ',印刷日付
                strSql &= ",Null"                           ',印刷時間
                ' The same condition is repeated on the INSERT, so the row is still added only
                ' once if another call creates it in between.
                strSql &= " WHERE NOT EXISTS(SELECT HCD FROM 状況県F WHERE NENDO ='" & gNENDO & "' AND TCD = " & SQLReader("TCD") & " And DIV ='H')"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK作 " & ex.Message, ex)
    Finally
        ' Disconnect runs on both the success and the error path. Unlike the HS and HAN methods,
        ' db is not disposed here.
        db.Disconnect()
    End Try

    Return True
End Function
'********************************************************************************
'   県状況表件数処理
'********************************************************************************
Public Function HSK件(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Refills the work table 状況WK from 状況F DIV 'H' rows for gNENDO and gTCD whose HCD is 1..887
    ' and whose 報告マスタ H_ADD is not 0. It copies NENDO, TUKI, TCD, HCD and 印刷F. HSK更 reads 状況WK
    ' afterwards, so this runs before it.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        '件数計上

        strSql = ""
        strSql &= " SELECT t1.*"
        strSql &= "  FROM 状況F       As t1"
        strSql &= " WHERE t1.NENDO = '" & gNENDO & "'"
        strSql &= "   AND t1.TCD  = " & gTCD
        strSql &= "   AND t1.HCD  between 1 and 887 "
        strSql &= "   AND t1.DIV  = 'H'"
        ' A scalar subquery: if 報告マスタ has no row for the pair, it yields NULL. NULL <> 0 is not
        ' true in SQL, so such pairs are excluded, just as pairs with H_ADD = 0 are.
        strSql &= "   AND (SELECT H_ADD FROM 報告マスタ WHERE TCD=t1.TCD AND HCD=t1.HCD)<>0"

        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        '状況差分ＷＫを削除
        If SQLReader.HasRows = True Then

            ' The DELETE has no WHERE, so it empties 状況WK for every TCD and NENDO. It runs only
            ' when at least one row matched above. With no match, the previous contents remain,
            ' and HSK更 then reads them.
            strSql = ""
            strSql &= "DELETE FROM 状況WK"
            db.ExecuteSql5(strSql, -1)

            Do While SQLReader.Read
                strSql = ""
                strSql &= "INSERT INTO 状況WK ("
                strSql &= " NENDO"
                strSql &= ",TUKI"
                strSql &= ",TCD"
                strSql &= ",HCD"
                strSql &= ",印刷F"
                strSql &= ") Values  ("
                ' NENDO and TUKI may be DBNull, so each is written as Null or as a quoted value.
                ' TCD, HCD and 印刷F are concatenated as they come from the reader.
                If IsDBNull(SQLReader("NENDO")) = True Then
                    strSql &= "Null"
                Else
                    strSql &= " '" & SQLReader("NENDO") & "'"
                End If
                If IsDBNull(SQLReader("TUKI")) = True Then
                    strSql &= ",Null"
                Else
                    strSql &= ",'" & SQLReader("TUKI") & "'"
                End If
                strSql &= "," & SQLReader("TCD")   ',TCD"
                strSql &= "," & SQLReader("HCD")   ',HCD"
                strSql &= "," & SQLReader("印刷F") ',印刷F"
                strSql &= ")"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK件 " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function
'********************************************************************************
'   県状況表更新処理
'********************************************************************************
Public Function HSK更(ByVal gTCD As Integer, ByVal gNENDO As Date, ByVal gTEI As Integer) As Boolean
    ' Recomputes each 状況県F DIV 'H' row for gNENDO and gTCD from 状況F and 状況WK. The local jtm is 1
    ' only when 状況F has DIV 'H' rows for the TCD and NENDO and none of the TCD's 状況WK rows for
    ' that NENDO has 印刷F = 0. When jtm is 1, the row gets 保険者F = 1 and ﾁｪｯｸF = 1 and keeps its
    ' other flags and stamps. Otherwise every flag is set to 0 and every stamp to Null.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        '件数計上

        strSql = ""
        strSql &= " SELECT t1.*"
        strSql &= "  FROM 状況県F As t1"
        strSql &= " WHERE NENDO = '" & gNENDO & "'"
        strSql &= "   AND TCD  = " & gTCD
        strSql &= "   AND DIV  = 'H'"

        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                'ファイル数をカウント
                Dim jtm As Integer = 0
                Dim zym As Date = SQLReader("NENDO")
                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 保険者F = "
                ' Example: 状況WK holds three rows for the TCD with 印刷F 1, 1 and 0. The second probe
                ' finds the 0, so 保険者F = 0, jtm stays 0 and the row is fully reset. With 印刷F 1, 1
                ' and 1, 保険者F = 1 and jtm = 1. This 状況F probe spans every HCD, while 状況WK holds
                ' only HCD 1..887.
                If Exist(1, "状況F", "NENDO", "TCD=" & SQLReader("TCD") & " AND DIV='H' AND NENDO='" & zym & "'") = False Then
                    strSql &= "0"
                Else
                    If Exist(1, "状況WK", "印刷F", "NENDO = '" & SQLReader("NENDO") & "' AND TCD=" & SQLReader("TCD") & " AND 印刷F=0") = True Then
                        strSql &= "0"
                    Else
                        strSql &= "1"
                        jtm = 1
                    End If
                End If
                strSql &= "      ,ﾁｪｯｸF = "
                ' When jtm is 1, each remaining flag is written back from the row just read, so
                ' its value is unchanged. Only ﾁｪｯｸF is forced to 1. Both Exist calls above run on
                ' db while SQLReader is still open.
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= "1"
                End If
                strSql &= "      ,集計F ="
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= SQLReader("集計F")
                End If
                strSql &= "      ,ﾁｪｯｸ未F ="
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= SQLReader("ﾁｪｯｸ未F")
                End If
                strSql &= "      ,印刷F   = "
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= SQLReader("印刷F")
                End If
                strSql &= "      ,ﾌﾛｯﾋﾟｨF = "
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= SQLReader("ﾌﾛｯﾋﾟｨF")
                End If
                strSql &= "      ,完了F   = "
                If jtm = 0 Then
                    strSql &= "0"
                Else
                    strSql &= SQLReader("完了F")
                End If
                If jtm = 0 Then
                    strSql &= "      ,ﾁｪｯｸ日付 = Null"     '日付
                Else
                    ' Stored stamps are rewritten through ToString, so a date or time column comes
                    ' back as culture-formatted text. A DBNull stamp stays Null.
                    If IsDBNull(SQLReader("ﾁｪｯｸ日付")) = False Then
                        strSql &= "      ,ﾁｪｯｸ日付 = '" & SQLReader("ﾁｪｯｸ日付").ToString & "'"     '日付
                    Else
                        strSql &= "      ,ﾁｪｯｸ日付 = Null"     '日付
                    End If
                End If
                If jtm = 0 Then
                    strSql &= "      ,ﾁｪｯｸ時間 = Null"     '時間
                Else
                    If IsDBNull(SQLReader("ﾁｪｯｸ時間")) = False Then
                        strSql &= "      ,ﾁｪｯｸ時間 = '" & SQLReader("ﾁｪｯｸ時間").ToString & "'"     '時間
                    Else
                        strSql &= "      ,ﾁｪｯｸ時間 = Null"     '時間
                    End If
                End If

                If jtm = 0 Then
                    strSql &= "      ,印刷日付 = Null"     '日付
                Else
                    If IsDBNull(SQLReader("印刷日付")) = False Then
                        strSql &= "      ,印刷日付 = '" & SQLReader("印刷日付").ToString & "'"     '日付
                    Else
                        strSql &= "      ,印刷日付 = Null"     '日付
                    End If
                End If
                If jtm = 0 Then
                    strSql &= "      ,印刷時間 = Null"     '時間
                Else
                    If IsDBNull(SQLReader("印刷時間")) = False Then
                        strSql &= "      ,印刷時間 = '" & SQLReader("印刷時間").ToString & "'"     '時間
                    Else
                        strSql &= "      ,印刷時間 = Null"     '時間
                    End If
                End If

                strSql &= " WHERE NENDO = '" & SQLReader("NENDO") & "'"
                strSql &= "   AND TCD   = " & SQLReader("TCD")
                ' The WHERE includes the HCD of the row read, so each 状況県F row for the TCD is
                ' updated with its own copied values.
                strSql &= "   AND HCD   = " & SQLReader("HCD")
                strSql &= "   AND DIV   = 'H'"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK更 " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function

'********************************************************************************
'   県状況表初期化処理
'********************************************************************************
Public Function HSKCK(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Sets every 状況県F DIV 'H' row for gNENDO and gTCD to 保険者F = 1 and ﾁｪｯｸF = 1, and sets 集計F from
    ' HJERR. It resets the remaining flags to 0 and the stamps to Null. With no matching row
    ' nothing is written, and the method still returns True.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try

        strSql = ""
        strSql &= " SELECT t1.*"
        strSql &= "  FROM 状況県F As t1"
        strSql &= " WHERE NENDO = '" & gNENDO & "'"
        strSql &= "   AND TCD  = " & gTCD
        strSql &= "   AND DIV  = 'H'"

        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                Dim zym As Date = SQLReader("NENDO")

                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 保険者F = 1"
                strSql &= "      ,ﾁｪｯｸF   = 1"
                ' The HJERR probe filters only on 正誤 = '×', not on NENDO or TCD. Any such row
                ' anywhere makes 集計F 0, and the result is the same for every row in the loop.
                If Exist(1, "HJERR", "HCD", "正誤 ='×'") Then
                    strSql &= "      ,集計F   = 0"
                Else
                    strSql &= "      ,集計F   = 1"
                End If
                strSql &= "      ,ﾁｪｯｸ未F = 0"
                strSql &= "      ,印刷F   = 0"
                strSql &= "      ,ﾌﾛｯﾋﾟｨF = 0"
                strSql &= "      ,完了F   = 0"
                strSql &= "      ,ﾁｪｯｸ日付 = Null"
                strSql &= "      ,ﾁｪｯｸ時間 = Null"
                strSql &= "      ,印刷日付 = Null"
                strSql &= "      ,印刷時間 = Null"
                strSql &= " WHERE NENDO = '" & SQLReader("NENDO") & "'"
                strSql &= "   AND TCD   = " & SQLReader("TCD")
                strSql &= "   AND HCD   = " & SQLReader("HCD")
                strSql &= "   AND DIV   = 'H'"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSKCK " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try


    Return True
End Function
'********************************************************************************
'   県状況表個人更新処理
'********************************************************************************
Public Function HSK集(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' For gTCD, if 保険者マスタ has a row with HCD 0, writes the 状況県F DIV 'H' row for gNENDO with 保険者F,
    ' 集計F, 印刷F and ﾌﾛｯﾋﾟｨF at 1. It also sets ﾁｪｯｸ未F and 完了F to 0, stamps today's check date and
    ' time, and clears the print stamps.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        strSql = ""
        strSql &= " SELECT * FROM 保険者マスタ"
        strSql &= "  WHERE TCD=" & gTCD & " AND HCD=0"
        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 保険者F = 1"
                strSql &= "      ,ﾁｪｯｸ未F = 0"
                strSql &= "      ,集計F   = 1"
                strSql &= "      ,印刷F   = 1"
                strSql &= "      ,ﾌﾛｯﾋﾟｨF = 1"
                strSql &= "      ,完了F   = 0"
                strSql &= "      ,ﾁｪｯｸ日付 = '" & Date.Today & "'"
                strSql &= "      ,ﾁｪｯｸ時間 = '" & DateTime.Now.ToLongTimeString & "'"
                strSql &= "      ,印刷日付 = Null"
                strSql &= "      ,印刷時間 = Null"
                strSql &= " WHERE NENDO = '" & gNENDO & "'"
                strSql &= "   AND TCD  = " & SQLReader("TCD")
                strSql &= "   AND HCD  = " & SQLReader("HCD")
                strSql &= "   AND DIV  = 'H'"
                ' Update-or-insert: when ExecuteSql5 returns 0 for the UPDATE, the row is taken as
                ' missing and inserted with the same values. The UPDATE leaves ﾁｪｯｸF as stored,
                ' while a newly inserted row gets ﾁｪｯｸF = 1.
                If db.ExecuteSql5(strSql, -1) = 0 Then
                    strSql = ""
                    strSql &= "INSERT INTO 状況県F"
                    strSql &= "  ("
                    strSql &= "   NENDO"
                    strSql &= "  ,TUKI"
                    strSql &= "  ,TCD"
                    strSql &= "  ,HCD"
                    strSql &= "  ,DIV"
                    strSql &= "  ,保険者F"
                    strSql &= "  ,ﾁｪｯｸF"
                    strSql &= "  ,ﾁｪｯｸ未F"
                    strSql &= "  ,集計F"
                    strSql &= "  ,印刷F"
                    strSql &= "  ,ﾌﾛｯﾋﾟｨF"
                    strSql &= "  ,完了F"
                    strSql &= "  ,ﾁｪｯｸ日付"
                    strSql &= "  ,ﾁｪｯｸ時間"
                    strSql &= "  ,印刷日付"
                    strSql &= "  ,印刷時間"
                    strSql &= ") Values  ("
                    strSql &= "'" & gNENDO & "'"    ',NENDO
                    strSql &= ",Null"               ',TUKI
                    strSql &= "," & SQLReader("TCD")',TCD
                    strSql &= "," & SQLReader("HCD")',HCD
                    strSql &= ",'H'"                ',DIV
                    strSql &= ",1"                  ',保険者F
                    strSql &= ",1"                  ',ﾁｪｯｸF
                    strSql &= ",0"                  ',ﾁｪｯｸ未F
                    strSql &= ",1"                  ',集計F
                    strSql &= ",1"                  ',印刷F
                    strSql &= ",1"                  ',ﾌﾛｯﾋﾟｨF
                    strSql &= ",0"                  ',完了F
                    strSql &= "," & "'" & Date.Today & "'"
                    strSql &= "," & "'" & DateTime.Now.ToLongTimeString & "'"
                    strSql &= ",Null"               ',印刷日付
                    strSql &= ",Null"               ',印刷時間
                    strSql &= ")"
                    db.ExecuteSql5(strSql, -1)
                End If
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK集 " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function
'********************************************************************************
'   県状況表処理日確定処理
'********************************************************************************
Public Function HSK画(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Clears 完了F and the print stamps on the 状況県F row with HCD 0 and DIV 'H' for gNENDO and gTCD,
    ' leaving the other flags as they are. With no such row nothing is written.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        strSql = ""
        strSql &= " SELECT t1.*"
        strSql &= "  FROM 状況県F  As t1"
        strSql &= " WHERE t1.NENDO = '" & gNENDO & "'"
        strSql &= "   AND t1.TCD   = " & gTCD
        strSql &= "   AND t1.HCD   = 0"
        strSql &= "   AND t1.DIV   = 'H'"
        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 完了F   = 0"
                strSql &= "      ,印刷日付 = Null"
                strSql &= "      ,印刷時間 = Null"
                strSql &= " WHERE NENDO = '" & SQLReader("NENDO") & "'"
                strSql &= "   AND TCD  = " & SQLReader("TCD")
                strSql &= "   AND HCD  = 0"
                strSql &= "   AND DIV  = 'H'"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK画 " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function
'********************************************************************************
'   県状況表処理印刷日書込み処理
'********************************************************************************
Public Function HSK印(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Writes today's date and the current long time into the print stamps of the HCD 0, DIV 'H'
    ' 状況県F row for gNENDO and gTCD. The same culture-dependent text formats as in HS印 apply.
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try
        strSql = ""
        strSql &= " SELECT t1.*"
        strSql &= "  FROM 状況県F  As t1"
        strSql &= " WHERE t1.NENDO = '" & gNENDO & "'"
        strSql &= "   AND t1.TCD   = " & gTCD
        strSql &= "   AND t1.HCD   = 0"
        strSql &= "   AND t1.DIV   = 'H'"
        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 印刷日付 = '" & Date.Today & "'"
                strSql &= "      ,印刷時間 = '" & DateTime.Now.ToLongTimeString & "'"
                strSql &= " WHERE NENDO = '" & SQLReader("NENDO") & "'"
                strSql &= "   AND TCD  = " & SQLReader("TCD")
                strSql &= "   AND HCD  = 0"
                strSql &= "   AND DIV  = 'H'"
                db.ExecuteSql5(strSql, -1)
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSK印 " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function
'********************************************************************************
'   県状況表初期化処理
'********************************************************************************
Public Function HSKCL(ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean
    ' Resets the 状況県F DIV 'H' row for gNENDO and gTCD to all flags 0 and all stamps Null,
    ' inserting it if the UPDATE matched nothing. This happens only when 保険者マスタ has an HCD 0 row
    ' for gTCD. Otherwise nothing is written and True is still returned. HS画 calls this when gken
    ' is "1".
    Dim strSql As String = ""
    Dim SQLReader As OdbcDataReader = Nothing
    Dim Cmn As New ClsCommon

    Try

        strSql = ""
        strSql &= " SELECT * FROM 保険者マスタ"
        strSql &= "  WHERE TCD=" & gTCD & " AND HCD=0"
        db.Connect("kokuho")
        SQLReader = db.ExecuteSql2(strSql, -1)
        If SQLReader.HasRows = True Then
            Do While SQLReader.Read
                strSql = ""
                strSql &= "UPDATE 状況県F"
                strSql &= "   SET 保険者F = 0"
                strSql &= "      ,ﾁｪｯｸF   = 0"
                strSql &= "      ,ﾁｪｯｸ未F = 0"
                strSql &= "      ,集計F   = 0"
                strSql &= "      ,印刷F   = 0"
                strSql &= "      ,ﾌﾛｯﾋﾟｨF = 0"
                strSql &= "      ,完了F   = 0"
                strSql &= "      ,ﾁｪｯｸ日付 = Null"
                strSql &= "      ,ﾁｪｯｸ時間 = Null"
                strSql &= "      ,印刷日付 = Null"
                strSql &= "      ,印刷時間 = Null"
                strSql &= " WHERE NENDO = '" & gNENDO & "'"
                strSql &= "   AND TCD  = " & SQLReader("TCD")
                strSql &= "   AND HCD  = " & SQLReader("HCD")
                strSql &= "   AND DIV  = 'H'"
                ' Same update-or-insert pattern as HSK集: a result of 0 from ExecuteSql5 leads to
                ' the INSERT with the same zero and Null values.
                If db.ExecuteSql5(strSql, -1) = 0 Then
                    strSql = ""
                    strSql &= "INSERT INTO 状況県F"
                    strSql &= "  ("
                    strSql &= "   NENDO"
                    strSql &= "  ,TUKI"
                    strSql &= "  ,TCD"
                    strSql &= "  ,HCD"
                    strSql &= "  ,DIV"
                    strSql &= "  ,保険者F"
                    strSql &= "  ,ﾁｪｯｸF"
                    strSql &= "  ,ﾁｪｯｸ未F"
                    strSql &= "  ,集計F"
                    strSql &= "  ,印刷F"
                    strSql &= "  ,ﾌﾛｯﾋﾟｨF"
                    strSql &= "  ,完了F"
                    strSql &= "  ,ﾁｪｯｸ日付"
                    strSql &= "  ,ﾁｪｯｸ時間"
                    strSql &= "  ,印刷日付"
                    strSql &= "  ,印刷時間"
                    strSql &= ") Values  ("
                    strSql &= "'" & gNENDO & "'"    ',NENDO
                    strSql &= ",Null"               ',TUKI
                    strSql &= "," & SQLReader("TCD")',TCD
                    strSql &= "," & SQLReader("HCD")',HCD
                    strSql &= ",'H'"                ',DIV
                    strSql &= ",0"                  ',保険者F
                    strSql &= ",0"                  ',ﾁｪｯｸF
                    strSql &= ",0"                  ',ﾁｪｯｸ未F
                    strSql &= ",0"                  ',集計F
                    strSql &= ",0"                  ',印刷F
                    strSql &= ",0"                  ',ﾌﾛｯﾋﾟｨF
                    strSql &= ",0"                  ',完了F
                    strSql &= ",Null"               'ﾁｪｯｸ日付
                    strSql &= ",Null"               'ﾁｪｯｸ時間
                    strSql &= ",Null"               '印刷日付
                    strSql &= ",Null"               '印刷時間
                    strSql &= ")"
                    db.ExecuteSql5(strSql, -1)
                End If
            Loop
        End If
        SQLReader.Dispose()
    Catch ex As Exception
        Throw New Exception("HSKCL " & ex.Message, ex)
    Finally
        db.Disconnect()
    End Try

    Return True
End Function

'********************************************************************************
'   県状況表完了更新処理
'********************************************************************************
Public Function HSK完(ByVal gNENDO As Date, ByVal gTCD As Integer) As Boolean
    ' Sets 完了F on the 状況県F DIV 'H' rows for gNENDO and gTCD: 1 when ﾌﾛｯﾋﾟｨF on the first row read
    ' is 1, otherwise 0. A missing row leaves the table unchanged, and the method still returns
    ' True.
    Dim SJ_reader As OdbcDataReader = Nothing
    HSK完 = False

    Dim strSql As String

    '県状況表SELECT
    Dim upd As String = ""
    ' This local ConFlg shadows the class field. It lets Finally call Disconnect only when Connect
    ' succeeded, and it leaves the field untouched.
    Dim ConFlg As Boolean = False
    HSK完 = False
    Try
        db.Connect("kokuho")
        ConFlg = True
        '県状況表の当月レコードを取得
        strSql = ""
        strSql &= "SELECT *"
        strSql &= "  FROM 状況県F"
        strSql &= " WHERE NENDO ='" & gNENDO & "'"
        strSql &= "   AND TCD =" & gTCD
        strSql &= "   And DIV ='H'"
        'データセットの取得
        SJ_reader = db.ExecuteSql2(strSql, -1)
        If SJ_reader.HasRows = True Then
            ' Only the first row is read. The UPDATE has no HCD condition, so every 状況県F row with
            ' that NENDO, TCD and DIV gets the same 完了F. Example: ﾌﾛｯﾋﾟｨF 1 gives 1; ﾌﾛｯﾋﾟｨF 0 or
            ' 2 gives 0.
            SJ_reader.Read()
            upd = ""
            upd &= "UPDATE 状況県F"
            upd &= "   SET 完了F = "
            If SJ_reader("ﾌﾛｯﾋﾟｨF") = 1 Then
                upd &= "1"
            Else
                upd &= "0"
            End If
            upd &= " WHERE NENDO = '" & SJ_reader("NENDO") & "'"
            upd &= "   AND TCD   = " & SJ_reader("TCD")
            upd &= "   AND DIV   = '" & SJ_reader("DIV") & "'"
            db.ExecuteSql(upd, -1)
        End If
        HSK完 = True
    Catch ex As Exception
        Throw New Exception("HSK完 " & ex.Message, ex)
    Finally
        If ConFlg = True Then
            db.Disconnect()
        End If
    End Try
End Function
'********************************************************************************
'   ファイル有無（県）
'********************************************************************************
Public Function HSFD1(ByVal gNENDO As Date, ByVal gTCD As Integer, ByVal gHCD As Integer) As Boolean
    ' Copies ﾌﾛｯﾋﾟｨF into 完了F on the 状況F DIV 'H' row for gNENDO, gTCD and gHCD, and stamps 報告日付
    ' and 報告時間 with the current date and time. HS画 later clears those stamps when the pair is
    ' reopened. A missing row means nothing is written, but True is returned.
    Dim SJ_reader As OdbcDataReader = Nothing
    HSFD1 = False

    Dim strSql As String

    Dim upd As String = ""
    Dim ConFlg As Boolean = False
    HSFD1 = False
    Try
        db.Connect("kokuho")
        ConFlg = True
        strSql = ""
        strSql &= "SELECT *"
        strSql &= "  FROM 状況F"
        strSql &= " WHERE NENDO ='" & gNENDO & "'"
        strSql &= "   AND TCD =" & gTCD
        strSql &= "   AND HCD =" & gHCD
        strSql &= "   And DIV ='H'"
        'データセットの取得
        SJ_reader = db.ExecuteSql2(strSql, -1)
        If SJ_reader.HasRows = True Then
            SJ_reader.Read()
            upd = ""
            upd &= "UPDATE 状況F"
            upd &= "   SET 完了F = " & SJ_reader("ﾌﾛｯﾋﾟｨF")
            upd &= "      ,報告日付 = '" & Date.Today & "'"
            upd &= "      ,報告時間 = '" & DateTime.Now.ToLongTimeString & "'"
            upd &= " WHERE NENDO = '" & SJ_reader("NENDO") & "'"
            upd &= "   AND TCD   = " & SJ_reader("TCD")
            upd &= "   AND HCD   = " & SJ_reader("HCD")
            upd &= "   AND DIV   = '" & SJ_reader("DIV") & "'"
            db.ExecuteSql(upd, -1)
        End If
        HSFD1 = True
    Catch ex As Exception
        Throw New Exception("HSFD1 " & ex.Message, ex)
    Finally
        If ConFlg = True Then
            db.Disconnect()
        End If
    End Try
End Function
'********************************************************************************
'   ファイル有無（訂正）
'********************************************************************************
Public Function HTFD1(ByVal gNENDO As Date, ByVal gTCD As Integer, ByVal gHCD As Integer) As Boolean
    ' Same as HSFD1 but for the DIV 'K' row: copies ﾌﾛｯﾋﾟｨF into 完了F and writes no report stamps.
    Dim SJ_reader As OdbcDataReader = Nothing
    HTFD1 = False

    Dim strSql As String

    Dim upd As String = ""
    Dim ConFlg As Boolean = False
    HTFD1 = False
    Try
        db.Connect("kokuho")
        ConFlg = True
        strSql = ""
        strSql &= "SELECT *"
        strSql &= "  FROM 状況F"
        strSql &= " WHERE NENDO ='" & gNENDO & "'"
        strSql &= "   AND TCD =" & gTCD
        strSql &= "   AND HCD =" & gHCD
        strSql &= "   And DIV ='K'"
        'データセットの取得
        SJ_reader = db.ExecuteSql2(strSql, -1)
        If SJ_reader.HasRows = True Then
            SJ_reader.Read()
            upd = ""
            upd &= "UPDATE 状況F"
            upd &= "   SET 完了F = " & SJ_reader("ﾌﾛｯﾋﾟｨF")
            upd &= " WHERE NENDO = '" & SJ_reader("NENDO") & "'"
            upd &= "   AND TCD   = " & SJ_reader("TCD")
            upd &= "   AND HCD   = " & SJ_reader("HCD")
            upd &= "   AND DIV   = '" & SJ_reader("DIV") & "'"
            db.ExecuteSql(upd, -1)
        End If
        HTFD1 = True
    Catch ex As Exception
        Throw New Exception("HTFD1 " & ex.Message, ex)
    Finally
        If ConFlg = True Then
            db.Disconnect()
        End If
    End Try
End Function

''' <summary>
''' Runs "SELECT pData FROM pTable" with an optional WHERE on the class-level db, which the caller
''' must already have connected. HAN更新, HSK更 and HSKCK call it after Connect. pKbn 1 returns True
''' when any row comes back; any other pKbn inverts that. Example: a table with a matching row gives
''' True for pKbn 1 and False for pKbn 0. An empty pCond tests whether the table has any row at all.
''' </summary>
Public Function Exist(ByVal pKbn As Integer, ByVal pTable As String, ByVal pData As String, Optional ByVal pCond As String = "") As Boolean
    Exist = False
    Dim SqlStr As String = ""
    SqlStr = "SELECT " & pData & " FROM " & pTable
    If pCond <> "" Then
        SqlStr &= " WHERE " & pCond
    End If
    SqlStr &= ";"
    Try
        Dim dr As OdbcDataReader = db.ExecuteSql2(SqlStr, -1)

        If dr.HasRows = True Then
            If pKbn = 1 Then
                Exist = True
            Else
                Exist = False
            End If
        Else
            If pKbn = 1 Then
                Exist = False
            Else
                Exist = True
            End If
        End If
        dr.Dispose()
    Catch ex As Exception
        Throw New Exception("Exist " & ex.Message, ex)
    End Try
End Function
''' <summary>
''' Identical logic to the overload above, but the query runs on the OdbcDbIf passed in as pDb,
''' whose connection must already be open. Errors are rethrown with "Exist " prefixed to the
''' message.
''' </summary>
Public Function Exist(ByVal pDb As OdbcDbIf, ByVal pKbn As Integer, ByVal pTable As String, ByVal pData As String, Optional ByVal pCond As String = "") As Boolean
    Exist = False
    Dim SqlStr As String = ""
    SqlStr = "SELECT " & pData & " FROM " & pTable
    If pCond <> "" Then
        SqlStr &= " WHERE " & pCond
    End If
    SqlStr &= ";"
    Try
        Dim dr As OdbcDataReader = pDb.ExecuteSql2(SqlStr, -1)

        If dr.HasRows = True Then
            If pKbn = 1 Then
                Exist = True
            Else
                Exist = False
            End If
        Else
            If pKbn = 1 Then
                Exist = False
            Else
                Exist = True
            End If
        End If
        dr.Dispose()
    Catch ex As Exception
        Throw New Exception("Exist " & ex.Message, ex)
    End Try
End Function

End Class
