' Loads one year's record for a prefecture and insurer into the page, saves edits with two UPDATE
' statements, and runs a validation that marks screen rows as ERR or CHK. Data_Set and Data_Update
' each come in two forms. One opens its own "kokuho" ODBC connection and shows failures through
' JMsgBox. The other works on a connection the caller passes in, writes an error log line and
' rethrows. The page fields for year, prefecture, insurer, month and division feed both the query
' built by Sql_Select_Set and the ClsCheck instance. gupdchk carries a fresh timestamp string into
' Session("UpdChk") after each successful update.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Partial Public Class H093F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' gﾈﾝｹﾞﾂ and gdiv are not read by the query here; Data_Check copies them into the ClsCheck
    ''' instance together with the other key fields.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gdiv As Integer
    Dim gikbn1 As Integer                                                  '// Adddd 2018/07/18
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)

    ' *********************************************************************************
    '	クラス名 :  H093F
    '	機能     :  
    '	返り値   :  true        - 処理成功
    '	            false       - 処理失敗
    '	機能説明 :  
    '
    '	備考     :  
    ' *********************************************************************************
    Private Function Data_Set() As Boolean

        ' The reader starts as Nothing so the Catch block can tell whether ExecuteSql2 got far
        ' enough to return one before it disposes it.
        Dim rd As OdbcDataReader = Nothing
        Dim SQL As String = ""

        ' The result stays False unless every step through the reader's disposal completes, so a
        ' caller can rely on True meaning the screen was filled.
        Data_Set = False

        ' This overload owns its connection: it opens and closes it itself, and nothing from it
        ' outlives the call.
        Dim odbcDB = New OdbcDbIf

        ' 検索ＳＱＬ作成
        SQL = Sql_Select_Set()
        ' The SQL is built before the Try, so a failure inside Sql_Select_Set is not caught here
        ' and goes straight to the caller.
        Try
            ' ＤＢオープン
            odbcDB.Connect("kokuho")
            ' 検索結果受け取り
            rd = odbcDB.ExecuteSql2(SQL, -1)

            ' Each returned row goes to Gamen_Set in reader order. When nothing matches, the loop
            ' body never runs, yet the method still returns True with the screen left as it was.
            If rd.HasRows Then
                Do Until rd.Read = False
                    '画面セット
                    Gamen_Set(rd)
                Loop
            End If

            ' ＤＢクローズ
            odbcDB.Disconnect()

            ' The reader is disposed after Disconnect, and the result flag is set only after both,
            ' so any failure while closing still counts as a failed load.
            rd.Dispose()
            rd = Nothing

            Data_Set = True

        Catch ex As Exception
            ' In the error path the reader is disposed only if ExecuteSql2 returned one. The error
            ' is shown to the user and swallowed, so the caller sees only the False result.
            If rd IsNot Nothing Then rd.Dispose()
            odbcDB.Disconnect()
            JMsgBox("Data_Set", ex.Message)                                ' ADD 20131111

        End Try

    End Function

    ''' <summary>
    ''' The load logic matches the parameterless overload, but this one runs on the caller's open
    ''' connection and leaves opening, closing and any transaction to the caller.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean                    ' ADD 2019/07/18

        Dim rd As OdbcDataReader = Nothing
        Dim SQL As String = ""

        Data_Set = False
        ' The current method name is captured up front so the error log line can name where the
        ' failure happened.
        Dim mn As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        ' 検索ＳＱＬ作成
        SQL = Sql_Select_Set()
        Try
            ' 検索結果受け取り
            rd = db.ExecuteSql2(SQL, -1)

            ' With no matching row, Gamen_Set is never called and the result is still True, the
            ' same as in the other overload.
            If rd.HasRows Then
                Do Until rd.Read = False
                    '画面セット
                    Gamen_Set(rd)
                Loop
            End If

            ' The reader is disposed here so the caller's connection is free for further commands
            ' once this method returns.
            rd.Dispose()
            rd = Nothing

            Data_Set = True

        Catch ex As Exception

            '------ ADD START 2019/06/17
            Dim ipaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            ' Client address and browser name plus version are gathered only for the log line and
            ' do not affect the result.
            Dim browsername As String = Request.Browser.Browser & Request.Browser.Version

            ' The log line uses cm.ErrorLogMessageFormat with the address, browser, user id, page
            ' name, method name, exception source and message, in that order. The exception is
            ' then rethrown rather than shown, so the caller decides what the user sees.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browsername, guserid, "H093F画", mn, ex.Source, ex.Message))
            If rd IsNot Nothing Then rd.Dispose()
            '------ ADD E N D 2019/06/17
            Throw ex
        End Try

    End Function

    ' *********************************************************************************
    '	クラス名 :  Data_Update
    '	機能     :  
    '	返り値   :  true        - 処理成功
    '	            false       - 処理失敗
    '	機能説明 :  
    '
    '	備考     :  
    ' *********************************************************************************
    Private Function Data_Update() As Boolean

        ' The SQL text is rebuilt by a separate builder before each of the two UPDATE statements.
        Dim SQL As String = ""
        Dim odbcDB = New OdbcDbIf

        ' The result stays False on every failure path; only a committed update with both
        ' statements touching rows returns True.
        Data_Update = False
        Dim err_flg As Boolean = False

        ' 更新チェック用時間セット
        Dim dtnow As DateTime
        ' One timestamp is read once and reused, so every element of gupdchk gets the same value.
        dtnow = DateTime.Now

        ' 更新チェック用配列の0番目に現在時刻をセット
        gupdchk(0) = dtnow.ToString("yyyy/MM/dd HH:mm:ss") & dtnow.Millisecond.ToString("000")
        ' The formatted part is always 19 characters, so cutting to 20 keeps only the first digit
        ' of the three-digit millisecond value. For example, milliseconds 7, 75 and 789 give the
        ' endings 0, 0 and 7. The length is never below 20, so Substring never throws here.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            ' ＤＢオープン
            odbcDB.Connect("kokuho")
            ' err_flg marks that Connect succeeded. The Catch block uses it to decide whether
            ' there is a connection to roll back and close.
            err_flg = True

            ' トランザクション開始
            odbcDB.BeginTransaction()


            ' 更新ＳＱＬ作成
            SQL = Sql_Update_Set_01()
            ' 更新実行
            If odbcDB.ExecuteSql5(SQL, -1) = 0 Then
                ' ExecuteSql5 returning 0 means the UPDATE touched no row. That is treated as the
                ' record having changed since it was loaded: the exception tells the user another
                ' user has processed the data and to go back to the menu, and the Catch rolls
                ' back.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' 更新ＳＱＬ作成
            SQL = Sql_Update_Set_02()
            ' 更新実行
            If odbcDB.ExecuteSql5(SQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Both statements are committed together, so one of them is never kept without the
            ' other. The commit comes before gupdchk and the session are updated.
            odbcDB.CommitTransaction()
            odbcDB.Disconnect()

            ' 更新チェック用配列の1番目に現在時刻をセット
            gupdchk(1) = gupdchk(0)
            ' Elements 1 and 2 get the same new value as element 0, and the array is stored in
            ' Session("UpdChk") only after a successful commit. After a failed update, gupdchk(0)
            ' already holds the new timestamp, but the session copy is unchanged.
            gupdchk(2) = gupdchk(0)
            ' 更新チェック用配列セッション格納
            Session("UpdChk") = gupdchk

            Data_Update = True                                               'Add 20131226

        Catch ex As Exception
            ' If Connect itself threw, err_flg is still False and no rollback or disconnect is
            ' tried. Either way the message is shown and the method returns False.
            If err_flg = True Then
                odbcDB.RollbackTransaction()
                odbcDB.Disconnect()
            End If

            JMsgBox("Data_Updatet", ex.Message)                                                'Add 2013.11/11
        End Try


    End Function

    ''' <summary>
    ''' This overload runs the same two UPDATE statements on the caller's connection without
    ''' starting, committing or rolling back a transaction, so those steps belong to whoever owns
    ''' db.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean                    ' ADD 2019/07/18

        Dim SQL As String = ""

        Data_Update = False
        Dim mn As String = System.Reflection.MethodBase.GetCurrentMethod.Name


        ' 更新チェック用時間セット
        Dim dtnow As DateTime
        dtnow = DateTime.Now

        ' 更新チェック用配列の0番目に現在時刻をセット
        gupdchk(0) = dtnow.ToString("yyyy/MM/dd HH:mm:ss") & dtnow.Millisecond.ToString("000")
        ' This uses the same 20-character cut as the other overload: the date and time plus the
        ' first digit of the milliseconds.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' If this block fails, gupdchk(0) has already been overwritten, but Session("UpdChk")
        ' keeps its previous array.
        Try

            ' 更新ＳＱＬ作成
            SQL = Sql_Update_Set_01()
            ' 更新実行
            If db.ExecuteSql5(SQL, -1) = 0 Then
                ' A zero row count throws the same message as the other overload. The Catch here
                ' logs it and passes it on.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' 更新ＳＱＬ作成
            SQL = Sql_Update_Set_02()
            ' 更新実行
            If db.ExecuteSql5(SQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' 更新チェック用配列の1番目に現在時刻をセット
            gupdchk(1) = gupdchk(0)
            ' The session is updated before the caller commits. If the caller later rolls back,
            ' Session("UpdChk") still holds the new value.
            gupdchk(2) = gupdchk(0)
            ' 更新チェック用配列セッション格納
            Session("UpdChk") = gupdchk

            Data_Update = True                                               'Add 20131226

        Catch ex As Exception
            '------ ADD START 2019/06/17
            Dim ipaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browsername As String = Request.Browser.Browser & Request.Browser.Version

            ' Nothing is disposed or rolled back here. The error is logged with the page and
            ' method name and rethrown to the caller.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browsername, guserid, "H093F画", mn, ex.Source, ex.Message))
            '------ ADD E N D 2019/06/17
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Data_Check clears all 56 mark labels, runs the ClsCheck steps, then checks each day from
    ''' gﾈﾝﾄﾞ plus 1 to plus 36 for "×" rows and then for "△" rows. It marks the matching label
    ''' pair, moves focus to the first flagged row and opens the error print window.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False

        ' chk is given the same prefecture, insurer, month, year and division values as the page, so
        ' the check runs against the record on screen.
        Dim chk As New ClsCheck
        chk.Open()
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv
        Try
            ' All mark labels are cleared first so that marks from an earlier check do not remain
            ' on rows that now pass.
            H1010MK.Text = ""
            H1020MK.Text = ""
            H1030MK.Text = ""
            H1040MK.Text = ""
            H1050MK.Text = ""
            H1060MK.Text = ""
            H1070MK.Text = ""
            H1011MK.Text = ""
            H1021MK.Text = ""
            H1031MK.Text = ""
            H1041MK.Text = ""
            H1051MK.Text = ""
            H1061MK.Text = ""
            H1071MK.Text = ""
            H2010MK.Text = ""
            H2020MK.Text = ""
            H2030MK.Text = ""
            H2040MK.Text = ""
            H2050MK.Text = ""
            H2060MK.Text = ""
            H2070MK.Text = ""
            H2011MK.Text = ""
            H2021MK.Text = ""
            H2031MK.Text = ""
            H2041MK.Text = ""
            H2051MK.Text = ""
            H2061MK.Text = ""
            H2071MK.Text = ""
            H3010MK.Text = ""
            H3020MK.Text = ""
            H3030MK.Text = ""
            H3040MK.Text = ""
            H3050MK.Text = ""
            H3060MK.Text = ""
            H3070MK.Text = ""
            H3011MK.Text = ""
            H3021MK.Text = ""
            H3031MK.Text = ""
            H3041MK.Text = ""
            H3051MK.Text = ""
            H3061MK.Text = ""
            H3071MK.Text = ""
            H4010MK.Text = ""
            H4020MK.Text = ""
            H4030MK.Text = ""
            H4040MK.Text = ""
            H4050MK.Text = ""
            H4060MK.Text = ""
            H4070MK.Text = ""
            H4011MK.Text = ""
            H4021MK.Text = ""
            H4031MK.Text = ""
            H4041MK.Text = ""
            H4051MK.Text = ""
            H4061MK.Text = ""
            H4071MK.Text = ""


            ' KENSA is a day offset from gﾈﾝﾄﾞ, and KENSABI is the date it produces, used to match
            ' the TUKI column of the result rows.
            Dim TUKI As Date
            Dim KENSABI As Date
            Dim errFocus As Integer = 0
            Dim KENSA As Integer

            ''------------------ADD START-------------------20141120
            'ERRマーク、CHKマーク文字をクリア

            'エラーファイル削除
            chk.HJERR削()
            ' The ClsCheck steps run in this order: both deletions, H093FCHK(0), then HJERR作(1).
            ' The Exist queries below read only what these steps leave behind.
            chk.HJERRW削()

            'データのチェック
            chk.H093FCHK(0)

            'ERRを設定
            chk.HJERR作(1)
            'エラー時は該当の所で止める

            TUKI = gﾈﾝﾄﾞ
            ' Offsets 1–7, 10–16, 19–25 and 28–34 each map to one label pair, seven per block.
            ' Offsets 8, 9, 17, 18, 26, 27, 35 and 36 match no Case, so a hit on those days sets
            ' no mark and no focus.
            For KENSA = 1 To 36
                ' DateAdd with "d" adds whole days. For example, with gﾈﾝﾄﾞ as a date D, KENSA =
                ' 12 gives D plus 12 days.
                KENSABI = DateAdd("d", KENSA, TUKI)
                ' The date is joined into the filter text through its default string conversion,
                ' so the TUKI comparison depends on how the current culture formats a Date. The
                ' "×" filter finds error rows for that day.
                If chk.Exist(1, "EH93F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & KENSABI & "'") = True Then
                    Select Case KENSA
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
                        Case 10
                            H2010MK.Text = "ERR"
                            H2011MK.Text = "ERR"
                        Case 11
                            H2020MK.Text = "ERR"
                            H2021MK.Text = "ERR"
                        Case 12
                            H2030MK.Text = "ERR"
                            H2031MK.Text = "ERR"
                        Case 13
                            H2040MK.Text = "ERR"
                            H2041MK.Text = "ERR"
                        Case 14
                            H2050MK.Text = "ERR"
                            H2051MK.Text = "ERR"
                        Case 15
                            H2060MK.Text = "ERR"
                            H2061MK.Text = "ERR"
                        Case 16
                            H2070MK.Text = "ERR"
                            H2071MK.Text = "ERR"
                        Case 19
                            H3010MK.Text = "ERR"
                            H3011MK.Text = "ERR"
                        Case 20
                            H3020MK.Text = "ERR"
                            H3021MK.Text = "ERR"
                        Case 21
                            H3030MK.Text = "ERR"
                            H3031MK.Text = "ERR"
                        Case 22
                            H3040MK.Text = "ERR"
                            H3041MK.Text = "ERR"
                        Case 23
                            H3050MK.Text = "ERR"
                            H3051MK.Text = "ERR"
                        Case 24
                            H3060MK.Text = "ERR"
                            H3061MK.Text = "ERR"
                        Case 25
                            H3070MK.Text = "ERR"
                            H3071MK.Text = "ERR"
                        Case 28
                            H4010MK.Text = "ERR"
                            H4011MK.Text = "ERR"
                        Case 29
                            H4020MK.Text = "ERR"
                            H4021MK.Text = "ERR"
                        Case 30
                            H4030MK.Text = "ERR"
                            H4031MK.Text = "ERR"
                        Case 31
                            H4040MK.Text = "ERR"
                            H4041MK.Text = "ERR"
                        Case 32
                            H4050MK.Text = "ERR"
                            H4051MK.Text = "ERR"
                        Case 33
                            H4060MK.Text = "ERR"
                            H4061MK.Text = "ERR"
                        Case 34
                            H4070MK.Text = "ERR"
                            H4071MK.Text = "ERR"
                    End Select

                    ' Only the first flagged offset sets errFocus. The ranges squeeze out the two
                    ' unused offsets after each block of seven. For example, KENSA 12 gives 12 − 2
                    ' = 10 and KENSA 30 gives 30 − 6 = 24, so the focus numbers run 1–28 without
                    ' gaps.
                    If errFocus = 0 Then
                        If KENSA >= 1 And KENSA <= 7 Then
                            errFocus = KENSA
                        End If
                        If KENSA >= 10 And KENSA <= 16 Then
                            errFocus = KENSA - 2
                        End If
                        If KENSA >= 19 And KENSA <= 25 Then
                            errFocus = KENSA - 4
                        End If
                        If KENSA >= 28 And KENSA <= 34 Then
                            errFocus = KENSA - 6
                        End If
                    End If
                End If
            Next


            ' The second pass uses the "△" filter over the same 36 days. It runs after the error
            ' pass, so a day found in both ends up showing "CHK" in place of "ERR".
            TUKI = gﾈﾝﾄﾞ
            For KENSA = 1 To 36
                KENSABI = DateAdd("d", KENSA, TUKI)
                If chk.Exist(1, "EH93F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & KENSABI & "'") = True Then
                    Select Case KENSA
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
                        Case 10
                            H2010MK.Text = "CHK"
                            H2011MK.Text = "CHK"
                        Case 11
                            H2020MK.Text = "CHK"
                            H2021MK.Text = "CHK"
                        Case 12
                            H2030MK.Text = "CHK"
                            H2031MK.Text = "CHK"
                        Case 13
                            H2040MK.Text = "CHK"
                            H2041MK.Text = "CHK"
                        Case 14
                            H2050MK.Text = "CHK"
                            H2051MK.Text = "CHK"
                        Case 15
                            H2060MK.Text = "CHK"
                            H2061MK.Text = "CHK"
                        Case 16
                            H2070MK.Text = "CHK"
                            H2071MK.Text = "CHK"
                        Case 19
                            H3010MK.Text = "CHK"
                            H3011MK.Text = "CHK"
                        Case 20
                            H3020MK.Text = "CHK"
                            H3021MK.Text = "CHK"
                        Case 21
                            H3030MK.Text = "CHK"
                            H3031MK.Text = "CHK"
                        Case 22
                            H3040MK.Text = "CHK"
                            H3041MK.Text = "CHK"
                        Case 23
                            H3050MK.Text = "CHK"
                            H3051MK.Text = "CHK"
                        Case 24
                            H3060MK.Text = "CHK"
                            H3061MK.Text = "CHK"
                        Case 25
                            H3070MK.Text = "CHK"
                            H3071MK.Text = "CHK"
                        Case 28
                            H4010MK.Text = "CHK"
                            H4011MK.Text = "CHK"
                        Case 29
                            H4020MK.Text = "CHK"
                            H4021MK.Text = "CHK"
                        Case 30
                            H4030MK.Text = "CHK"
                            H4031MK.Text = "CHK"
                        Case 31
                            H4040MK.Text = "CHK"
                            H4041MK.Text = "CHK"
                        Case 32
                            H4050MK.Text = "CHK"
                            H4051MK.Text = "CHK"
                        Case 33
                            H4060MK.Text = "CHK"
                            H4061MK.Text = "CHK"
                        Case 34
                            H4070MK.Text = "CHK"
                            H4071MK.Text = "CHK"
                    End Select
                    ' errFocus is shared with the error pass, so a warning row only becomes the focus
                    ' target when that pass found no error row.
                    If errFocus = 0 Then
                        If KENSA >= 1 And KENSA <= 7 Then
                            errFocus = KENSA
                        End If
                        If KENSA >= 10 And KENSA <= 16 Then
                            errFocus = KENSA - 2
                        End If
                        If KENSA >= 19 And KENSA <= 25 Then
                            errFocus = KENSA - 4
                        End If
                        If KENSA >= 28 And KENSA <= 34 Then
                            errFocus = KENSA - 6
                        End If
                    End If
                End If
            Next
            ' エラーがあった場合最初のエラー欄にカーソルを移動
            If errFocus <> 0 Then
                ' The focus number is formatted to two digits and appended to "H0011". For
                ' example, errFocus 10 looks up the control "H001110" and errFocus 3 looks up
                ' "H001103".
                Dim pCntrl As TextBox = DirectCast(Page.FindControl("H0011" & errFocus.ToString("00")), TextBox)
                pCntrl.Focus()
            End If


            '// Add  2018/07/18 ****************************************************** Start
            pm.gikbn1 = 1
            ' pm.gikbn1 is set to 1 and pm is stored in Session("Param") before the print window
            ' opens. This happens on every completed check, whether or not any mark was set.
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            '// Add  2018/07/18 ******************************************************** End

            Data_Check = True


        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
            ' Exit Function still runs the Finally block, and the result stays False.
            Exit Function
        Finally
            ' chk is closed whether or not the check failed.
            chk.Close()
        End Try


    End Function

    ''' <summary>
    ''' Builds one SELECT that reads the page's key row from HENY101F31 (alias tb1) and its matching
    ''' HENY101F32 row (alias tb2). Every column is aliased with its table prefix, such as tb1_H0011
    ''' and tb2_H0151, so both tables' UPDCHK columns and any shared names stay distinct in the
    ''' reader.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim SQL As String = ""

        ' SQL作成
        SQL = "select "
        ' The tb1 columns come first, then the tb2 grid values in row groups (H1…, H2…, H3…, H4…),
        ' and the two UPDCHK keys last.
        SQL += " tb1.DIV as tb1_DIV"                                        '交換分合併区分
        SQL += ",tb1.NENDO as tb1_NENDO"                                    '年度
        SQL += ",tb1.TCD as tb1_TCD"                                        '都道府県番号──→取得区分(1:国保,2:後期)
        SQL += ",tb1.HCD as tb1_HCD"                                        '保険者番号──→構成区分(1:都道府県,2:国保)
        SQL += ",tb1.H0011 as tb1_H0011"                                    'フラグ:交換分合併すりあわせ区分（H0014）
        SQL += ",tb1.H0012 as tb1_H0012"                                    'フラグ：同一保険者番号有り（H0015)
        SQL += ",tb1.H0014 as tb1_H0014"                                    '交換年月日
        SQL += ",tb1.H0015 as tb1_H0015"                                    '被保険者番号
        SQL += ",tb1.H0016 as tb1_H0016"                                    '氏名漢字カナ区分
        SQL += ",tb1.H0010 as tb1_H0010"                                    '制度コード（M4579)
        SQL += ",tb1.H0013 as tb1_H0013"                                    '資格取得事由（M6631)
        SQL += ",tb1.H0017 as tb1_H0017"                                    '資格喪失事由（M6632)
        '------------------------------2009/07/5----------------------------
        SQL += ",tb1.H0018 as tb1_H0018"                                    '基準日
        SQL += ",tb1.H0019 as tb1_H0019"                                    '適用区分（M7286)
        '----------------------------------EN 2009/07/5----------------------------
        SQL += ",tb1.H0001 as tb1_H0001"                                    '被保険者証交付（M7284)
        SQL += ",tb1.入力フラグ as tb1_入力フラグ"
        SQL += ",tb2.H0151 as tb2_H0151"                                    '基準日
        SQL += ",tb2.H1141 as tb2_H1141"                                    '同上14
        SQL += ",tb2.H1142 as tb2_H1142"                                    '同上15
        SQL += ",tb2.H1143 as tb2_H1143"                                    '同上16
        SQL += ",tb2.H1144 as tb2_H1144"                                    '同上18
        SQL += ",tb2.H1145 as tb2_H1145"                                    '同上19
        SQL += ",tb2.H1146 as tb2_H1146"                                    '同上20
        SQL += ",tb2.H1148 as tb2_H1148"                                    '同上22
        SQL += ",tb2.H1149 as tb2_H1149"                                    '同上23
        SQL += ",tb2.H2141 as tb2_H2141"                                    '人数 賦課期日時点15
        SQL += ",tb2.H2142 as tb2_H2142"                                    '人数 賦課期日時点計
        SQL += ",tb2.H2143 as tb2_H2143"                                    '人数 当初現年課税分賦課対象者数
        SQL += ",tb2.H2144 as tb2_H2144"                                    '人数 当初現年課税分賦課対象者数計
        SQL += ",tb2.H2145 as tb2_H2145"                                    '人数 当初現年賦課被保険者数世帯主する
        SQL += ",tb2.H2146 as tb2_H2146"                                    '人数 当初現年賦課被保険者数世帯主する
        SQL += ",tb2.H2148 as tb2_H2148"                                    '人数 同上22
        SQL += ",tb2.H2149 as tb2_H2149"                                    '人数 同上23
        SQL += ",tb2.H3141 as tb2_H3141"                                    '世帯数 計
        SQL += ",tb2.H3142 as tb2_H3142"                                    '世帯数 計
        SQL += ",tb2.H3143 as tb2_H3143"                                    '世帯数 うち非自発的失業者に係わるげん免対象者地方税法双方
        SQL += ",tb2.H3144 as tb2_H3144"                                    '世帯数 うち非自発的失業者に係わるげん免対象者地方税法双方
        SQL += ",tb2.H3145 as tb2_H3145"                                    '世帯数 うち旧国保法第73条関係賦課対象であった世帯（条例減免対象者）
        SQL += ",tb2.H3148 as tb2_H3148"                                    '同上22
        SQL += ",tb2.H3149 as tb2_H3149"                                    '同上23
        SQL += ",tb2.H4141 as tb2_H4141"                                    '調定額 計
        SQL += ",tb2.H4142 as tb2_H4142"                                    '調定額 うち本算定分
        SQL += ",tb2.H4143 as tb2_H4143"                                    '調定額 うち介護
        SQL += ",tb2.H4144 as tb2_H4144"                                    '調定額 うち介護
        SQL += ",tb2.H4145 as tb2_H4145"                                    '調定額 内旧国保法第73条総額の対象事業を行う保険者
        SQL += ",tb2.H4148 as tb2_H4148"                                    '同上22
        SQL += ",tb2.H4149 as tb2_H4149"                                    '同上23

        ' Both tables' UPDCHK values are selected alongside the data.
        SQL += ",tb1.UPDCHK as tb1_UPDCHK"                                  '更新チェック用キー
        SQL += ",tb2.UPDCHK as tb2_UPDCHK"                                  '更新チェック用キー

        SQL += " from HENY101F31 as tb1"                                    '変更世帯員data短期
        ' A left join keeps the tb1 row when HENY101F32 has no row with the same NENDO, TCD and
        ' HCD; in that case every tb2 column comes back as DBNull.
        SQL += " left join HENY101F32 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' NENDO is compared as quoted text built from gﾈﾝﾄﾞ, while TCD and HCD are inserted
        ' unquoted as numbers. All three values are joined straight into the SQL text.
        SQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
             & "  and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
             & "  and   tb1.HCD between 300 and 887"
        ' The extra HCD range is part of the same WHERE clause, so an insurer number outside
        ' 300–887 returns no row. For example, with HCD 250, Data_Set finds nothing, calls
        ' Gamen_Set zero times and still returns True.
        SQL += ";"

        ' The finished text is returned to either Data_Set overload, which runs it unchanged.
        Sql_Select_Set = SQL

    End Function


End Class
