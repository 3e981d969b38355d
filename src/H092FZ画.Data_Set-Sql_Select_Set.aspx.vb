' Loads one record for the selected year (gﾈﾝﾄﾞ), prefecture code and insurer code into the
' screen, writes the record back, and runs a day-by-day check that marks screen cells. Data_Set
' and Data_Update each come in two forms. The first form opens its own "kokuho" connection and
' shows failures through JMsgBox. The second form works on a caller's OdbcDbIf that is already
' inside a transaction, and it logs and rethrows failures so the caller can roll back.
' Sql_Select_Set supplies the query for both Data_Set forms, and Gamen_Set receives each row that
' is read. Data_Check hands the page's key values to ClsCheck, rebuilds the check tables, scans 60
' day offsets for errors and then warnings, moves focus to the first flagged day, and opens the
' error print window.
Imports System.Data.Odbc
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H092FZ画
    Inherits System.Web.UI.Page
    '画面用変数　2017/01/18 追加↓
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Data_Check copies gdiv and gﾈﾝｹﾞﾂ into the ClsCheck instance before any check runs, so they
    ''' must be set before that method is called.
    ''' </summary>
    Dim gdiv As Integer
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    '画面用変数　2017/01/18 追加↑


#Region "データセット関数"
    ''' <summary>
    ''' データセット関数（通常）
    ''' </summary>
    ''' <returns>True=成功、Flase=失敗</returns>
    ''' <remarks></remarks>
    Private Function Data_Set() As Boolean
        ' objR starts as Nothing so the Catch block can tell whether a reader was actually opened
        ' before it calls Dispose.
        Dim objR As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf                  'DB操作用IFクラス
        Dim returnFlg As Boolean = False

        'SQL文の設定()
        strSQL = Sql_Select_Set()           'SELECT文設定

        ' This form owns its connection: it connects, reads and disconnects within the one call,
        ' on both the success path and the failure path.
        Try
            ' Every call opens a new connection to the "kokuho" data source. No connection is kept
            ' on the page between calls.
            db.Connect("kokuho")

            objR = db.ExecuteSql2(strSQL, -1)    'SELECT実行

            ' When the query returns no row, Gamen_Set is never called, yet the method still
            ' reaches returnFlg = True. An empty result therefore counts as success and leaves the
            ' screen as it was.
            If objR.HasRows Then            'データ有り
                ' Gamen_Set runs once for each row read. With more than one row, each later row is
                ' passed to it after the earlier ones.
                While objR.Read()
                    '画面に取得データを表示
                    Gamen_Set(objR)
                End While
            End If

            ' The connection is closed before the reader is disposed. This order is the same in
            ' the Catch block.
            db.Disconnect()                 'クローズ

            objR.Dispose()
            ' returnFlg becomes True only after every row has been handed to Gamen_Set without an
            ' exception.
            returnFlg = True


        Catch ex As Exception
            ' On failure the exception is shown through JMsgBox and is not rethrown, so the caller
            ' only sees the False return value.
            If objR IsNot Nothing Then objR.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

        Return returnFlg
    End Function

    ''' <summary>
    ''' データセット関数（トランザクション専用）
    ''' </summary>
    ''' <param name="db">OdbcDbIf（トランザクション中の既存オブジェクト）</param>
    ''' <returns>True=成功、Flase=失敗</returns>
    ''' <remarks></remarks>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Unlike the first form, this one never connects, disconnects, commits or rolls back. The
        ' caller keeps ownership of db and its transaction.
        Dim objR As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim returnFlg As Boolean = False
        ' The name is taken by reflection at run time, so it is written to the error log as
        ' "Data_Set" for this method.
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        'SQL文の設定()
        strSQL = Sql_Select_Set()           'SELECT文設定

        Try
            ' The SELECT runs on the caller's connection, so it takes part in whatever transaction
            ' the caller has open.
            objR = db.ExecuteSql2(strSQL, -1)    'SELECT実行

            If objR.HasRows Then            'データ有り
                While objR.Read()
                    '画面に取得データを表示
                    Gamen_Set(objR)
                End While
            End If

            ' Only the reader is released here; db stays open for the caller's later statements.
            objR.Dispose()
            returnFlg = True


        Catch ex As Exception
            ' The log line records the client address, the browser name and version, guserid, the
            ' screen name, this method's name, and the exception's source and message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, _
                    System.Web.HttpContext.Current.Request.UserHostAddress, _
                    Request.Browser.Browser + Request.Browser.Version, _
                    guserid, "H092FZ画", methodName, ex.Source, ex.Message))
            If objR IsNot Nothing Then objR.Dispose()
            ' The exception is rethrown after logging so the caller can roll back. This form
            ' therefore either returns True or throws; it never returns False.
            Throw ex

        End Try

        Return returnFlg
    End Function

    ''' <summary>
    ''' データセット処理関数（通常）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean
        ' Two UPDATE statements are run as one transaction on a connection that this method opens
        ' and closes itself.
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf                  'DB操作用IFクラス
        ' bBegin tells the Catch block whether a connection was reached. If Connect throws, bBegin
        ' stays False and both RollbackTransaction and Disconnect are skipped.
        Dim bBegin As Boolean = False
        Dim returnFlg As Boolean = False

        '_______________________________________________________二重処理防止　2017/01/24　ADD START
        Dim nowcdt As Date = System.DateTime.Now
        ' The stamp is taken before the UPDATE text is built by Sql_Update_Set_01 and
        ' Sql_Update_Set_02, so gupdchk(0) already holds the new value when those run.
        gupdchk(0) = nowcdt.ToString("yyyy/MM/dd HH:mm:ss") & nowcdt.Millisecond.ToString("000")
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" text followed by the three-digit
        ' millisecond number, cut to 20 characters, so only the first digit of that number is
        ' kept. Example: 10:05:03 with 457 ms gives "...10:05:034", and with 7 ms gives
        ' "...10:05:030". The cut never fails because three digits are always appended.
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        '_______________________________________________________二重処理防止　2017/01/24　ADD END

        Try
            ' The connection is opened inside the Try, so a connect failure goes to JMsgBox and
            ' the method returns False.
            db.Connect("kokuho")    'DB接続
            ' bBegin is set before BeginTransaction, so a failure inside BeginTransaction still
            ' takes the rollback-and-disconnect path.
            bBegin = True
            db.BeginTransaction()               'トランザクション開始

            'SQL文の設定
            strSQL = Sql_Update_Set_01()       '更新用SQL文の設定()

            'SQL実行(UPDATE)
            If db.ExecuteSql5(strSQL, -1) = 0 Then  '0件更新
                ' A count of zero updated rows is treated as another user having processed the
                ' record. Throwing here sends control to the Catch, where the open transaction is
                ' rolled back.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The second statement runs only after the first one changed at least one row. Both
            ' must change rows, or neither is committed.
            strSQL = Sql_Update_Set_02()       '更新用SQL文の設定()

            'SQL実行(UPDATE)
            If db.ExecuteSql5(strSQL, -1) = 0 Then  '0件更新
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The commit is reached only when both UPDATE statements reported a non-zero row
            ' count.
            db.CommitTransaction()              'トランザクションコミット
            db.Disconnect()                     'DB切断

            '_______________________________________________________二重処理防止　2017/01/23　ADD START
            gupdchk(1) = gupdchk(0)
            ' gupdchk(1) and gupdchk(2) are given the new stamp only after the commit. On a failed
            ' update, Session keeps its earlier array, while gupdchk(0) already holds the new
            ' stamp.
            gupdchk(2) = gupdchk(0)
            ' The whole gupdchk array is stored under Session("UpdChk"), so later requests in the
            ' same session see the committed stamp.
            Session("UpdChk") = gupdchk
            '_______________________________________________________二重処理防止　2017/01/24　ADD END
            returnFlg = True

        Catch ex As Exception
            If bBegin = True Then
                ' RollbackTransaction and Disconnect run together, only when the connection step
                ' was reached.
                db.RollbackTransaction()        'ロールバック
                db.Disconnect()
            End If
            ' The failure is shown to the user and the method returns False. The exception is not
            ' passed on to the caller.
            JMsgBox("Data_Updatet", ex.Message)

        End Try

        ' This is True only when both updates changed rows, the commit succeeded and Session was
        ' updated.
        Return returnFlg
    End Function

    ''' <summary>
    ''' データセット処理関数（トランザクション専用）
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        ' This form runs the same two UPDATE statements on the caller's db and transaction.
        ' Committing or rolling back is left to the caller.
        Dim strSQL As String = ""
        Dim returnFlg As Boolean = False        '2017/03/13
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        ' The stamp is built the same way as in the other form: 20 characters, keeping only the
        ' first millisecond digit.
        Dim nowcdt As Date = System.DateTime.Now
        gupdchk(0) = nowcdt.ToString("yyyy/MM/dd HH:mm:ss") & nowcdt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)


        Try
            'SQL文の設定
            strSQL = Sql_Update_Set_01()       '更新用SQL文の設定()

            'SQL実行(UPDATE)
            If db.ExecuteSql5(strSQL, -1) = 0 Then  '0件更新
                ' A zero-row update throws. The local Catch logs it and then rethrows it, so the
                ' caller decides whether to roll back.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' The second UPDATE runs only after the first changed at least one row.
            strSQL = Sql_Update_Set_02()       '更新用SQL文の設定()

            'SQL実行(UPDATE)
            If db.ExecuteSql5(strSQL, -1) = 0 Then  '0件更新
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            ' Session("UpdChk") is written here, before the caller commits. If the caller later
            ' rolls back, Session already holds the new stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            returnFlg = True

        Catch ex As Exception
            ' The log fields are the same as in the transactional Data_Set, with this method's own
            ' name.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, _
                    System.Web.HttpContext.Current.Request.UserHostAddress, _
                    Request.Browser.Browser + Request.Browser.Version, _
                    guserid, "H092FZ画", methodName, ex.Source, ex.Message))
            ' Rethrowing hands the failure to the caller, which owns the transaction. No message
            ' box is shown by this form.
            Throw ex

        End Try
        ' This form is reached only on success, so it always returns True.
        Return returnFlg
    End Function

#End Region

#Region "データチェック関数"
    ''' <summary>
    ''' データチェック関数     2017/04/15　新規作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Data_Check() As Boolean

        '処理結果ワーク
        Dim returnCode As Boolean = False
        ' The checker is opened here and closed in the Finally block, so it is closed whether the
        ' check succeeds or throws.
        Dim Errclss As New ClsCheck
        ' ErrFocus holds the cell number (1 to 36) of the first flagged day; 0 means no day has
        ' been flagged yet.
        Dim ErrFocus As Integer

        Errclss.Open()

        '変数の引き渡し
        Errclss.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        Errclss.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        Errclss.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        Errclss.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        Errclss.gdiv = gdiv


        '***************************************************************************************************
        '*************       帳票固有処理　ここから　　*****************************************************
        '***************************************************************************************************

        Try

            ' All 72 markers are cleared first: four rows, nine days each, and two labels per day.
            ' This stops marks left over from an earlier check from staying on screen.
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

            '本体 日（2)
            Dim dtF As Date
            Dim dtD As Date
            Dim dtDD As Integer

            ' ErrFocus is reset before both passes, so focus comes only from this run's results.
            ErrFocus = 0


            ' The order matters: both tables are emptied, H092FZCHK(0) runs, and then HJERR作(1) is
            ' called. The Exist queries below read the table named HJERR, so they see only what
            ' this sequence left in it.
            Errclss.HJERR削()       'エラーテーブル削除

            Errclss.HJERRW削()       'ワークテーブル削除
            Errclss.H092FZCHK(0)  'チェック処理

            Errclss.HJERR作(1)      '1:エラー 2:警告

            'エラーデータ取得
            'エラー
            dtF = gﾈﾝﾄﾞ
            ' Offsets 10–15, 25–30, 40–45 and 55–60 are still queried, but they match no Case and
            ' no ErrFocus range, so they mark nothing. Only 36 of the 60 offsets can show on
            ' screen.
            For dtDD = 1 To 60
                ' The date checked is gﾈﾝﾄﾞ plus dtDD days, so offset 1 is the day after gﾈﾝﾄﾞ.
                dtD = DateAdd("d", dtDD, dtF)
                ' dtD is joined into the filter through Visual Basic's default Date-to-string
                ' conversion. The TUKI match therefore depends on the stored text having that same
                ' format. Each offset costs one Exist call, so the two passes make 120 calls.
                If Errclss.Exist(1, "EH92F02", "HJERR", "ERRCD", "正誤 = '×' And TUKI ='" & dtD & "'") = True Then
                    ' Each row starts 15 offsets after the one before it: row 1 at offset 1, row 2
                    ' at 16, row 3 at 31, row 4 at 46. The cell is the offset minus the row start
                    ' plus 1. Example: offset 35 is in row 3, cell 35 − 31 + 1 = 5, so it marks
                    ' H3050MK and H3051MK.
                    Select Case dtDD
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
                    ' ErrFocus keeps only the first flagged day, numbered 1 to 36 across the four
                    ' rows. Example: offset 33 gives 33 - 12 = 21, and offset 46 gives 46 - 18 =
                    ' 28.
                    If ErrFocus = 0 Then
                        ' The four ranges do not overlap, so at most one of these tests sets
                        ' ErrFocus for a given offset.
                        If dtDD >= 1 And dtDD <= 9 Then
                            ErrFocus = dtDD
                        End If
                        If dtDD >= 16 And dtDD <= 24 Then
                            ErrFocus = dtDD - 6
                        End If
                        If dtDD >= 31 And dtDD <= 39 Then
                            ErrFocus = dtDD - 12
                        End If
                        If dtDD >= 46 And dtDD <= 54 Then
                            ErrFocus = dtDD - 18
                        End If

                    End If
                End If
            Next

            'E警告
            dtF = gﾈﾝﾄﾞ
            ' This pass runs after the error pass, so a day with both an error and a warning ends
            ' up marked CHK. ErrFocus still points at the first error day when one was found, because
            ' it is only set while it is 0.
            For dtDD = 1 To 60
                dtD = DateAdd("d", dtDD, dtF)
                ' This is the same query as the error pass, except that 正誤 is '△' instead of '×'.
                ' The Case mapping is the same, but the text written is "CHK".
                If Errclss.Exist(1, "EH92F02", "HJERR", "ERRCD", "正誤 = '△' And TUKI ='" & dtD & "'") = True Then
                    Select Case dtDD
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
                    ' A warning day can set the focus only when the error pass found nothing. Then
                    ' the first warning day gets the focus.
                    If ErrFocus = 0 Then
                        If dtDD >= 1 And dtDD <= 9 Then
                            ErrFocus = dtDD
                        End If
                        If dtDD >= 16 And dtDD <= 24 Then
                            ErrFocus = dtDD - 6
                        End If
                        If dtDD >= 31 And dtDD <= 39 Then
                            ErrFocus = dtDD - 12
                        End If
                        If dtDD >= 46 And dtDD <= 54 Then
                            ErrFocus = dtDD - 18
                        End If
                    End If
                End If
            Next


            ' When no day was flagged in either pass, focus is left where it was.
            If ErrFocus <> 0 Then
                ' ErrFocus is written with two digits to build the control name, e.g. 5 gives H001105
                ' and 21 gives H001121. That control must exist on the page as a TextBox.
                CType(Me.Page.FindControl("H0011" & ErrFocus.ToString("00")), TextBox).Focus()
            End If

            '帳票出力＿2017/02/02　追加　START
            pm.gikbn1 = 1
            ' pm is stored in Session("Param") before the print window is opened, so any later
            ' request in the session can read the updated value.
            Session("Param") = pm
            ' The print window opens on every check that finishes without an exception, even when
            ' no day was marked.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            '帳票出力＿2017/02/02　追加　END
            returnCode = True

        Catch ex As Exception
            ' Any exception from the table steps, the Exist queries or FindControl is shown here,
            ' and the method returns False.
            JMsgBox("Data_Check", ex.Message)
        Finally

            ' Close runs on both paths, because the checker was opened before the Try.
            Errclss.Close()

        End Try

        Return returnCode

    End Function

#End Region


#Region "SQL文字列取得関数"
    ''' <summary>
    ''' SQL文設定SQL設定処理（SELECT）
    ''' </summary>
    ''' <returns>SQL文</returns>
    ''' <remarks></remarks>
    Private Function Sql_Select_Set() As String
        ' The SELECT returns the key columns and the H-numbered values of HENY102F21, joined with
        ' the matching HENY102F22 values.
        Dim strSQL As String = ""

        'SQL文の設定() 2017/02/02　冷凍処理なし　ADD start 
        strSQL = "select "
        ' Each column gets a tb1_ or tb2_ prefix. This keeps columns that share a name apart in
        ' the reader, such as UPDCHK, which is read from both tables.
        strSQL &= " tb1.DIV as tb1_DIV"
        strSQL &= ",tb1.NENDO as tb1_NENDO"
        strSQL &= ",tb1.TCD as tb1_TCD"
        strSQL &= ",tb1.HCD as tb1_HCD"
        strSQL &= ",tb1.DIV8 as tb1_DIV8"
        strSQL &= ",tb1.H0011 as tb1_H0011"
        strSQL &= ",tb1.H0012 as tb1_H0012"
        strSQL &= ",tb1.H0014 as tb1_H0014"
        strSQL &= ",tb1.H0015 as tb1_H0015"
        strSQL &= ",tb1.H0016 as tb1_H0016"
        strSQL &= ",tb1.H0010 as tb1_H0010"
        strSQL &= ",tb1.H0013 as tb1_H0013"
        strSQL &= ",tb1.H0017 as tb1_H0017"
        strSQL &= ",tb1.H0018 as tb1_H0018"
        strSQL &= ",tb1.H0019 as tb1_H0019"
        strSQL &= ",tb1.H0001 as tb1_H0001"
        strSQL &= ",tb1.入力フラグ as tb1_入力フラグ"
        strSQL &= ",tb2.H0151 as tb2_H0151"
        strSQL &= ",tb2.H1141 as tb2_H1141"
        strSQL &= ",tb2.H1142 as tb2_H1142"
        strSQL &= ",tb2.H1143 as tb2_H1143"
        strSQL &= ",tb2.H1144 as tb2_H1144"
        strSQL &= ",tb2.H1145 as tb2_H1145"
        strSQL &= ",tb2.H1146 as tb2_H1146"
        strSQL &= ",tb2.H1148 as tb2_H1148"
        strSQL &= ",tb2.H1149 as tb2_H1149"
        strSQL &= ",tb2.H2141 as tb2_H2141"
        strSQL &= ",tb2.H2142 as tb2_H2142"
        strSQL &= ",tb2.H2143 as tb2_H2143"
        strSQL &= ",tb2.H2144 as tb2_H2144"
        strSQL &= ",tb2.H2145 as tb2_H2145"
        strSQL &= ",tb2.H2146 as tb2_H2146"
        strSQL &= ",tb2.H2148 as tb2_H2148"
        strSQL &= ",tb2.H2149 as tb2_H2149"
        strSQL &= ",tb2.H3141 as tb2_H3141"
        strSQL &= ",tb2.H3142 as tb2_H3142"
        strSQL &= ",tb2.H3143 as tb2_H3143"
        strSQL &= ",tb2.H3144 as tb2_H3144"
        strSQL &= ",tb2.H3145 as tb2_H3145"
        strSQL &= ",tb2.H3148 as tb2_H3148"
        strSQL &= ",tb2.H3149 as tb2_H3149"
        strSQL &= ",tb2.H4141 as tb2_H4141"
        strSQL &= ",tb2.H4142 as tb2_H4142"
        strSQL &= ",tb2.H4143 as tb2_H4143"
        strSQL &= ",tb2.H4144 as tb2_H4144"
        strSQL &= ",tb2.H4145 as tb2_H4145"
        strSQL &= ",tb2.H4148 as tb2_H4148"
        strSQL &= ",tb2.H4149 as tb2_H4149"
        ' Both tables' UPDCHK values are returned with the rest of the record, so the reader
        ' carries both tables' stamps.
        strSQL &= ",tb1.UPDCHK as tb1_UPDCHK"
        strSQL &= ",tb2.UPDCHK as tb2_UPDCHK"
        strSQL &= " from HENY102F21 as tb1"
        ' With a left join, a HENY102F21 row is still returned when HENY102F22 has no row with the
        ' same NENDO, TCD and HCD. In that case every tb2_ column comes back as NULL.
        strSQL &= " left join HENY102F22 as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' gﾈﾝﾄﾞ is placed in quotes, while the prefecture and insurer codes are joined unquoted
        ' through ToString. All three values are concatenated straight into the statement text.
        strSQL &= " " & " where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                & "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
                & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
                & "  and   tb1.HCD between 300 and 887"
        ' When the insurer code is outside 300–887, the query returns no row, and Data_Set still
        ' reports success without calling Gamen_Set.
        strSQL &= ";"
        '2017/02/02　冷凍処理なし　ADD END

        Return strSQL

    End Function

#End Region

End Class
