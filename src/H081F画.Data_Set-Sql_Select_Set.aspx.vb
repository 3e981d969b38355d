Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports JHSK.cm
Imports JHSK.Common
Imports System.Data.Odbc

Partial Public Class H081F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Reads the record for the current selection keys by opening its own "kokuho" connection,
    ''' running the query from Sql_Select_Set through ExecuteSql2 and handing each returned row to
    ''' Gamen_Set. Returns True only after the rows are processed, the connection is closed and the
    ''' reader is disposed. Any exception is reported through JMsgBox and the method returns False,
    ''' so callers should check the result rather than expect an exception.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim dbReader As OdbcDataReader = Nothing
        Dim Sql_command As String = ""
        ' This connection object belongs to this method alone; both the success path and the Catch
        ' disconnect it, so callers never see an open connection.
        Dim db As New OdbcDbIf
        ' The result stays False on every path except the one that reaches the end of the Try
        ' block.
        Data_Set = False

        ' The SQL text is built before the Try, so an exception raised while building it is not
        ' caught here and goes straight to the caller.
        Sql_command = Sql_Select_Set()
        Try
            'ＤＢオープン
            db.Connect("kokuho")
            'SQLコマンド実行
            dbReader = db.ExecuteSql2(Sql_command)
            'データ取出し
            If (dbReader.HasRows) Then
                ' Gamen_Set is called once per row, in reader order. An empty result skips the
                ' loop entirely and still counts as success, so a key with no record leaves the
                ' screen untouched but returns True.
                While dbReader.Read
                    Call Gamen_Set(dbReader)
                End While
            End If
            'ＤＢクローズ
            db.Disconnect()
            ' The reader is disposed after Disconnect has already run; both calls sit inside the
            ' Try, so a failure in either one lands in the Catch.
            dbReader.Dispose()
            ' This is reached only when connect, execute, the row loop and cleanup have all
            ' finished without an exception.
            Data_Set = True
        Catch ex As Exception
            ' The Nothing check is needed because dbReader is still Nothing when Connect or
            ' ExecuteSql2 threw before the reader was assigned.
            If dbReader IsNot Nothing Then dbReader.Dispose()
            ' Disconnect runs here whether or not Connect succeeded, so the Catch does not depend
            ' on how far the Try got.
            db.Disconnect()
            'データ設定に失敗しました。
            Call JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Runs the same select and row loop as the parameterless overload, but on a connection the
    ''' caller supplies and keeps. This overload never connects or disconnects. On failure it writes
    ''' an error log line and rethrows, so the caller decides about cleanup and any transaction.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim dbReader As OdbcDataReader = Nothing
        Dim Sql_command As String = ""
        Dim WW_RtnCode As Boolean = False
        ' GetCurrentMethod().Name yields just "Data_Set", so log lines from this overload carry
        ' the same method name as the other overload would.
        Dim WW_MyName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' The query text comes from the same builder as the other overload, so both overloads read
        ' exactly the same columns and rows.
        Sql_command = Sql_Select_Set()
        Try
            'SQLコマンド実行
            dbReader = db.ExecuteSql2(Sql_command)
            'データ取出し
            If (dbReader.HasRows) Then
                While dbReader.Read
                    ' Each row is handed to Gamen_Set in the order the reader returns them; no
                    ' rows means no calls.
                    Call Gamen_Set(dbReader)
                End While
            End If
            ' The reader is disposed here on success; the connection stays open for the caller to
            ' keep using.
            dbReader.Dispose()
            ' The flag is set only after the loop and disposal, and the Catch always rethrows, so
            ' when this method returns normally it returns True.
            WW_RtnCode = True
        Catch ex As Exception
            ' The client address and browser are collected only for the log line below; they are
            ' read from the current request, so this path expects to run while a page request is
            ' being handled.
            Dim WW_UserIP As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim WW_Browser As String = Page.Request.Browser.Browser & Page.Request.Browser.Version
            ' The log arguments are passed in this order: client address, browser name plus
            ' version, guserid, the page name "H081F画", the method name, the exception source and
            ' its message. The order must match the placeholders in cm.ErrorLogMessageFormat.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, WW_UserIP, WW_Browser, guserid, "H081F画", WW_MyName, ex.Source, ex.Message))
            If dbReader IsNot Nothing Then dbReader.Dispose()
            ' Rethrowing lets the caller that owns the connection see the failure and decide on
            ' rollback or disconnect; the reader has already been disposed just above.
            Throw ex
        Finally
        End Try
        ' Reached only when no exception occurred, so the assigned value is always True.
        Data_Set = WW_RtnCode
    End Function

    ''' <summary>
    ''' Writes the screen's changes in a single transaction on its own "kokuho" connection. It
    ''' stamps a new update time, runs the two update statements in order and commits only if each
    ''' one reports a non-zero result. On success it copies the new stamp into every slot of gupdchk
    ''' and stores that array in Session("UpdChk"). Any failure rolls back, disconnects if a
    ''' connection was made, reports through JMsgBox and returns False.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim Sql_command As String = ""
        ' The connection is created here and closed by this method on both the success and the
        ' failure path.
        Dim db As New OdbcDbIf
        Data_Update = False
        ' The flag records that Connect succeeded, so the Catch attempts rollback and disconnect
        ' only on a connection that was actually opened.
        Dim Con_chk As Boolean = False

        '更新日付を作成する。
        Dim WK_KOSIN As DateTime = DateTime.Now
        ' The stamp is the date and time to the second followed by the three millisecond digits.
        ' With single-character separators the date-time part is 19 characters, and the
        ' milliseconds make 22.
        gupdchk(0) = WK_KOSIN.ToString("yyyy/MM/dd HH:mm:ss") & WK_KOSIN.Millisecond.ToString("000")
        ' Cutting to 20 characters keeps only the first millisecond digit. For example, a time of
        ' 13:05:42.376 gives "...13:05:42376", which is cut to "...13:05:423", so the stamp has
        ' tenth-of-a-second resolution.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'ＤＢオープン
            db.Connect("kokuho")
            ' This is set immediately after Connect returns, so a failure inside Connect itself
            ' skips the rollback branch.
            Con_chk = True
            'Transaction
            db.BeginTransaction()
            'マスタテーブル
            Sql_command = Sql_Update_Set_01()
            'SQLコマンド実行
            If db.ExecuteSql5(Sql_command) = 0 Then
                ' A zero result from ExecuteSql5 is treated as a concurrent change. The message
                ' raised here says another user has already processed the data and asks the user
                ' to return to the menu. The Catch then rolls back the transaction.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The second statement runs in the same transaction as the first, so a zero result
            ' here also undoes the first update when the Catch rolls back.
            Sql_command = Sql_Update_Set_02()
            'SQLコマンド実行
            If db.ExecuteSql5(Sql_command) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            'Transaction Complete.
            db.CommitTransaction()
            'ＤＢクローズ
            db.Disconnect()
            ' Slots 1 and 2 take the new stamp only after the commit. On any failure they keep
            ' their earlier values while slot 0 already holds the new stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            ' The array is stored in Session only on success, so a failed update leaves the
            ' session copy as it was.
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            ' Rollback and disconnect are attempted only if Connect succeeded; otherwise the
            ' method goes straight to the message.
            If Con_chk = True Then
                'Rollback !!
                db.RollbackTransaction()
                'ＤＢクローズ
                db.Disconnect()
            End If
            'データ更新に失敗しました。
            Call JMsgBox("Data_Updatet", ex.Message)
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Runs the same stamp-and-update sequence as the parameterless overload, inside a connection
    ''' and transaction owned by the caller. This overload never begins, commits or rolls back a
    ''' transaction and never disconnects. Its failures, including the zero-result conflict check,
    ''' are logged and rethrown for the caller to roll back.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        '更新用ＳＱＬ文
        Dim Sql_command As String = ""
        Data_Update = False
        ' GetCurrentMethod().Name yields "Data_Update", so log lines from this overload carry the
        ' same method name as the other overload would.
        Dim WW_MyName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        '更新日付を作成する。
        Dim WK_KOSIN As DateTime = DateTime.Now
        ' The stamp is built the same way as in the other overload: the date-time followed by
        ' milliseconds, cut to 20 characters, so only the tenths digit of the milliseconds
        ' survives.
        gupdchk(0) = WK_KOSIN.ToString("yyyy/MM/dd HH:mm:ss") & WK_KOSIN.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'マスタテーブル
            Sql_command = Sql_Update_Set_01()
            'SQLコマンド実行
            If db.ExecuteSql5(Sql_command) = 0 Then
                ' A zero result from ExecuteSql5 raises the same concurrent-change message. Here
                ' the exception reaches the Catch, is logged, and goes on to the caller.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The second statement is only run once the first has reported a non-zero result.
            Sql_command = Sql_Update_Set_02()
            'SQLコマンド実行
            If db.ExecuteSql5(Sql_command) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' As in the other overload, slots 1 and 2 and the session copy change only after both
            ' statements succeed. Because this overload does not commit, the caller's transaction
            ' can still be rolled back after these values are set.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ' Reached only when both statements succeeded; on failure the rethrow means no value
            ' is returned at all.
            Data_Update = True
        Catch ex As Exception
            Dim WW_UserIP As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim WW_Browser As String = Page.Request.Browser.Browser & Page.Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, WW_UserIP, WW_Browser, guserid, "H081F画", WW_MyName, ex.Source, ex.Message))
            ' Rethrowing hands the conflict or database error to the caller, which owns the
            ' transaction and must roll it back.
            Throw ex
        Finally
        End Try

    End Function

    ''' <summary>
    ''' ランク枠セットチェック
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Check() As Boolean
        ' Runs the checks through a ClsCheck instance and marks each of the 60 day slots on screen
        ' with "ERR" or "CHK". It sets focus on the first flagged input and opens the error print
        ' page. It returns True whenever no exception occurs, even when slots are flagged, so the
        ' result does not say whether errors were found.
        Data_Check = False
        Dim chekk As New ClsCheck
        ' Open and the five field copies below sit before the Try, so an exception in any of them
        ' goes straight to the caller, skipping both JMsgBox and the Close in Finally.
        chekk.Open()
        ' The check object gets the same key values the screen holds, copied before any of its
        ' check routines run.
        chekk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chekk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chekk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chekk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chekk.gdiv = gdiv
        Try
            ' All 120 markers (four groups of fifteen pairs) are cleared first, so marks left over
            ' from an earlier check never survive into this one.
            H1010MK.Text = ""
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1080MK.Text = ""
            H1090MK.Text = ""
            H1100MK.Text = ""
            H1110MK.Text = ""
            H1120MK.Text = ""
            H1130MK.Text = ""
            H1140MK.Text = ""
            H1150MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H1081MK.Text = ""
            H1091MK.Text = ""
            H1101MK.Text = ""
            H1111MK.Text = ""
            H1121MK.Text = ""
            H1131MK.Text = ""
            H1141MK.Text = ""
            H1151MK.Text = ""
            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2080MK.Text = ""
            H2090MK.Text = ""
            H2100MK.Text = ""
            H2110MK.Text = ""
            H2120MK.Text = ""
            H2130MK.Text = ""
            H2140MK.Text = ""
            H2150MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H2081MK.Text = ""
            H2091MK.Text = ""
            H2101MK.Text = ""
            H2111MK.Text = ""
            H2121MK.Text = ""
            H2131MK.Text = ""
            H2141MK.Text = ""
            H2151MK.Text = ""
            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3080MK.Text = ""
            H3090MK.Text = ""
            H3100MK.Text = ""
            H3110MK.Text = ""
            H3120MK.Text = ""
            H3130MK.Text = ""
            H3140MK.Text = ""
            H3150MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H3081MK.Text = ""
            H3091MK.Text = ""
            H3101MK.Text = ""
            H3111MK.Text = ""
            H3121MK.Text = ""
            H3131MK.Text = ""
            H3141MK.Text = ""
            H3151MK.Text = ""
            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4080MK.Text = ""
            H4090MK.Text = ""
            H4100MK.Text = ""
            H4110MK.Text = ""
            H4120MK.Text = ""
            H4130MK.Text = ""
            H4140MK.Text = ""
            H4150MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""
            H4081MK.Text = ""
            H4091MK.Text = ""
            H4101MK.Text = ""
            H4111MK.Text = ""
            H4121MK.Text = ""
            H4131MK.Text = ""
            H4141MK.Text = ""
            H4151MK.Text = ""

            ' Holds the 1-based index of the first flagged day, or 0 while nothing has been
            ' flagged yet.
            Dim ERR_FOCUS As Integer = 0
            ' These four calls run in this fixed order before either loop, and both loops then
            ' read their outcome through Exist.
            chekk.HJERR削()
            chekk.HJERRW削()
            chekk.H081FCHK(0)
            chekk.HJERR作(1)

            'ｴﾗｰ
            Dim xkikan As Date = gﾈﾝﾄﾞ
            ' The first pass marks "ERR" for each of day offsets 1 to 60 past the starting date
            ' where Exist reports a row whose 正誤 is '×'.
            For i As Integer = 1 To 60 Step 1
                ' Each offset i adds i days to the starting date, so i = 1 is the day after gﾈﾝﾄﾞ
                ' and i = 60 is sixty days after it.
                Dim xkikan2 As Date = DateAdd("d", i, xkikan)
                ' The date is concatenated into the filter text through Visual Basic's implicit
                ' Date-to-String conversion, so its text form follows the current culture's date
                ' format.
                If chekk.Exist(1, "EH81F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & xkikan2 & "'") = True Then
                    ' Offset i maps to group (i - 1) \ 15 + 1 and position (i - 1) Mod 15 + 1, and
                    ' two markers are set: the position digits followed by 0, and the same digits
                    ' followed by 1. For example, i = 17 gives group 2, position 02, so H2020MK
                    ' and H2021MK are marked.
                    Select Case i
                        Case 1
                            H1010MK.Text = "ERR"
                            H1011MK.Text = "ERR"
                        Case 2
                            H1020MK.Text = "ERR"
                            H1021MK.Text = "ERR"
                        Case 3
                            H1030MK.Text = "ERR"
                            H1031MK.Text = "ERR"
                        Case 4
                            H1040MK.Text = "ERR"
                            H1041MK.Text = "ERR"
                        Case 5
                            H1050MK.Text = "ERR"
                            H1051MK.Text = "ERR"
                        Case 6
                            H1060MK.Text = "ERR"
                            H1061MK.Text = "ERR"
                        Case 7
                            H1070MK.Text = "ERR"
                            H1071MK.Text = "ERR"
                        Case 8
                            H1080MK.Text = "ERR"
                            H1081MK.Text = "ERR"
                        Case 9
                            H1090MK.Text = "ERR"
                            H1091MK.Text = "ERR"
                        Case 10
                            H1100MK.Text = "ERR"
                            H1101MK.Text = "ERR"
                        Case 11
                            H1110MK.Text = "ERR"
                            H1111MK.Text = "ERR"
                        Case 12
                            H1120MK.Text = "ERR"
                            H1121MK.Text = "ERR"
                        Case 13
                            H1130MK.Text = "ERR"
                            H1131MK.Text = "ERR"
                        Case 14
                            H1140MK.Text = "ERR"
                            H1141MK.Text = "ERR"
                        Case 15
                            H1150MK.Text = "ERR"
                            H1151MK.Text = "ERR"
                        Case 16
                            H2010MK.Text = "ERR"
                            H2011MK.Text = "ERR"
                        Case 17
                            H2020MK.Text = "ERR"
                            H2021MK.Text = "ERR"
                        Case 18
                            H2030MK.Text = "ERR"
                            H2031MK.Text = "ERR"
                        Case 19
                            H2040MK.Text = "ERR"
                            H2041MK.Text = "ERR"
                        Case 20
                            H2050MK.Text = "ERR"
                            H2051MK.Text = "ERR"
                        Case 21
                            H2060MK.Text = "ERR"
                            H2061MK.Text = "ERR"
                        Case 22
                            H2070MK.Text = "ERR"
                            H2071MK.Text = "ERR"
                        Case 23
                            H2080MK.Text = "ERR"
                            H2081MK.Text = "ERR"
                        Case 24
                            H2090MK.Text = "ERR"
                            H2091MK.Text = "ERR"
                        Case 25
                            H2100MK.Text = "ERR"
                            H2101MK.Text = "ERR"
                        Case 26
                            H2110MK.Text = "ERR"
                            H2111MK.Text = "ERR"
                        Case 27
                            H2120MK.Text = "ERR"
                            H2121MK.Text = "ERR"
                        Case 28
                            H2130MK.Text = "ERR"
                            H2131MK.Text = "ERR"
                        Case 29
                            H2140MK.Text = "ERR"
                            H2141MK.Text = "ERR"
                        Case 30
                            H2150MK.Text = "ERR"
                            H2151MK.Text = "ERR"
                        Case 31
                            H3010MK.Text = "ERR"
                            H3011MK.Text = "ERR"
                        Case 32
                            H3020MK.Text = "ERR"
                            H3021MK.Text = "ERR"
                        Case 33
                            H3030MK.Text = "ERR"
                            H3031MK.Text = "ERR"
                        Case 34
                            H3040MK.Text = "ERR"
                            H3041MK.Text = "ERR"
                        Case 35
                            H3050MK.Text = "ERR"
                            H3051MK.Text = "ERR"
                        Case 36
                            H3060MK.Text = "ERR"
                            H3061MK.Text = "ERR"
                        Case 37
                            H3070MK.Text = "ERR"
                            H3071MK.Text = "ERR"
                        Case 38
                            H3080MK.Text = "ERR"
                            H3081MK.Text = "ERR"
                        Case 39
                            H3090MK.Text = "ERR"
                            H3091MK.Text = "ERR"
                        Case 40
                            H3100MK.Text = "ERR"
                            H3101MK.Text = "ERR"
                        Case 41
                            H3110MK.Text = "ERR"
                            H3111MK.Text = "ERR"
                        Case 42
                            H3120MK.Text = "ERR"
                            H3121MK.Text = "ERR"
                        Case 43
                            H3130MK.Text = "ERR"
                            H3131MK.Text = "ERR"
                        Case 44
                            H3140MK.Text = "ERR"
                            H3141MK.Text = "ERR"
                        Case 45
                            H3150MK.Text = "ERR"
                            H3151MK.Text = "ERR"
                        Case 46
                            H4010MK.Text = "ERR"
                            H4011MK.Text = "ERR"
                        Case 47
                            H4020MK.Text = "ERR"
                            H4021MK.Text = "ERR"
                        Case 48
                            H4030MK.Text = "ERR"
                            H4031MK.Text = "ERR"
                        Case 49
                            H4040MK.Text = "ERR"
                            H4041MK.Text = "ERR"
                        Case 50
                            H4050MK.Text = "ERR"
                            H4051MK.Text = "ERR"
                        Case 51
                            H4060MK.Text = "ERR"
                            H4061MK.Text = "ERR"
                        Case 52
                            H4070MK.Text = "ERR"
                            H4071MK.Text = "ERR"
                        Case 53
                            H4080MK.Text = "ERR"
                            H4081MK.Text = "ERR"
                        Case 54
                            H4090MK.Text = "ERR"
                            H4091MK.Text = "ERR"
                        Case 55
                            H4100MK.Text = "ERR"
                            H4101MK.Text = "ERR"
                        Case 56
                            H4110MK.Text = "ERR"
                            H4111MK.Text = "ERR"
                        Case 57
                            H4120MK.Text = "ERR"
                            H4121MK.Text = "ERR"
                        Case 58
                            H4130MK.Text = "ERR"
                            H4131MK.Text = "ERR"
                        Case 59
                            H4140MK.Text = "ERR"
                            H4141MK.Text = "ERR"
                        Case 60
                            H4150MK.Text = "ERR"
                            H4151MK.Text = "ERR"
                    End Select
                    ' Only the smallest flagged offset is kept. Because this pass runs first, any
                    ' '×' day wins the focus over every '△' day.
                    If ERR_FOCUS = 0 Then ERR_FOCUS = i
                End If
            Next
            '△
            xkikan = gﾈﾝﾄﾞ
            ' The second pass uses the same offsets and marker mapping but looks for '△'. It runs
            ' after the "ERR" pass, so a day that matches both ends up showing "CHK".
            For i As Integer = 1 To 60 Step 1
                Dim xkikan2 As Date = DateAdd("d", i, xkikan)
                ' This filter differs from the first pass only in the 正誤 value, so the two loops
                ' must stay in step if the mapping ever changes.
                If chekk.Exist(1, "EH81F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & xkikan2 & "'") = True Then
                    Select Case i
                        Case 1
                            H1010MK.Text = "CHK"
                            H1011MK.Text = "CHK"
                        Case 2
                            H1020MK.Text = "CHK"
                            H1021MK.Text = "CHK"
                        Case 3
                            H1030MK.Text = "CHK"
                            H1031MK.Text = "CHK"
                        Case 4
                            H1040MK.Text = "CHK"
                            H1041MK.Text = "CHK"
                        Case 5
                            H1050MK.Text = "CHK"
                            H1051MK.Text = "CHK"
                        Case 6
                            H1060MK.Text = "CHK"
                            H1061MK.Text = "CHK"
                        Case 7
                            H1070MK.Text = "CHK"
                            H1071MK.Text = "CHK"
                        Case 8
                            H1080MK.Text = "CHK"
                            H1081MK.Text = "CHK"
                        Case 9
                            H1090MK.Text = "CHK"
                            H1091MK.Text = "CHK"
                        Case 10
                            H1100MK.Text = "CHK"
                            H1101MK.Text = "CHK"
                        Case 11
                            H1110MK.Text = "CHK"
                            H1111MK.Text = "CHK"
                        Case 12
                            H1120MK.Text = "CHK"
                            H1121MK.Text = "CHK"
                        Case 13
                            H1130MK.Text = "CHK"
                            H1131MK.Text = "CHK"
                        Case 14
                            H1140MK.Text = "CHK"
                            H1141MK.Text = "CHK"
                        Case 15
                            H1150MK.Text = "CHK"
                            H1151MK.Text = "CHK"
                        Case 16
                            H2010MK.Text = "CHK"
                            H2011MK.Text = "CHK"
                        Case 17
                            H2020MK.Text = "CHK"
                            H2021MK.Text = "CHK"
                        Case 18
                            H2030MK.Text = "CHK"
                            H2031MK.Text = "CHK"
                        Case 19
                            H2040MK.Text = "CHK"
                            H2041MK.Text = "CHK"
                        Case 20
                            H2050MK.Text = "CHK"
                            H2051MK.Text = "CHK"
                        Case 21
                            H2060MK.Text = "CHK"
                            H2061MK.Text = "CHK"
                        Case 22
                            H2070MK.Text = "CHK"
                            H2071MK.Text = "CHK"
                        Case 23
                            H2080MK.Text = "CHK"
                            H2081MK.Text = "CHK"
                        Case 24
                            H2090MK.Text = "CHK"
                            H2091MK.Text = "CHK"
                        Case 25
                            H2100MK.Text = "CHK"
                            H2101MK.Text = "CHK"
                        Case 26
                            H2110MK.Text = "CHK"
                            H2111MK.Text = "CHK"
                        Case 27
                            H2120MK.Text = "CHK"
                            H2121MK.Text = "CHK"
                        Case 28
                            H2130MK.Text = "CHK"
                            H2131MK.Text = "CHK"
                        Case 29
                            H2140MK.Text = "CHK"
                            H2141MK.Text = "CHK"
                        Case 30
                            H2150MK.Text = "CHK"
                            H2151MK.Text = "CHK"
                        Case 31
                            H3010MK.Text = "CHK"
                            H3011MK.Text = "CHK"
                        Case 32
                            H3020MK.Text = "CHK"
                            H3021MK.Text = "CHK"
                        Case 33
                            H3030MK.Text = "CHK"
                            H3031MK.Text = "CHK"
                        Case 34
                            H3040MK.Text = "CHK"
                            H3041MK.Text = "CHK"
                        Case 35
                            H3050MK.Text = "CHK"
                            H3051MK.Text = "CHK"
                        Case 36
                            H3060MK.Text = "CHK"
                            H3061MK.Text = "CHK"
                        Case 37
                            H3070MK.Text = "CHK"
                            H3071MK.Text = "CHK"
                        Case 38
                            H3080MK.Text = "CHK"
                            H3081MK.Text = "CHK"
                        Case 39
                            H3090MK.Text = "CHK"
                            H3091MK.Text = "CHK"
                        Case 40
                            H3100MK.Text = "CHK"
                            H3101MK.Text = "CHK"
                        Case 41
                            H3110MK.Text = "CHK"
                            H3111MK.Text = "CHK"
                        Case 42
                            H3120MK.Text = "CHK"
                            H3121MK.Text = "CHK"
                        Case 43
                            H3130MK.Text = "CHK"
                            H3131MK.Text = "CHK"
                        Case 44
                            H3140MK.Text = "CHK"
                            H3141MK.Text = "CHK"
                        Case 45
                            H3150MK.Text = "CHK"
                            H3151MK.Text = "CHK"
                        Case 46
                            H4010MK.Text = "CHK"
                            H4011MK.Text = "CHK"
                        Case 47
                            H4020MK.Text = "CHK"
                            H4021MK.Text = "CHK"
                        Case 48
                            H4030MK.Text = "CHK"
                            H4031MK.Text = "CHK"
                        Case 49
                            H4040MK.Text = "CHK"
                            H4041MK.Text = "CHK"
                        Case 50
                            H4050MK.Text = "CHK"
                            H4051MK.Text = "CHK"
                        Case 51
                            H4060MK.Text = "CHK"
                            H4061MK.Text = "CHK"
                        Case 52
                            H4070MK.Text = "CHK"
                            H4071MK.Text = "CHK"
                        Case 53
                            H4080MK.Text = "CHK"
                            H4081MK.Text = "CHK"
                        Case 54
                            H4090MK.Text = "CHK"
                            H4091MK.Text = "CHK"
                        Case 55
                            H4100MK.Text = "CHK"
                            H4101MK.Text = "CHK"
                        Case 56
                            H4110MK.Text = "CHK"
                            H4111MK.Text = "CHK"
                        Case 57
                            H4120MK.Text = "CHK"
                            H4121MK.Text = "CHK"
                        Case 58
                            H4130MK.Text = "CHK"
                            H4131MK.Text = "CHK"
                        Case 59
                            H4140MK.Text = "CHK"
                            H4141MK.Text = "CHK"
                        Case 60
                            H4150MK.Text = "CHK"
                            H4151MK.Text = "CHK"
                    End Select
                    ' This records an offset only when the first pass found none, so focus falls
                    ' to the first '△' day only when there are no '×' days.
                    If ERR_FOCUS = 0 Then ERR_FOCUS = i
                End If
            Next

            '最初にERRを見つけたフィールドへフォーカスセット
            If ERR_FOCUS <> 0 Then
                ' The control ID is "H0011" plus the offset as two digits; for example, offset 7
                ' gives "H001107". If no such control exists, the cast yields Nothing and the
                ' Focus call throws, which lands in the Catch and makes the method return False.
                CType(Page.FindControl("H0011" & ERR_FOCUS.ToString("00")), TextBox).Focus()
            End If

            ' This flag is set and the object is placed in Session("Param") before HPRINT.aspx is
            ' opened with P=ERR1. The print page is opened whether or not any slot was flagged.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' True means the checks ran to completion; it says nothing about how many "ERR" or
            ' "CHK" marks were set.
            Data_Check = True
        Catch ex As Exception
            Call JMsgBox("Data_Check", ex.Message)
        Finally
            ' Close runs on both the success and the failure path, but only for failures that
            ' happen inside the Try.
            chekk.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds the single select statement that both Data_Set overloads run. HENY09F11 rows are
    ''' picked by the year and the two key numbers and left-joined to HENY09F12 on the same three
    ''' columns. Each column gets a tb1_ or tb2_ prefix so that same-named columns from the two
    ''' tables, such as UPDCHK, stay distinct in the reader.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Sql_Select_Set = ""
        Dim Sql_command As String = ""

        ' Every column is aliased with its table prefix, so code that reads the reader by name
        ' must use these aliases, for example tb2_H1501.
        Sql_command = "select "
        Sql_command = Sql_command & " tb1.DIV as tb1_DIV"
        Sql_command = Sql_command & ",tb1.NENDO as tb1_NENDO"
        Sql_command = Sql_command & ",tb1.TCD as tb1_TCD"
        Sql_command = Sql_command & ",tb1.HCD as tb1_HCD"
        Sql_command = Sql_command & ",tb1.H0011 as tb1_H0011"
        Sql_command = Sql_command & ",tb1.H0012 as tb1_H0012"
        Sql_command = Sql_command & ",tb1.H0014 as tb1_H0014"
        Sql_command = Sql_command & ",tb1.H0015 as tb1_H0015"
        Sql_command = Sql_command & ",tb1.H0016 as tb1_H0016"
        Sql_command = Sql_command & ",tb1.H0161 as tb1_H0161"
        Sql_command = Sql_command & ",tb1.H0001 as tb1_H0001"
        Sql_command = Sql_command & ",tb1.H0010 as tb1_H0010"
        Sql_command = Sql_command & ",tb1.H0013 as tb1_H0013"
        Sql_command = Sql_command & ",tb1.H0017 as tb1_H0017"
        Sql_command = Sql_command & ",tb1.H0018 as tb1_H0018"
        Sql_command = Sql_command & ",tb1.H0019 as tb1_H0019"
        Sql_command = Sql_command & ",tb1.入力フラグ as tb1_入力フラグ"
        Sql_command = Sql_command & ",tb2.H0151 as tb2_H0151"
        Sql_command = Sql_command & ",tb2.H1501 as tb2_H1501"
        Sql_command = Sql_command & ",tb2.H1502 as tb2_H1502"
        Sql_command = Sql_command & ",tb2.H1503 as tb2_H1503"
        Sql_command = Sql_command & ",tb2.H1311 as tb2_H1311"
        Sql_command = Sql_command & ",tb2.H1504 as tb2_H1504"
        Sql_command = Sql_command & ",tb2.H1505 as tb2_H1505"
        Sql_command = Sql_command & ",tb2.H1506 as tb2_H1506"
        Sql_command = Sql_command & ",tb2.H1508 as tb2_H1508"
        Sql_command = Sql_command & ",tb2.H1509 as tb2_H1509"
        Sql_command = Sql_command & ",tb2.H2501 as tb2_H2501"
        Sql_command = Sql_command & ",tb2.H2502 as tb2_H2502"
        Sql_command = Sql_command & ",tb2.H2503 as tb2_H2503"
        Sql_command = Sql_command & ",tb2.H2311 as tb2_H2311"
        Sql_command = Sql_command & ",tb2.H2504 as tb2_H2504"
        Sql_command = Sql_command & ",tb2.H2505 as tb2_H2505"
        Sql_command = Sql_command & ",tb2.H2506 as tb2_H2506"
        Sql_command = Sql_command & ",tb2.H2508 as tb2_H2508"
        Sql_command = Sql_command & ",tb2.H2509 as tb2_H2509"
        Sql_command = Sql_command & ",tb2.H3501 as tb2_H3501"
        Sql_command = Sql_command & ",tb2.H3502 as tb2_H3502"
        Sql_command = Sql_command & ",tb2.H3503 as tb2_H3503"
        Sql_command = Sql_command & ",tb2.H3504 as tb2_H3504"
        Sql_command = Sql_command & ",tb2.H3505 as tb2_H3505"
        Sql_command = Sql_command & ",tb2.H3508 as tb2_H3508"
        Sql_command = Sql_command & ",tb2.H3509 as tb2_H3509"
        Sql_command = Sql_command & ",tb2.H4501 as tb2_H4501"
        Sql_command = Sql_command & ",tb2.H4502 as tb2_H4502"
        Sql_command = Sql_command & ",tb2.H4503 as tb2_H4503"
        Sql_command = Sql_command & ",tb2.H4504 as tb2_H4504"
        Sql_command = Sql_command & ",tb2.H4505 as tb2_H4505"
        Sql_command = Sql_command & ",tb2.H4508 as tb2_H4508"
        Sql_command = Sql_command & ",tb2.H4509 as tb2_H4509"
        ' Both tables' UPDCHK values are returned under separate aliases, so each table's stamp
        ' can be read separately.
        Sql_command = Sql_command & ",tb1.UPDCHK as tb1_UPDCHK"
        Sql_command = Sql_command & ",tb2.UPDCHK as tb2_UPDCHK"
        Sql_command = Sql_command & " from HENY09F11 as tb1"
        ' The left join keeps the HENY09F11 row even when no HENY09F12 row matches; in that case
        ' every tb2_ column comes back as NULL.
        Sql_command = Sql_command & " left join HENY09F12 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The year is inserted in quotes, while the two key numbers are inserted unquoted as
        ' numeric literals. The extra HCD range means that a key number outside 1 to 887 (001 is
        ' read as the number 1) matches no rows, so Data_Set succeeds without filling the screen.
        Sql_command = Sql_command & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   tb1.HCD between 001 and 887"
        Sql_command = Sql_command & ";"

        ' The finished text, ending in a semicolon, is returned as is; this function runs no query
        ' itself.
        Sql_Select_Set = Sql_command

    End Function

End Class
