' Loads, updates and checks the data behind page H082FZ画. Data_Set runs the Sql_Select_Set query,
' which joins HENY092F21 to HENY092F22 for the current gﾈﾝﾄﾞ and the two codes, and passes each
' row to Gamen_Set. Data_Update runs Sql_Update_Set_01 and then Sql_Update_Set_02, and treats a
' zero result from either one as a change made by another user. After success it copies a new
' 20-character stamp across gupdchk and into Session("UpdChk"). Each of these two has two
' overloads: one opens its own "kokuho" connection and reports errors through JMsgBox, and the
' other uses the caller's OdbcDbIf, writes errors to the log and rethrows them. Data_Check runs
' the ClsCheck routines, marks up to 60 day slots as ERR or CHK, focuses the first flagged slot
' and opens the error print window.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Partial Public Class H082FZ画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Opens its own "kokuho" connection, runs the select and hands every row to Gamen_Set in
    ''' reader order. It returns True only when the connect, the query and all the rows finish
    ''' without an exception. Errors are shown with JMsgBox and are not thrown, so a caller sees
    ''' only False.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim rtn As Boolean = False
        Dim sSql As String = ""
        Dim reader As OdbcDataReader = Nothing
        Dim cn As OdbcDbIf = New OdbcDbIf

        ' The function name is the result variable, so setting it to False here means any
        ' exception leaves the result False.
        Data_Set = False

        ' The SQL is built before the Try, so an exception raised while building it reaches the
        ' caller instead of JMsgBox.
        sSql = Sql_Select_Set()

        Try

            'DB接続
            cn.Connect("kokuho")

            'ＳＱＬ文実行
            reader = cn.ExecuteSql2(sSql, -1)

            ' An empty result skips Gamen_Set and still returns True, so this call leaves the
            ' screen fields unchanged.
            If reader.HasRows = True Then
                While (reader.Read())
                    Gamen_Set(reader)
                End While
            End If

            cn.Disconnect()

            ' On success the reader is disposed after the connection is closed; the Catch does both
            ' after an exception.
            reader.Dispose()

            Data_Set = True

        Catch oExcept As Exception
            ' The reader is still Nothing if Connect or ExecuteSql2 threw before it was assigned,
            ' so it is checked before it is disposed.
            If reader IsNot Nothing Then reader.Dispose()
            cn.Disconnect()
            ' The first argument is the name shown alongside the exception text in the message
            ' box.
            JMsgBox("Data_Set", oExcept.Message)

        End Try
    End Function

    ''' <summary>
    ''' Uses a connection that the caller has already opened and that the caller owns, so nothing is
    ''' connected or disconnected here. A caught error is logged and then rethrown. The function
    ''' therefore returns True or throws, and never returns False.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim reader As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim rtn As Boolean = False


        ' Mname holds this method's name at run time, and the log entry below records it.
        Dim Mname As String = Reflection.MethodBase.GetCurrentMethod().Name

        sSql = Sql_Select_Set()

        Try

            'ＳＱＬ文実行
            reader = db.ExecuteSql2(sSql, -1)

            If reader.HasRows = True Then
                While (reader.Read())
                    Gamen_Set(reader)
                End While
            End If

            ' Reached when every row was read without an exception; otherwise the Catch disposes the
            ' reader before rethrowing.
            reader.Dispose()

            rtn = True

        Catch oExcept As Exception
            '移送データ格納
            Dim userhostaddress As String =
               System.Web.HttpContext.Current.Request.UserHostAddress
            ' The browser name and version are joined with no separator: a name "X" and a version
            ' "5.0" give "X5.0".
            Dim browserInfo As String =
               Request.Browser.Browser + Request.Browser.Version

            ' Fills cm.ErrorLogMessageFormat in this order: client address, browser, guserid, the
            ' page name, the method name, then the exception's source and message.
            cm.LogWrite(
               String.Format(cm.ErrorLogMessageFormat,
                   userhostaddress,
                   browserInfo,
                   guserid, "H082FZ画", Mname, oExcept.Source, oExcept.Message))
            If reader IsNot Nothing Then reader.Dispose()
            ' The exception goes back to the caller after logging, so the caller can roll back any
            ' work it holds on the same connection.
            Throw oExcept
        End Try

        Return rtn
    End Function

    ''' <summary>
    ''' Opens its own connection and runs both update statements inside one transaction. The stamp
    ''' in gupdchk(1), gupdchk(2) and the session is replaced only after the commit. Any failure,
    ''' including either statement changing nothing, rolls back both statements and shows the
    ''' message through JMsgBox.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim sSql As String = ""
        Dim cn As OdbcDbIf = New OdbcDbIf
        Dim cn_Open As Boolean = False

        Data_Update = False

        'データ更新
        Dim dt As DateTime = DateTime.Now
        ' gupdchk(0) is written before the Try, so it keeps the new stamp even when the update
        ' later fails. In that case it no longer matches gupdchk(1) and gupdchk(2).
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        ' The stamp is 19 characters of date and time followed by the three-digit millisecond
        ' count, so it always has at least 20 characters and this cut cannot fail.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'DB接続
            cn.Connect("kokuho")
            ' The flag is set only after Connect returns, so if connecting itself fails, the Catch
            ' skips the rollback and the disconnect.
            cn_Open = True

            'トランザクション開始
            cn.BeginTransaction()

            'ＳＱＬ文生成
            sSql = Sql_Update_Set_01()

            'ＳＱＬ文実行
            If cn.ExecuteSql5(sSql, -1) = 0 Then
                ' A zero result from ExecuteSql5 throws this message, which sends control to the
                ' Catch and rolls back the transaction.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            sSql = Sql_Update_Set_02()

            'ＳＱＬ文実行
            If cn.ExecuteSql5(sSql, -1) = 0 Then
                ' A zero result here also rolls back the first statement, even though that
                ' statement already succeeded inside the same transaction.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            'コミット
            cn.CommitTransaction()

            'DB切断
            cn.Disconnect()

            ' Elements 1 and 2 receive the stamp only after the commit, so a failed update leaves
            ' them at their earlier value.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch oExcept As Exception
            'ロールバック
            If cn_Open = True Then
                ' Rollback runs only when the connection was opened, and then the connection is
                ' closed.
                cn.RollbackTransaction()
                'DB切断
                cn.Disconnect()
            End If
            JMsgBox("Data_Updatet", oExcept.Message)
        End Try
    End Function

    ''' <summary>
    ''' Runs the same two statements on the caller's connection but does not begin or commit a
    ''' transaction, so the caller decides whether the work is committed. An error is logged and
    ''' rethrown, so this overload returns True or throws.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim sSql As String = ""
        Data_Update = False
        Dim Mname As String = Reflection.MethodBase.GetCurrentMethod().Name

        Dim dt As DateTime = DateTime.Now
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        ' Same 20-character stamp as in the other overload: only the first digit of the
        ' three-digit milliseconds survives.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'ＳＱＬ文生成
            sSql = Sql_Update_Set_01()

            'ＳＱＬ文実行
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            sSql = Sql_Update_Set_02()

            'ＳＱＬ文実行
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The stamp is copied and the session is updated here, before the caller commits. If
            ' the caller later rolls back, gupdchk and Session("UpdChk") already hold the new
            ' stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch oExcept As Exception

            '移送データ格納
            Dim userhostaddress As String =
               System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browserInfo As String =
               Request.Browser.Browser + Request.Browser.Version

            cm.LogWrite(
               String.Format(cm.ErrorLogMessageFormat,
                   userhostaddress,
                   browserInfo,
                   guserid, "H082FZ画", Mname, oExcept.Source, oExcept.Message))
            ' Rethrowing lets the caller roll back its own transaction after the log entry has
            ' been written.
            Throw oExcept
        End Try
    End Function
    ''' <summary>
    ''' Runs the checks through ClsCheck, then scans 60 consecutive days after gﾈﾝﾄﾞ twice, first
    ''' for '×' rows and then for '△' rows. It writes "ERR" or "CHK" into the pair of labels for
    ''' each matching day. It returns True once the print window has been requested; any exception
    ''' in the Try is shown with JMsgBox and returns False.
    ''' </summary>
    Private Function Data_Check() As Boolean
        'チェック処理
        Data_Check = False
        ' Open and the field copies run before the Try, so an exception there reaches the caller
        ' and the Close in the Finally does not run.
        Dim ClsCheck As ClsCheck = New ClsCheck

        'データチェック用共通クラスの変数に値セット
        ClsCheck.Open()
        ' The checker gets its own copies of the page's two codes, gﾈﾝｹﾞﾂ, gﾈﾝﾄﾞ and gdiv before
        ' any check routine is called.
        ClsCheck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ClsCheck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ClsCheck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ClsCheck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ClsCheck.gdiv = gdiv

        Try

            '確認用に一覧のラベルクリア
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


            Dim dt As Date
            Dim enddt As Date

            ' 0 means no day has been flagged; any other value is the day index from 1 to 60 that
            ' will receive focus.
            Dim errFocus As Integer : errFocus = 0


            ' These four calls run once, before both scans; the scans below only query the results
            ' through Exist.
            ClsCheck.HJERR削()
            ClsCheck.HJERRW削()
            ClsCheck.H082FZCHK(0)
            ClsCheck.HJERR作(1)
            ' Day 1 is the day after this date, because idt starts at 1, so the date in gﾈﾝﾄﾞ
            ' itself is never looked up.
            dt = gﾈﾝﾄﾞ

            'エラーチェック
            For idt = 1 To 60
                ' enddt is dt plus idt days: idt = 1 gives the next day and idt = 60 gives the day
                ' 60 days later.
                enddt = DateAdd("d", idt, dt)
                ' enddt is turned into text by the string concatenation, so the TUKI match depends
                ' on how the Date converts to a string.
                If ClsCheck.Exist(1, "EH82F02", _
                                  "HJERR", _
                                  "ERRCD", _
                                  "正誤 = '×' And TUKI ='" & enddt & "'") Then
                    ' Day idt maps to group (idt - 1) \ 15 + 1 and slot (idt - 1) Mod 15 + 1. For
                    ' idt = 17 that is group 2, slot 2, so the labels are H2020MK and H2021MK.
                    Select Case idt
                        Case 1
                            H1010MK.Text = "ERR" : H1011MK.Text = "ERR"
                        Case 2
                            H1020MK.Text = "ERR" : H1021MK.Text = "ERR"
                        Case 3
                            H1030MK.Text = "ERR" : H1031MK.Text = "ERR"
                        Case 4
                            H1040MK.Text = "ERR" : H1041MK.Text = "ERR"
                        Case 5
                            H1050MK.Text = "ERR" : H1051MK.Text = "ERR"
                        Case 6
                            H1060MK.Text = "ERR" : H1061MK.Text = "ERR"
                        Case 7
                            H1070MK.Text = "ERR" : H1071MK.Text = "ERR"
                        Case 8
                            H1080MK.Text = "ERR" : H1081MK.Text = "ERR"
                        Case 9
                            H1090MK.Text = "ERR" : H1091MK.Text = "ERR"
                        Case 10
                            H1100MK.Text = "ERR" : H1101MK.Text = "ERR"
                        Case 11
                            H1110MK.Text = "ERR" : H1111MK.Text = "ERR"
                        Case 12
                            H1120MK.Text = "ERR" : H1121MK.Text = "ERR"
                        Case 13
                            H1130MK.Text = "ERR" : H1131MK.Text = "ERR"
                        Case 14
                            H1140MK.Text = "ERR" : H1141MK.Text = "ERR"
                        Case 15
                            H1150MK.Text = "ERR" : H1151MK.Text = "ERR"
                        Case 16
                            H2010MK.Text = "ERR" : H2011MK.Text = "ERR"
                        Case 17
                            H2020MK.Text = "ERR" : H2021MK.Text = "ERR"
                        Case 18
                            H2030MK.Text = "ERR" : H2031MK.Text = "ERR"
                        Case 19
                            H2040MK.Text = "ERR" : H2041MK.Text = "ERR"
                        Case 20
                            H2050MK.Text = "ERR" : H2051MK.Text = "ERR"
                        Case 21
                            H2060MK.Text = "ERR" : H2061MK.Text = "ERR"
                        Case 22
                            H2070MK.Text = "ERR" : H2071MK.Text = "ERR"
                        Case 23
                            H2080MK.Text = "ERR" : H2081MK.Text = "ERR"
                        Case 24
                            H2090MK.Text = "ERR" : H2091MK.Text = "ERR"
                        Case 25
                            H2100MK.Text = "ERR" : H2101MK.Text = "ERR"
                        Case 26
                            H2110MK.Text = "ERR" : H2111MK.Text = "ERR"
                        Case 27
                            H2120MK.Text = "ERR" : H2121MK.Text = "ERR"
                        Case 28
                            H2130MK.Text = "ERR" : H2131MK.Text = "ERR"
                        Case 29
                            H2140MK.Text = "ERR" : H2141MK.Text = "ERR"
                        Case 30
                            H2150MK.Text = "ERR" : H2151MK.Text = "ERR"
                        Case 31
                            H3010MK.Text = "ERR" : H3011MK.Text = "ERR"
                        Case 32
                            H3020MK.Text = "ERR" : H3021MK.Text = "ERR"
                        Case 33
                            H3030MK.Text = "ERR" : H3031MK.Text = "ERR"
                        Case 34
                            H3040MK.Text = "ERR" : H3041MK.Text = "ERR"
                        Case 35
                            H3050MK.Text = "ERR" : H3051MK.Text = "ERR"
                        Case 36
                            H3060MK.Text = "ERR" : H3061MK.Text = "ERR"
                        Case 37
                            H3070MK.Text = "ERR" : H3071MK.Text = "ERR"
                        Case 38
                            H3080MK.Text = "ERR" : H3081MK.Text = "ERR"
                        Case 39
                            H3090MK.Text = "ERR" : H3091MK.Text = "ERR"
                        Case 40
                            H3100MK.Text = "ERR" : H3101MK.Text = "ERR"
                        Case 41
                            H3110MK.Text = "ERR" : H3111MK.Text = "ERR"
                        Case 42
                            H3120MK.Text = "ERR" : H3121MK.Text = "ERR"
                        Case 43
                            H3130MK.Text = "ERR" : H3131MK.Text = "ERR"
                        Case 44
                            H3140MK.Text = "ERR" : H3141MK.Text = "ERR"
                        Case 45
                            H3150MK.Text = "ERR" : H3151MK.Text = "ERR"
                        Case 46
                            H4010MK.Text = "ERR" : H4011MK.Text = "ERR"
                        Case 47
                            H4020MK.Text = "ERR" : H4021MK.Text = "ERR"
                        Case 48
                            H4030MK.Text = "ERR" : H4031MK.Text = "ERR"
                        Case 49
                            H4040MK.Text = "ERR" : H4041MK.Text = "ERR"
                        Case 50
                            H4050MK.Text = "ERR" : H4051MK.Text = "ERR"
                        Case 51
                            H4060MK.Text = "ERR" : H4061MK.Text = "ERR"
                        Case 52
                            H4070MK.Text = "ERR" : H4071MK.Text = "ERR"
                        Case 53
                            H4080MK.Text = "ERR" : H4081MK.Text = "ERR"
                        Case 54
                            H4090MK.Text = "ERR" : H4091MK.Text = "ERR"
                        Case 55
                            H4100MK.Text = "ERR" : H4101MK.Text = "ERR"
                        Case 56
                            H4110MK.Text = "ERR" : H4111MK.Text = "ERR"
                        Case 57
                            H4120MK.Text = "ERR" : H4121MK.Text = "ERR"
                        Case 58
                            H4130MK.Text = "ERR" : H4131MK.Text = "ERR"
                        Case 59
                            H4140MK.Text = "ERR" : H4141MK.Text = "ERR"
                        Case 60
                            H4150MK.Text = "ERR" : H4151MK.Text = "ERR"
                    End Select
                    ' errFocus keeps the earliest day that has an error. Warning days set it only
                    ' when no day had an error, so an earlier warning never takes focus from a
                    ' later error.
                    If errFocus = 0 Then
                        errFocus = idt
                    End If
                End If
            Next idt

            'チェックのエラー
            dt = gﾈﾝﾄﾞ
            ' The same 60 days are scanned again for '△' rows. This scan writes "CHK"
            ' unconditionally, so a day that has both kinds of row ends up showing "CHK".
            For idt = 1 To 60
                enddt = DateAdd("d", idt, dt)
                If ClsCheck.Exist(1, "EH82F02", _
                                  "HJERR", _
                                  "ERRCD", _
                                  "正誤 = '△' And TUKI ='" & enddt & "'") Then
                    Select Case idt
                        Case 1
                            H1010MK.Text = "CHK" : H1011MK.Text = "CHK"
                        Case 2
                            H1020MK.Text = "CHK" : H1021MK.Text = "CHK"
                        Case 3
                            H1030MK.Text = "CHK" : H1031MK.Text = "CHK"
                        Case 4
                            H1040MK.Text = "CHK" : H1041MK.Text = "CHK"
                        Case 5
                            H1050MK.Text = "CHK" : H1051MK.Text = "CHK"
                        Case 6
                            H1060MK.Text = "CHK" : H1061MK.Text = "CHK"
                        Case 7
                            H1070MK.Text = "CHK" : H1071MK.Text = "CHK"
                        Case 8
                            H1080MK.Text = "CHK" : H1081MK.Text = "CHK"
                        Case 9
                            H1090MK.Text = "CHK" : H1091MK.Text = "CHK"
                        Case 10
                            H1100MK.Text = "CHK" : H1101MK.Text = "CHK"
                        Case 11
                            H1110MK.Text = "CHK" : H1111MK.Text = "CHK"
                        Case 12
                            H1120MK.Text = "CHK" : H1121MK.Text = "CHK"
                        Case 13
                            H1130MK.Text = "CHK" : H1131MK.Text = "CHK"
                        Case 14
                            H1140MK.Text = "CHK" : H1141MK.Text = "CHK"
                        Case 15
                            H1150MK.Text = "CHK" : H1151MK.Text = "CHK"
                        Case 16
                            H2010MK.Text = "CHK" : H2011MK.Text = "CHK"
                        Case 17
                            H2020MK.Text = "CHK" : H2021MK.Text = "CHK"
                        Case 18
                            H2030MK.Text = "CHK" : H2031MK.Text = "CHK"
                        Case 19
                            H2040MK.Text = "CHK" : H2041MK.Text = "CHK"
                        Case 20
                            H2050MK.Text = "CHK" : H2051MK.Text = "CHK"
                        Case 21
                            H2060MK.Text = "CHK" : H2061MK.Text = "CHK"
                        Case 22
                            H2070MK.Text = "CHK" : H2071MK.Text = "CHK"
                        Case 23
                            H2080MK.Text = "CHK" : H2081MK.Text = "CHK"
                        Case 24
                            H2090MK.Text = "CHK" : H2091MK.Text = "CHK"
                        Case 25
                            H2100MK.Text = "CHK" : H2101MK.Text = "CHK"
                        Case 26
                            H2110MK.Text = "CHK" : H2111MK.Text = "CHK"
                        Case 27
                            H2120MK.Text = "CHK" : H2121MK.Text = "CHK"
                        Case 28
                            H2130MK.Text = "CHK" : H2131MK.Text = "CHK"
                        Case 29
                            H2140MK.Text = "CHK" : H2141MK.Text = "CHK"
                        Case 30
                            H2150MK.Text = "CHK" : H2151MK.Text = "CHK"
                        Case 31
                            H3010MK.Text = "CHK" : H3011MK.Text = "CHK"
                        Case 32
                            H3020MK.Text = "CHK" : H3021MK.Text = "CHK"
                        Case 33
                            H3030MK.Text = "CHK" : H3031MK.Text = "CHK"
                        Case 34
                            H3040MK.Text = "CHK" : H3041MK.Text = "CHK"
                        Case 35
                            H3050MK.Text = "CHK" : H3051MK.Text = "CHK"
                        Case 36
                            H3060MK.Text = "CHK" : H3061MK.Text = "CHK"
                        Case 37
                            H3070MK.Text = "CHK" : H3071MK.Text = "CHK"
                        Case 38
                            H3080MK.Text = "CHK" : H3081MK.Text = "CHK"
                        Case 39
                            H3090MK.Text = "CHK" : H3091MK.Text = "CHK"
                        Case 40
                            H3100MK.Text = "CHK" : H3101MK.Text = "CHK"
                        Case 41
                            H3110MK.Text = "CHK" : H3111MK.Text = "CHK"
                        Case 42
                            H3120MK.Text = "CHK" : H3121MK.Text = "CHK"
                        Case 43
                            H3130MK.Text = "CHK" : H3131MK.Text = "CHK"
                        Case 44
                            H3140MK.Text = "CHK" : H3141MK.Text = "CHK"
                        Case 45
                            H3150MK.Text = "CHK" : H3151MK.Text = "CHK"
                        Case 46
                            H4010MK.Text = "CHK" : H4011MK.Text = "CHK"
                        Case 47
                            H4020MK.Text = "CHK" : H4021MK.Text = "CHK"
                        Case 48
                            H4030MK.Text = "CHK" : H4031MK.Text = "CHK"
                        Case 49
                            H4040MK.Text = "CHK" : H4041MK.Text = "CHK"
                        Case 50
                            H4050MK.Text = "CHK" : H4051MK.Text = "CHK"
                        Case 51
                            H4060MK.Text = "CHK" : H4061MK.Text = "CHK"
                        Case 52
                            H4070MK.Text = "CHK" : H4071MK.Text = "CHK"
                        Case 53
                            H4080MK.Text = "CHK" : H4081MK.Text = "CHK"
                        Case 54
                            H4090MK.Text = "CHK" : H4091MK.Text = "CHK"
                        Case 55
                            H4100MK.Text = "CHK" : H4101MK.Text = "CHK"
                        Case 56
                            H4110MK.Text = "CHK" : H4111MK.Text = "CHK"
                        Case 57
                            H4120MK.Text = "CHK" : H4121MK.Text = "CHK"
                        Case 58
                            H4130MK.Text = "CHK" : H4131MK.Text = "CHK"
                        Case 59
                            H4140MK.Text = "CHK" : H4141MK.Text = "CHK"
                        Case 60
                            H4150MK.Text = "CHK" : H4151MK.Text = "CHK"
                    End Select
                    If errFocus = 0 Then
                        errFocus = idt
                    End If
                End If
            Next idt

            'エラーテキスト位置移動
            If errFocus <> 0 Then
                ' The text box id is "H0011" followed by the day as two digits, so errFocus 7
                ' gives "H001107". If no control has that id, this line throws into the Catch, and
                ' the print window is then not opened.
                CType(Me.Page.FindControl("H0011" & errFocus.ToString("00")), TextBox).Focus()
            End If

            'エラー印刷画面表示
            pm.gikbn1 = 1
            Session("Param") = pm
            ' The print window opens whether or not any day was flagged, because errFocus is not
            ' tested here.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True

        Catch oExcept As Exception
            JMsgBox("Data_Check", oExcept.Message)
        Finally
            ' Close runs after both a successful check and an error reported through JMsgBox.
            ClsCheck.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds the select that Data_Set runs. Every column is aliased with its table prefix, so
    ''' columns that exist in both tables, such as UPDCHK, come back under distinct names:
    ''' tb1_UPDCHK and tb2_UPDCHK.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sSql As String = ""

        sSql = "select "
        sSql += " tb1.DIV as tb1_DIV"
        sSql += ",tb1.NENDO as tb1_NENDO"
        sSql += ",tb1.TCD as tb1_TCD"
        sSql += ",tb1.HCD as tb1_HCD"
        sSql += ",tb1.H0001 as tb1_H0001"
        sSql += ",tb1.H0011 as tb1_H0011"
        sSql += ",tb1.H0012 as tb1_H0012"
        sSql += ",tb1.H0014 as tb1_H0014"
        sSql += ",tb1.H0015 as tb1_H0015"
        sSql += ",tb1.H0016 as tb1_H0016"
        sSql += ",tb1.H0001 as tb1_H0001"
        sSql += ",tb1.H0010 as tb1_H0010"
        sSql += ",tb1.H0013 as tb1_H0013"
        sSql += ",tb1.H0017 as tb1_H0017"
        sSql += ",tb1.H0018 as tb1_H0018"
        sSql += ",tb1.H0019 as tb1_H0019"
        sSql += ",tb1.入力フラグ as tb1_入力フラグ"
        sSql += ",tb2.H0151 as tb2_H0151"
        sSql += ",tb2.H1501 as tb2_H1501"
        sSql += ",tb2.H1502 as tb2_H1502"
        sSql += ",tb2.H1503 as tb2_H1503"
        sSql += ",tb2.H1504 as tb2_H1504"
        sSql += ",tb2.H1505 as tb2_H1505"
        sSql += ",tb2.H1506 as tb2_H1506"
        sSql += ",tb2.H1508 as tb2_H1508"
        sSql += ",tb2.H1509 as tb2_H1509"
        sSql += ",tb2.H2501 as tb2_H2501"
        sSql += ",tb2.H2502 as tb2_H2502"
        sSql += ",tb2.H2503 as tb2_H2503"
        sSql += ",tb2.H2504 as tb2_H2504"
        sSql += ",tb2.H2505 as tb2_H2505"
        sSql += ",tb2.H2506 as tb2_H2506"
        sSql += ",tb2.H2508 as tb2_H2508"
        sSql += ",tb2.H2509 as tb2_H2509"
        sSql += ",tb2.H3501 as tb2_H3501"
        sSql += ",tb2.H3502 as tb2_H3502"
        sSql += ",tb2.H3503 as tb2_H3503"
        sSql += ",tb2.H3504 as tb2_H3504"
        sSql += ",tb2.H3505 as tb2_H3505"
        sSql += ",tb2.H3508 as tb2_H3508"
        sSql += ",tb2.H3509 as tb2_H3509"
        sSql += ",tb2.H4501 as tb2_H4501"
        sSql += ",tb2.H4502 as tb2_H4502"
        sSql += ",tb2.H4503 as tb2_H4503"
        sSql += ",tb2.H4504 as tb2_H4504"
        sSql += ",tb2.H4505 as tb2_H4505"
        sSql += ",tb2.H4508 as tb2_H4508"
        sSql += ",tb2.H4509 as tb2_H4509"
        sSql += ",tb1.UPDCHK as tb1_UPDCHK"
        sSql += ",tb2.UPDCHK as tb2_UPDCHK"

        sSql += " from HENY092F21 as tb1"

        ' The left join keeps a HENY092F21 row even when HENY092F22 has no row with the same
        ' NENDO, TCD and HCD; the tb2 columns are then null.
        sSql += " left join HENY092F22 as tb2 on tb1.NENDO =  tb2.NENDO " _
                & "and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gﾈﾝﾄﾞ is placed inside quotes, while both codes are inserted bare through ToString. The
        ' range limits HCD further: with HCD 888 no row is returned, and Data_Set still reports
        ' success with nothing set on the screen.
        sSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
                & "  and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                & "  and   tb1.HCD between 001 and 887"
        ' The statement ends with a semicolon before it is passed to ExecuteSql2.
        sSql += ";"


        Sql_Select_Set = sSql
    End Function

End Class
