' Loads, saves and checks one record shown on this page. Data_Set runs the join query built by
' Sql_Select_Set and hands each returned row to Gamen_Set. Data_Update runs the statements from
' Sql_Update_Set_01 and Sql_Update_Set_02 in order and then refreshes the stamps in gupdchk and
' Session("UpdChk"). Data_Check copies the record keys into a ClsCheck instance, asks it which
' dated entries are flagged, marks the matching labels, moves focus and then opens a print window.
' Data_Set and Data_Update each have two overloads: one opens its own "kokuho" connection and
' reports failures through JMsgBox, and the other uses a caller's OdbcDbIf, writes a log line and
' rethrows.
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Partial Public Class H094F画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Copied into the check object's field of the same name in Data_Check, before any check runs.
    ''' </summary>
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Copied into the check object's gdiv in Data_Check, together with the record keys.
    ''' </summary>
    Dim gdiv As Integer
    Dim gikbn1 As Integer ' 0:入力 1:確認
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)

    ''' <summary>
    ''' Opens and closes its own "kokuho" connection, so callers need no open connection. It returns
    ''' True only after every row has passed through Gamen_Set. On any exception it disposes the
    ''' reader if one exists, disconnects, shows the method name and message with JMsgBox and
    ''' returns False instead of throwing.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False

        ' データセット SQL文 (一覧用 )
        strSQL = Sql_Select_Set()


        '------------------------------------------------------------------
        'データアクセス  HJPRAM -> FrmData
        '------------------------------------------------------------------
        Try
            ' Connect is inside Try, so a failed connection also ends in the message box and a
            ' False result.
            db.Connect("kokuho")
            dr = db.ExecuteSql2(strSQL, -1)
            ' With no rows the loop is skipped and the method still returns True, so an empty
            ' result is not an error here. Because of the HCD range filter in Sql_Select_Set, a
            ' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 250 always ends up on this path.
            If dr.HasRows Then
                While dr.Read
                    ' Gamen_Set is called once per row, with the reader already on that row. If
                    ' Gamen_Set advanced the reader itself, the next Read would skip a row.
                    Gamen_Set(dr)
                End While
            End If
            db.Disconnect()
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' The Nothing test covers a failure in Connect or ExecuteSql2, where no reader was
            ' assigned yet.
            If dr IsNot Nothing Then dr.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Overload for callers that already hold a connection: it neither connects nor disconnects, so
    ''' the caller decides when db closes. On failure it logs and rethrows instead of showing a
    ''' message, so it returns True or throws and never returns False.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""

        Data_Set = False
        ' Read through reflection so the log line names the failing method; both overloads report
        ' as Data_Set.
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' データセット SQL文 (一覧用 )
        strSQL = Sql_Select_Set()


        '------------------------------------------------------------------
        'データアクセス  HJPRAM -> FrmData
        '------------------------------------------------------------------
        Try
            ' An exception from the query or from any Gamen_Set call goes to Catch, but rows read
            ' before it have already reached Gamen_Set.
            dr = db.ExecuteSql2(strSQL, -1)
            If dr.HasRows Then
                While dr.Read
                    Gamen_Set(dr)
                End While
            End If
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' The log line is filled from cm.ErrorLogMessageFormat with the client address,
            ' browser name and version, guserid, the fixed page name, this method's name and the
            ' exception's source and message.
            Dim errip As String = HttpContext.Current.Request.UserHostAddress
            Dim errbrow As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, errip, errbrow, guserid, "H094F画", MethodName, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' After the reader is released, cleanup of the connection is left to the caller that
            ' owns db.
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Self-contained save: connects, begins a transaction and runs two statements, committing only
    ''' when neither ExecuteSql5 call returns 0. A 0 from either call throws a fixed message. Catch
    ''' turns that into a rollback, a disconnect and a JMsgBox, and the method returns False.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim strSQL As String = ""
        Dim db As New OdbcDbIf ' DB 関連のインスタンスを生成
        Data_Update = False
        ' Set just before BeginTransaction, so Catch rolls back and disconnects only after Connect
        ' has succeeded; a failure in Connect skips both.
        Dim BeginFlg As Boolean = False

        'データセット後の更新日付データを再セット()
        Dim dtNowTime As DateTime = DateTime.Now
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) plus the three-digit millisecond, cut
        ' to 20 characters, so only the millisecond's first digit survives: 789 ms keeps "7", 5 ms
        ' keeps "0" and 500 ms keeps "5". These lines sit outside Try, so if gupdchk is Nothing or
        ' shorter than three elements the exception reaches the caller with no message box.
        gupdchk(0) = dtNowTime.ToString("yyyy/MM/dd HH:mm:ss") & dtNowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            db.Connect("kokuho") 'DB接続 

            BeginFlg = True
            db.BeginTransaction()

            '結果テーブルＤＥＬＥＴＥＩＮＳＥＲＴ
            strSQL = Sql_Update_Set_01()    'SQL文の設定
            ' A 0 from ExecuteSql5 throws straight to Catch, so Sql_Update_Set_02 never runs and
            ' the rollback discards this transaction's work.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            End If

            '結果テーブルＤＥＬＥＴＥＩＮＳＥＲＴ
            strSQL = Sql_Update_Set_02()    'SQL文の設定
            ' Same rule for the second statement. Both statements share the transaction, so a 0
            ' here also rolls back the first statement.
            If db.ExecuteSql5(strSQL, -1) = 0 Then

                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            End If

            ' Commit comes before the stamps are copied, so gupdchk(1), gupdchk(2) and
            ' Session("UpdChk") change only once both statements have passed and been committed.
            db.CommitTransaction()
            db.Disconnect()

            'データセット後の更新日付データを再セット()
            gupdchk(1) = gupdchk(0)
            ' All three entries now hold the same stamp. On any failure, gupdchk(0) already has
            ' the new stamp while entries 1 and 2 keep their earlier values.
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            If BeginFlg Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Runs the same two statements on the caller's db without connecting, beginning, committing or
    ''' disconnecting, so it works inside whatever transaction the caller has open.
    ''' Session("UpdChk") is updated as soon as both statements pass, before any commit the caller
    ''' makes.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim strSQL As String = ""

        Data_Update = False
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'データセット後の更新日付データを再セット()
        Dim dtNowTime As DateTime = DateTime.Now
        ' The stamp is built as in the other Data_Update. It also sits outside Try here, so a
        ' failure while building it is not logged by this method.
        gupdchk(0) = dtNowTime.ToString("yyyy/MM/dd HH:mm:ss") & dtNowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try

            '結果テーブルＤＥＬＥＴＥＩＮＳＥＲＴ
            strSQL = Sql_Update_Set_01()    'SQL文の設定
            ' A 0 result throws into Catch, which logs and rethrows. Rolling back the statements
            ' already run on db is left to the caller.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            End If

            '結果テーブルＤＥＬＥＴＥＩＮＳＥＲＴ
            strSQL = Sql_Update_Set_02()    'SQL文の設定
            ' Reached only when the first statement returned nonzero; a 0 here leaves the first
            ' statement's effect on db for the caller to handle.
            If db.ExecuteSql5(strSQL, -1) = 0 Then

                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")

            End If


            'データセット後の更新日付データを再セット()
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            Dim errip As String = HttpContext.Current.Request.UserHostAddress
            Dim errbrow As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, errip, errbrow, guserid, "H094F画", MethodName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Copies the record keys into a ClsCheck instance, clears all mark labels and calls four
    ''' preparation methods on it in a fixed order. It then queries flagged entries date by date,
    ''' writing "ERR" or "CHK" on the matching labels and focusing the first flagged entry's text
    ''' box. Finally it stores pm in Session("Param") and opens the print window. It returns True
    ''' only when all of this completes; an exception inside Try shows a message box and returns
    ''' False.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Dim ck As New ClsCheck

        Data_Check = False

        ' Open and the field copies run before Try, so the Close in Finally covers only failures
        ' after this point.
        ck.Open()
        ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ck.gdiv = gdiv

        '２−（３）月間のチェック
        Try

            'データ削除
            H1010MK.Text = ""
            ' All 56 labels (two per row, seven rows on each of four pages) are blanked first, so
            ' marks from an earlier check do not remain on an entry that the loops below no longer
            ' find.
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

            ' 内部変数初期化
            Dim CNT As Date
            Dim nichi As Date
            'スライド
            Dim errFocus As Integer = 0

            ' These four calls run before any of the Exist queries below, which look in HJERR
            ' under "EH94F01".
            ck.HJERR削()
            ck.HJERRW削()
            ck.H094FCHK(0)
            ck.HJERR作(1)
            '正誤×
            nichi = gﾈﾝﾄﾞ
            ' Day x maps to page p and row r as x = 9*(p-1) + r. Only x in 1-7, 10-16, 19-25 and
            ' 28-34 has labels. Days 8, 9, 17, 18, 26, 27, 35 and 36 are still queried but neither
            ' mark a label nor set errFocus.
            For x As Integer = 1 To 36
                ' x starts at 1, so the first date tested is the day after nichi, not nichi
                ' itself; x = 36 tests the date 36 days after it.
                CNT = DateAdd("d", x, nichi)
                ' CNT is concatenated into the condition as text, using the current culture's date
                ' format, and that text is the literal compared with TUKI.
                If ck.Exist(1, "EH94F01", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & CNT & "'") = True Then
                    '最終１の場合　エラー記録
                    'お知らせ
                    Select Case x
                        '１ページ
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
                            '２ページ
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
                            '３ページ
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
                            '４ページ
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
                    'スライド
                    If errFocus = 0 Then
                        ' Maps a labelled entry to a slide number from 1 to 28 that skips the
                        ' unlabelled gaps: 1-7 stay, 10-16 become 8-14, 19-25 become 15-21 and
                        ' 28-34 become 22-28. For example, x = 30 gives 30 - 6 = 24.
                        If (x >= 1) And (x <= 7) Then
                            errFocus = x
                        End If
                        If (x >= 10) And (x <= 16) Then
                            errFocus = x - 2
                        End If
                        If (x >= 19) And (x <= 25) Then
                            errFocus = x - 4
                        End If
                        If (x >= 28) And (x <= 34) Then
                            errFocus = x - 6
                        End If
                    End If
                End If
            Next

            '正誤△
            nichi = gﾈﾝﾄﾞ
            ' This warning pass runs after the error pass, so an entry flagged both ways ends with
            ' "CHK" on its labels. errFocus keeps the first entry the error pass found. With an
            ' error at x = 20 and a warning at x = 3, focus goes to slide 16, not 3.
            For x As Integer = 1 To 36
                CNT = DateAdd("d", x, nichi)
                ' Same dates, label layout and slide mapping as the error pass; only the 正誤 value
                ' in the condition differs.
                If ck.Exist(1, "EH94F01", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & CNT & "'") = True Then
                    '最終１の場合　エラー記録
                    'お知らせ
                    Select Case x
                        '１ページ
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
                            '２ページ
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
                            '３ページ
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
                            '４ページ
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
                    'スライド
                    If errFocus = 0 Then
                        If (x >= 1) And (x <= 7) Then
                            errFocus = x
                        End If
                        If (x >= 10) And (x <= 16) Then
                            errFocus = x - 2
                        End If
                        If (x >= 19) And (x <= 25) Then
                            errFocus = x - 4
                        End If
                        If (x >= 28) And (x <= 34) Then
                            errFocus = x - 6
                        End If
                    End If
                End If
            Next

            'スライド
            If errFocus <> 0 Then
                ' errFocus 17 looks up "H001117" and 5 looks up "H001105". If no control has
                ' that ID, FindControl returns Nothing and Focus throws. Catch then shows the
                ' message, the print window is not opened, and Data_Check returns False.
                CType(Page.FindControl("H0011" & errFocus.ToString("00")), TextBox).Focus()
            End If

            'ERR1,ERR2印刷
            pm.gikbn1 = 1
            Session("Param") = pm
            ' The print window opens whether or not any entry was marked. A failure earlier in
            ' Try, including the focus lookup, skips it.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True
        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Close runs on success and on any exception raised inside Try.
            ck.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds one SELECT that joins HENY101F41 (tb1) to HENY101F42 (tb2) on NENDO, TCD and HCD.
    ''' Because the join is a left join, tb2 columns come back as DBNull when no matching tb2 row
    ''' exists. The tb1_ and tb2_ prefixes keep same-named columns such as the two UPDCHK values
    ''' apart in the result.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""

        '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        'データを取得する SQL文を編集
        '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        strSQL = "select "
        strSQL = strSQL & " " & "tb1.DIV as tb1_DIV"
        strSQL = strSQL & "," & "tb1.NENDO as tb1_NENDO"
        strSQL = strSQL & "," & "tb1.TCD as tb1_TCD"
        strSQL = strSQL & "," & "tb1.HCD as tb1_HCD"
        strSQL = strSQL & "," & "tb1.H0011 as tb1_H0011"
        strSQL = strSQL & "," & "tb1.H0012 as tb1_H0012"
        strSQL = strSQL & "," & "tb1.H0014 as tb1_H0014"
        strSQL = strSQL & "," & "tb1.H0015 as tb1_H0015"
        strSQL = strSQL & "," & "tb1.H0016 as tb1_H0016"
        strSQL = strSQL & "," & "tb1.H0010 as tb1_H0010"
        strSQL = strSQL & "," & "tb1.H0013 as tb1_H0013"
        strSQL = strSQL & "," & "tb1.H0017 as tb1_H0017"
        strSQL = strSQL & "," & "tb1.H0018 as tb1_H0018"
        strSQL = strSQL & "," & "tb1.H0019 as tb1_H0019"
        strSQL = strSQL & "," & "tb1.H0001 as tb1_H0001"
        strSQL = strSQL & "," & "tb1.入力フラグ as tb1_入力フラグ"
        strSQL = strSQL & "," & "tb2.H0151 as tb2_H0151"
        strSQL = strSQL & "," & "tb2.H1141 as tb2_H1141"
        strSQL = strSQL & "," & "tb2.H1142 as tb2_H1142"
        strSQL = strSQL & "," & "tb2.H1143 as tb2_H1143"
        strSQL = strSQL & "," & "tb2.H1144 as tb2_H1144"
        strSQL = strSQL & "," & "tb2.H1145 as tb2_H1145"
        strSQL = strSQL & "," & "tb2.H1146 as tb2_H1146"
        strSQL = strSQL & "," & "tb2.H1148 as tb2_H1148"
        strSQL = strSQL & "," & "tb2.H1149 as tb2_H1149"
        strSQL = strSQL & "," & "tb2.H2141 as tb2_H2141"
        strSQL = strSQL & "," & "tb2.H2142 as tb2_H2142"
        strSQL = strSQL & "," & "tb2.H2143 as tb2_H2143"
        strSQL = strSQL & "," & "tb2.H2144 as tb2_H2144"
        strSQL = strSQL & "," & "tb2.H2145 as tb2_H2145"
        strSQL = strSQL & "," & "tb2.H2146 as tb2_H2146"
        strSQL = strSQL & "," & "tb2.H2148 as tb2_H2148"
        strSQL = strSQL & "," & "tb2.H2149 as tb2_H2149"
        strSQL = strSQL & "," & "tb2.H3141 as tb2_H3141"
        strSQL = strSQL & "," & "tb2.H3142 as tb2_H3142"
        strSQL = strSQL & "," & "tb2.H3143 as tb2_H3143"
        strSQL = strSQL & "," & "tb2.H3144 as tb2_H3144"
        strSQL = strSQL & "," & "tb2.H3145 as tb2_H3145"
        strSQL = strSQL & "," & "tb2.H3148 as tb2_H3148"
        strSQL = strSQL & "," & "tb2.H3149 as tb2_H3149"
        strSQL = strSQL & "," & "tb2.H4141 as tb2_H4141"
        strSQL = strSQL & "," & "tb2.H4142 as tb2_H4142"
        strSQL = strSQL & "," & "tb2.H4143 as tb2_H4143"
        strSQL = strSQL & "," & "tb2.H4144 as tb2_H4144"
        strSQL = strSQL & "," & "tb2.H4145 as tb2_H4145"
        strSQL = strSQL & "," & "tb2.H4148 as tb2_H4148"
        strSQL = strSQL & "," & "tb2.H4149 as tb2_H4149"
        strSQL = strSQL & "," & "tb1.UPDCHK as tb1_UPDCHK"
        strSQL = strSQL & "," & "tb2.UPDCHK as tb2_UPDCHK"

        strSQL = strSQL & " from HENY101F41 as tb1"
        strSQL = strSQL & " left join HENY101F42 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"

        ' NENDO is compared with a quoted literal, while TCD and HCD go in unquoted, as the text
        ' from ToString.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        strSQL = strSQL & "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        strSQL = strSQL & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' This range test combines with the equality on HCD. A gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ of 250 returns no
        ' rows, while 300 and 887 can still match because BETWEEN includes both bounds.
        strSQL = strSQL & "  and   tb1.HCD between 300 and 887"
        strSQL = strSQL & ";"

        ' SQL文の編集(End)

        Return strSQL
    End Function

End Class
