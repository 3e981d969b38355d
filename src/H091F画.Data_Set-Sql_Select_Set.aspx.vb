' Loads one record from two joined tables into the screen for the selected year, prefecture number
' and insurer number, writes edits back under an update stamp, and runs a check that labels items
' ERR or CHK. Loading and updating each come in two forms. One opens its own "kokuho" connection
' and shows failures through JMsgBox, returning False. The other uses a caller's OdbcDbIf, logs
' the failure and rethrows, leaving connect, commit and rollback to the caller. Data_Update puts a
' fresh stamp in gupdchk(0) before the update SQL is built, and copies it to the other slots and
' Session("UpdChk") only after both statements succeed.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports LIBCSV
Imports LIBCMN
Imports LIBDB
Imports LIBOUTPUT
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web

Partial Public Class H091F画
    Inherits System.Web.UI.Page

    '共通情報
    Dim gﾈﾝｹﾞﾂ As Date                              '処理年月
    ''' <summary>
    ''' Copied into the ClsCheck instance in Data_Check, together with the year, prefecture and
    ''' insurer fields, before any check runs.
    ''' </summary>
    Dim gdiv As Integer
    Dim gikbn1 As Integer                           '医療１画面住所移動区分
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)

    ''' <summary>
    ''' データセット処理(1:オーバーロードなし)
    ''' </summary>
    ''' <remarks>ボタン、検索処理用</remarks>
    Private Function Data_Set() As Boolean

        ' Stand-alone load. It opens its own connection, runs the query from Sql_Select_Set and
        ' passes each row to Gamen_Set, then disconnects. Any failure is shown to the user and
        ' turned into a False return instead of being thrown.
        Dim dr As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim odbc As New OdbcDbIf
        Dim ret As Boolean = False

        ' The query is built outside the Try, so an exception while concatenating it is not caught
        ' here.
        sql = Sql_Select_Set()

        Try
            '接続
            odbc.Connect("kokuho")
            dr = odbc.ExecuteSql2(sql, -1)
            ' With no matching rows, Gamen_Set is never called and the controls keep their current
            ' values, yet the method still returns True.
            If dr.HasRows Then
                ' Gamen_Set runs once per row in read order, so a later row is applied after an
                ' earlier one.
                While dr.Read
                    '画面セット
                    Gamen_Set(dr)
                End While
            End If
            '切断
            odbc.Disconnect()
            dr.Dispose()
            ' Reached only when connect, query and every Gamen_Set call finished without throwing.
            ret = True

        Catch ex As Exception
            ' dr is still Nothing if Connect or ExecuteSql2 failed, hence the check. Disconnect is
            ' called even when Connect itself was what failed.
            If dr IsNot Nothing Then dr.Dispose()
            odbc.Disconnect()
            '共通例外処理
            JMsgBox("Data_Set", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' データセット処理(2:オーバーロードあり)
    ''' </summary>
    ''' <param name="db"></param>
    ''' <remarks>コピーボタン(ボタン2)用</remarks>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        ' Load on a connection the caller already opened, for use inside a larger unit of work. It
        ' never connects or disconnects. The result is True or an exception, never False.
        Dim dr As OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim ret As Boolean = False
        Dim methodname As String
        ' The method name is taken at run time so the log line names the overload's method.
        methodname = MethodInfo.GetCurrentMethod.Name

        sql = Sql_Select_Set()

        Try
            '実行
            dr = db.ExecuteSql2(sql, -1)
            If dr.HasRows Then
                While dr.Read
                    '画面セット
                    Gamen_Set(dr)
                End While
            End If
            dr.Dispose()
            ret = True

        Catch ex As Exception
            '共通例外処理
            Dim userip As String = HttpContext.Current.Request.UserHostAddress
            ' The log line is filled with client IP, browser name plus version, guserid, page
            ' name, method name, exception source and message, in the order
            ' cm.ErrorLogMessageFormat expects.
            Dim useragent As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userip, useragent, guserid, "H091F画", methodname, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' The reader is disposed first, then the exception is passed up so the caller can
            ' decide about its transaction. Because of this rethrow, ret is returned only as True.
            Throw ex
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' データ更新処理(1：オーバーロードなし)
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean

        ' Stand-alone update. It opens a connection and a transaction, runs the two update
        ' statements, and commits only if each one changed at least one row. On any failure it
        ' rolls back, shows the message and returns False.
        Dim sql As String = ""
        Dim db As New OdbcDbIf
        ' Tells the Catch block whether there is a connection to roll back and close.
        Dim oritran As Boolean = False
        Dim ret As Boolean = False   '処理結果（True:成功、False:失敗）
        Dim wk_datetime As DateTime
        wk_datetime = DateTime.Now()
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) followed by the millisecond
        ' zero-padded to three digits, then cut to 20 characters. The result is always at least 20
        ' characters, so Substring never throws. Only the millisecond's first digit survives: 7 ms
        ' ends in "0", 700 ms in "7", and 345 ms in "3".
        gupdchk(0) = wk_datetime.ToString("yyyy/MM/dd HH:mm:ss") & wk_datetime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            db.Connect("kokuho")
            ' Set right after Connect succeeds. If Connect throws, the Catch skips rollback and
            ' disconnect because nothing was opened.
            oritran = True
            db.BeginTransaction()

            ' gupdchk(0) already holds the new stamp when this SQL is built.
            sql = Sql_Update_Set_01()
            ' ExecuteSql5 yields a row count here. Zero is treated as another user having changed
            ' the data first, and the thrown message tells the user to return to the menu.
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' A zero count on this second statement also undoes the first statement's changes,
            ' because both run in the same transaction.
            sql = Sql_Update_Set_02()
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            db.CommitTransaction()
            db.Disconnect()

            ' The other two slots and the session copy get the new stamp only after a commit. A
            ' failed update therefore leaves them at the previous stamp while slot 0 already holds
            ' the new one.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ret = True

        Catch ex As Exception

            If oritran = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            ' The user sees the exception text, either the concurrency message above or a database
            ' error. The method then returns False.
            JMsgBox("Data_Updatet", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' データ更新処理(2：オーバーロードあり)
    ''' </summary>
    ''' <param name="db"></param>
    ''' <remarks></remarks>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' Update on the caller's connection, and inside the caller's transaction if it has one. It
        ' neither begins, commits nor rolls back anything. A zero row count becomes an exception
        ' that is logged and rethrown.
        Dim sql As String = ""
        Dim ret As Boolean = False   '処理結果（True:成功、False:失敗）
        Dim methodname As String
        methodname = MethodInfo.GetCurrentMethod.Name

        Dim wk_datetime As DateTime
        wk_datetime = DateTime.Now()
        ' Same 20-character stamp as in the stand-alone overload, written before either update SQL
        ' is built.
        gupdchk(0) = wk_datetime.ToString("yyyy/MM/dd HH:mm:ss") & wk_datetime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            ' Runs directly on db. Whether a later failure undoes this statement depends on the
            ' caller's transaction.
            Sql = Sql_Update_Set_01()
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Sql = Sql_Update_Set_02()
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Reached only when both statements reported at least one row, so the session copy
            ' changes only on full success.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ret = True

        Catch ex As Exception
            '共通例外処理
            Dim userip As String = HttpContext.Current.Request.UserHostAddress
            Dim useragent As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userip, useragent, guserid, "H091F画", methodname, ex.Source, ex.Message))
            ' By the time of this rethrow, gupdchk(0) has already been replaced while slots 1, 2
            ' and Session("UpdChk") are unchanged. The function therefore returns True or throws,
            ' never False.
            Throw ex
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' チェック処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Check() As Boolean

        ' Runs the server-side check for the current key, shows the outcome on the 72 marker
        ' labels, moves focus to the first flagged input box and opens the error print window.
        ' Returns True only when all of this completes without an exception.
        Dim result As Boolean = False
        Dim ck As New ClsCheck

        ' Opened outside the Try, but the Finally below closes it on both success and failure once
        ' the Try has been entered.
        ck.Open()
        ' The check object works on its own copies of the key fields, so they must be set before
        ' any of its methods are called.
        ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ck.gdiv = gdiv

        Try
            '項目クリア
            H1010MK.Text = ""
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1080MK.Text = ""
            H1090MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H1081MK.Text = ""
            H1091MK.Text = ""
            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2080MK.Text = ""
            H2090MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H2081MK.Text = ""
            H2091MK.Text = ""
            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3080MK.Text = ""
            H3090MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H3081MK.Text = ""
            H3091MK.Text = ""
            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4080MK.Text = ""
            H4090MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""
            H4081MK.Text = ""
            H4091MK.Text = ""
            Dim ym1 As Date
            Dim ym2 As Date
            ' errFocus stays 0 when no item was marked, and then focus is not moved.
            Dim errFocus As Integer = 0

            'エラー情報初期化
            ck.HJERR削()
            ' These three calls and HJERR作(1) run in this order before either lookup pass reads
            ' HJERR.
            ck.HJERRW削()
            ck.H091FCHK(0)

            'ERRWKの作成
            ck.HJERR作(1)

            'ERR(正誤='×')の項目をセット
            ym1 = gﾈﾝﾄﾞ
            For i As Integer = 1 To 36 + 24
                ' Offsets are in days, not months: i = 16 looks up the date 16 days after gﾈﾝﾄﾞ.
                ' The loop runs i from 1 to 60, but only 1-9, 16-24, 31-39 and 46-54 have labels,
                ' so any other offset marks nothing and never sets errFocus.
                ym2 = DateAdd("d", i, ym1)
                ' ym2 is joined into the condition through Visual Basic's default Date-to-String
                ' conversion, so the TUKI text compared depends on that format.
                If ck.Exist(1, "EH91F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & ym2 & "'") = True Then
                    '該当するコントロールにERR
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
                    End Select
                    ' errFocus turns i into a running number over the four blocks of nine: 1-9 stay
                    ' as they are, 16-24 become 10-18, 31-39 become 19-27, and 46-54 become 28-36.
                    ' For example, i = 33 gives 21. Only the first hit is kept because errFocus has
                    ' to be 0 before it is set.
                    If errFocus = 0 Then
                        If i >= 1 And i <= 9 Then
                            errFocus = i
                        End If
                        If i >= 16 And i <= 24 Then
                            errFocus = i - 6
                        End If
                        If i >= 31 And i <= 39 Then
                            errFocus = i - 12
                        End If
                        If i >= 46 And i <= 54 Then
                            errFocus = i - 18
                        End If
                    End If
                End If
            Next

            'CHK(正誤='△')の項目をセット
            ym1 = gﾈﾝﾄﾞ
            ' Pass 2 marks CHK items. If pass 1 already set errFocus, it is not replaced here, so
            ' focus goes to the first ERR item when there is one and to the first CHK item only
            ' otherwise.
            For i As Integer = 1 To 36 + 24
                ' Same date offsets as pass 1, so the same item labels are used.
                ym2 = DateAdd("d", i, ym1)
                ' Because this pass runs second, an item that has both '×' and '△' rows for the
                ' same date ends up showing CHK, not ERR.
                If ck.Exist(1, "EH91F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & ym2 & "'") = True Then
                    '該当するコントロールにCHK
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
                    End Select
                    If errFocus = 0 Then
                        If i >= 1 And i <= 9 Then
                            errFocus = i
                        End If
                        If i >= 16 And i <= 24 Then
                            errFocus = i - 6
                        End If
                        If i >= 31 And i <= 39 Then
                            errFocus = i - 12
                        End If
                        If i >= 46 And i <= 54 Then
                            errFocus = i - 18
                        End If
                    End If
                End If
            Next

            ' With nothing flagged, no control lookup happens and focus stays where it was.
            If errFocus <> 0 Then
                Dim txtbox As TextBox
                ' The control name is "H0011" followed by errFocus as two digits. errFocus 3 gives
                ' "H001103" and errFocus 21 gives "H001121", which keeps item numbers 1-36 in step
                ' with the offsets mapped above.
                txtbox = CType(Me.Page.FindControl("H0011" & errFocus.ToString("00")), TextBox)
                ' Requires a TextBox with that ID reachable from the page. If none is found, CType
                ' gives Nothing, Focus throws, and the Catch shows the error and the method
                ' returns False.
                txtbox.Focus()
            End If

            'エラー印刷
            pm.gikbn1 = 1
            ' The updated parameter object is stored in the session before the window is opened.
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            'チェック結果
            result = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Closes the check object on every path through the Try, including after the exception
            ' message has been shown.
            ck.Close()
        End Try

        Return result
    End Function

    ''' <summary>
    ''' SQL(Select)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Sql_Select_Set() As String

        ' Builds the single-record query used by both Data_Set overloads from the current year,
        ' prefecture number and insurer number. Each value is written straight into the SQL text,
        ' with only the year quoted.
        Dim wrkstring As String = ""

        'Select部
        wrkstring = "select "
        ' Every column is given a table-prefixed alias so that names occurring in both tables,
        ' such as UPDCHK, come back as distinct columns.
        wrkstring += " tb1.DIV as tb1_DIV"
        wrkstring += ",tb1.NENDO as tb1_NENDO"
        wrkstring += ",tb1.TCD as tb1_TCD"
        wrkstring += ",tb1.HCD as tb1_HCD"
        wrkstring += ",tb1.H0011 as tb1_H0011"
        wrkstring += ",tb1.H0012 as tb1_H0012"
        wrkstring += ",tb1.H0014 as tb1_H0014"
        wrkstring += ",tb1.H0015 as tb1_H0015"
        wrkstring += ",tb1.H0016 as tb1_H0016"
        wrkstring += ",tb1.H0161 as tb1_H0161"
        wrkstring += ",tb1.H0010 as tb1_H0010"
        wrkstring += ",tb1.H0013 as tb1_H0013"
        wrkstring += ",tb1.H0017 as tb1_H0017"
        wrkstring += ",tb1.H0018 as tb1_H0018"
        wrkstring += ",tb1.H0019 as tb1_H0019"
        wrkstring += ",tb1.H0001 as tb1_H0001"
        wrkstring += ",tb1.入力フラグ as tb1_入力フラグ"
        wrkstring += ",tb2.H0151 as tb2_H0151"
        wrkstring += ",tb2.H1141 as tb2_H1141"
        wrkstring += ",tb2.H1142 as tb2_H1142"
        wrkstring += ",tb2.H1143 as tb2_H1143"
        wrkstring += ",tb2.H1291 as tb2_H1291"
        wrkstring += ",tb2.H1144 as tb2_H1144"
        wrkstring += ",tb2.H1145 as tb2_H1145"
        wrkstring += ",tb2.H1146 as tb2_H1146"
        wrkstring += ",tb2.H1148 as tb2_H1148"
        wrkstring += ",tb2.H1149 as tb2_H1149"
        wrkstring += ",tb2.H2141 as tb2_H2141"
        wrkstring += ",tb2.H2142 as tb2_H2142"
        wrkstring += ",tb2.H2143 as tb2_H2143"
        wrkstring += ",tb2.H2291 as tb2_H2291"
        wrkstring += ",tb2.H2144 as tb2_H2144"
        wrkstring += ",tb2.H2145 as tb2_H2145"
        wrkstring += ",tb2.H2146 as tb2_H2146"
        wrkstring += ",tb2.H2148 as tb2_H2148"
        wrkstring += ",tb2.H2149 as tb2_H2149"
        wrkstring += ",tb2.H3141 as tb2_H3141"
        wrkstring += ",tb2.H3142 as tb2_H3142"
        wrkstring += ",tb2.H3143 as tb2_H3143"
        wrkstring += ",tb2.H3144 as tb2_H3144"
        wrkstring += ",tb2.H3145 as tb2_H3145"
        wrkstring += ",tb2.H3148 as tb2_H3148"
        wrkstring += ",tb2.H3149 as tb2_H3149"
        wrkstring += ",tb2.H4141 as tb2_H4141"
        wrkstring += ",tb2.H4142 as tb2_H4142"
        wrkstring += ",tb2.H4143 as tb2_H4143"
        wrkstring += ",tb2.H4144 as tb2_H4144"
        wrkstring += ",tb2.H4145 as tb2_H4145"
        wrkstring += ",tb2.H4148 as tb2_H4148"
        wrkstring += ",tb2.H4149 as tb2_H4149"

        ' Both tables' UPDCHK values are read so each table's stamp is available after loading.
        wrkstring += ",tb1.UPDCHK as tb1_UPDCHK"
        wrkstring += ",tb2.UPDCHK as tb2_UPDCHK"

        'From部
        wrkstring += " from HENY101F11 as tb1"
        ' Left join: a tb1 row is returned even with no matching tb2 row, and in that case every
        ' tb2 column in the result is null.
        wrkstring += " left join HENY101F12 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        '2018/01/10 サーバー統合に伴う対応
        'Where部
        wrkstring += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"   '２．１から２．２への変換は日付型から文字型への変換であるため引数を変更する。
        ' TCD and HCD are compared as unquoted numbers. For prefecture 13 and insurer 301 this
        ' yields "and tb1.TCD = 13 and tb1.HCD = 301".
        wrkstring += "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        wrkstring += "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' This range is inclusive at both ends. With insurer number 888 or 299 the query returns
        ' no rows, so Data_Set changes nothing on the screen and still returns True.
        wrkstring += "  and   tb1.HCD between 300 and 887"

        ' The statement always ends with a semicolon before it is handed to ExecuteSql2.
        wrkstring += ";"

        Return wrkstring
    End Function

End Class
