' The page loads one row of screen data, writes two guarded updates, and runs a server-side check
' that marks fields with ERR or CHK. Data_Set and Data_Update each have two forms. One form opens
' its own "kokuho" connection, shows failures with JMsgBox and returns False. The other uses the
' caller's OdbcDbIf, logs the error with host, browser and user, and rethrows. Both update forms
' stamp gupdchk(0) before running SQL, and they publish the stamp to the other slots and
' Session("UpdChk") only after both statements affect rows. Data_Check clears every marker, has
' ClsCheck rebuild the HJERR table, reads it back one error code at a time, and then opens the
' error print window.
Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient


Partial Public Class H0703画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Copied with gdiv and the other key fields into the ClsCheck instance at the start of
    ''' Data_Check, so it must hold the current value before the check runs.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date
    Private gdiv As Integer
    Private gikbn1 As Integer
    Private gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Private gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)

    ''' <summary>
    ''' 画面表示用データを取得する
    ''' </summary>
    ''' <returns></returns>
    Private Function Data_Set() As Boolean
        ' Starts as Nothing so the Catch block can tell whether ExecuteSql2 got far enough to
        ' create a reader that needs disposing.
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        Dim Flg As Boolean = False

        ' The SQL is built outside the Try, so an exception from Sql_Select_Set is not caught or
        ' reported here.
        strSQL = Sql_Select_Set()

        Try
            'サーバー接続
            db.Connect("kokuho")
            dr = db.ExecuteSql2(strSQL, -1)
            ' Only the first row is passed to Gamen_Set. When the query returns nothing, the
            ' screen is left as it is and the method still returns True.
            If dr.HasRows Then
                dr.Read()
                Gamen_Set(dr)
            End If

            '切断
            db.Disconnect()
            dr.Dispose()

            ' Reached only after the connect, query, disconnect and dispose all succeed, so False
            ' always means JMsgBox has already shown an error.
            Flg = True
        Catch ex As Exception

            ' The reader is Nothing when Connect or ExecuteSql2 threw. Disconnect is still called
            ' below even if Connect itself was what failed.
            If dr IsNot Nothing Then dr.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)

        End Try

        Return Flg
    End Function

    ''' <summary>
    ''' 画面表示用データを取得する 引数付き
    ''' </summary>
    ''' <returns></returns>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        ' This overload never connects or disconnects; the connection and any transaction around
        ' it belong to the caller.
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim Flg As Boolean = False
        ' The method name is captured for the error log line written in the Catch block.
        Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        strSQL = Sql_Select_Set()

        Try
            ' Runs the same query as the parameterless overload on the caller's open connection,
            ' so it can share that caller's transaction.
            dr = db.ExecuteSql2(strSQL, -1)
            If dr.HasRows Then
                dr.Read()
                Gamen_Set(dr)
            End If

            ' The reader is disposed here and in the Catch, so it is not left open on the shared
            ' connection whatever the outcome.
            dr.Dispose()
            Flg = True
        Catch ex As Exception
            If dr IsNot Nothing Then dr.Dispose()
            Dim HostName As String = HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, HostName, Browser, guserid, "H0703画", procName, ex.Source, ex.Message))
            ' Every failure is logged and then propagates. This overload therefore either returns
            ' True or throws, and the caller must handle the exception.
            Throw ex
        End Try
        Return Flg
    End Function

    ''' <summary>
    ''' データを更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean

        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        ' Set only after Connect succeeds, so the Catch block attempts rollback and disconnect
        ' only when a connection was opened.
        Dim sendFlg As Boolean = False
        Dim Flg As Boolean = False
        Dim upddate As Date
        ' A single Now value feeds the whole stamp, so the date, time and millisecond parts always
        ' agree.
        upddate = Date.Now
        ' The stamp is 19 characters of date and time plus the millisecond value zero-padded to
        ' three digits. Substring(0, 20) keeps only its first digit, so 7 ms and 70 ms end in "0",
        ' 700 ms in "7", and 345 ms in "3".
        gupdchk(0) = upddate.ToString("yyyy/MM/dd HH:mm:ss") & upddate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'サーバー接続
            db.Connect("kokuho")
            sendFlg = True

            'トランザクション開始
            db.BeginTransaction()

            'オリジナルSQL実行
            strSQL = Sql_Update_Set_01()

            ' A zero result from ExecuteSql5 is treated as another user having already changed the
            ' data. The thrown message tells the user to go back to the menu. Throwing inside the
            ' transaction sends control to the Catch, which rolls back any earlier statement too.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            strSQL = Sql_Update_Set_02()
            ' The second statement is guarded the same way. If it matches nothing, the first
            ' update is undone by the rollback, so the two tables change together or not at all.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'コミット
            db.CommitTransaction()

            '切断
            db.Disconnect()
            ' The new stamp is copied into slots 1 and 2 and stored in the session only after a
            ' commit. After a failure, slot 0 already holds the new stamp, but slots 1 and 2 and
            ' the session keep their previous values.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Flg = True
        Catch ex As Exception

            If sendFlg = True Then
                'ロールバック
                db.RollbackTransaction()
                '切断
                db.Disconnect()
            End If

            ' The caption passed to JMsgBox is spelled "Data_Updatet" exactly as written.
            JMsgBox("Data_Updatet", ex.Message)

        End Try

        Return Flg

    End Function

    ''' <summary>
    ''' データを更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' This overload has no BeginTransaction, Commit or Rollback. The caller must wrap both
        ' statements in its own transaction and undo them when this method throws.
        Dim strSQL As String = ""
        Dim Flg As Boolean = False
        Dim procName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Dim upddate As Date
        upddate = Date.Now
        ' Builds the same 20-character stamp as the other update overload, using the same
        ' truncation of the millisecond part.
        gupdchk(0) = upddate.ToString("yyyy/MM/dd HH:mm:ss") & upddate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'オリジナルSQL実行
            strSQL = Sql_Update_Set_01()
            ' A zero result triggers the same "another user processed" exception. Here it reaches
            ' the caller through the logging Catch rather than a rollback in this method.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            strSQL = Sql_Update_Set_02()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Publishing the stamp happens before the caller commits. If the caller later rolls
            ' back, the session already holds the new stamp.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Flg = True
        Catch ex As Exception
            Dim HostName As String = HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, HostName, Browser, guserid, "H0703画", procName, ex.Source, ex.Message))
            ' Rethrown after logging, so the caller decides how the user is told; a False return
            ' is never produced.
            Throw ex
        End Try
        Return Flg

    End Function
    ''' <summary>
    ''' チェック処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Check() As Boolean

        ' The ClsCheck is opened before the Try, so the Finally closes it only when Open
        ' succeeded.
        Dim w_cls As New ClsCheck
        Dim ctrl As TextBox = Nothing

        w_cls.Open()
        w_cls.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        w_cls.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        w_cls.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        w_cls.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        w_cls.gdiv = gdiv

        Try

            ' Every marker label is cleared first so that ERR or CHK from a previous check never
            ' survives into this one.
            H0012MK.Text = ""
            H0016MK.Text = ""
            H0023MK.Text = ""
            H1044MK.Text = ""
            H1054MK.Text = ""
            H1064MK.Text = ""
            H1074MK.Text = ""
            H1084MK.Text = ""
            H1094MK.Text = ""
            H1104MK.Text = ""
            H1114MK.Text = ""
            H1124MK.Text = ""
            H1181MK.Text = ""
            H1183MK.Text = ""
            H2044MK.Text = ""
            H2054MK.Text = ""
            H2064MK.Text = ""
            H2074MK.Text = ""
            H2084MK.Text = ""
            H2094MK.Text = ""
            H2104MK.Text = ""
            H2114MK.Text = ""
            H2124MK.Text = ""
            H2181MK.Text = ""
            H2183MK.Text = ""
            H3044MK.Text = ""
            H3054MK.Text = ""
            H3064MK.Text = ""
            H3074MK.Text = ""
            H3084MK.Text = ""
            H3094MK.Text = ""
            H3104MK.Text = ""
            H3181MK.Text = ""
            H3183MK.Text = ""
            H4044MK.Text = ""
            H4054MK.Text = ""
            H4064MK.Text = ""
            H4074MK.Text = ""
            H4084MK.Text = ""
            H4094MK.Text = ""
            H4104MK.Text = ""
            H4181MK.Text = ""
            H4183MK.Text = ""
            H4205MK.Text = ""
            H4209MK.Text = ""
            H4211MK.Text = ""
            H1191MK.Text = ""
            H2191MK.Text = ""
            H3191MK.Text = ""
            H4191MK.Text = ""

            ' The ClsCheck calls that follow empty HJERR and HJERRW, run H0703CHK, and then write
            ' the results into HJERR. Because of that order, every Exist query below sees only
            ' this run's results.
            ctrl = Nothing

            'エラーテーブル削除（HJERR）
            w_cls.HJERR削()

            'エラーテーブル（訂正）削除（HJERRW）
            w_cls.HJERRW削()

            'チェック処理メイン
            w_cls.H0703CHK(0)

            '******************************
            'チェックの結果、HJERR出力
            '******************************
            w_cls.HJERR作(47)


            'エラー情報をセット------------------------------------------------------------------------------------
            If w_cls.Exist(1, "EH07301", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' Each Exist call asks whether HJERR holds the given ERRCD with 正誤 '×'. These hard
                ' errors set "ERR". The codes from EH07301 to EH07312 only mark labels and never
                ' choose a focus control.
                H1181MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07302", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1183MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07303", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H1191MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07304", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2181MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07305", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2183MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07306", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H2191MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07307", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3181MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07308", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3183MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07309", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H3191MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07310", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4181MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07311", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4183MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07312", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H4191MK.Text = "ERR"
            End If
            If w_cls.Exist(1, "EH07313", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' EH07313, EH07314 and EH07347 each mark two labels and are the first checks
                ' allowed to pick the control that receives focus.
                H0012MK.Text = "ERR"
                H4205MK.Text = "ERR"
                ' The first match wins. For example, if both EH07314 and EH07316 are present,
                ' EH07314 is tested first, so focus goes to H0016 and not H104402.
                If ctrl Is Nothing Then
                    ctrl = H0012
                End If
            End If
            If w_cls.Exist(1, "EH07314", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0016MK.Text = "ERR"
                H4209MK.Text = "ERR"
                If ctrl Is Nothing Then
                    ctrl = H0016
                End If
            End If
            If w_cls.Exist(1, "EH07347", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0023MK.Text = "ERR"
                H4211MK.Text = "ERR"
                If ctrl Is Nothing Then
                    ctrl = H0023
                End If
            End If

            If w_cls.Exist(1, "EH07315", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' The '△' rows are warnings and set "CHK" rather than "ERR". Their codes each
                ' point focus at a matching H…44nn input control.
                H1044MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104401
                End If
            End If
            If w_cls.Exist(1, "EH07316", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1054MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104402
                End If
            End If
            If w_cls.Exist(1, "EH07317", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1064MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104403
                End If
            End If
            If w_cls.Exist(1, "EH07318", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1074MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104404
                End If
            End If
            If w_cls.Exist(1, "EH07319", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1084MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104405
                End If
            End If
            If w_cls.Exist(1, "EH07320", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1094MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104406
                End If
            End If
            If w_cls.Exist(1, "EH07321", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1104MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104407
                End If
            End If
            If w_cls.Exist(1, "EH07322", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1114MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104408
                End If
            End If
            If w_cls.Exist(1, "EH07323", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1124MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H104409
                End If
            End If
            If w_cls.Exist(1, "EH07324", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2044MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204401
                End If
            End If
            If w_cls.Exist(1, "EH07325", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2054MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204402
                End If
            End If
            If w_cls.Exist(1, "EH07326", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2064MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204403
                End If
            End If
            If w_cls.Exist(1, "EH07327", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2074MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204404
                End If
            End If
            If w_cls.Exist(1, "EH07328", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2084MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204405
                End If
            End If
            ' The tests are not in numeric order of error code. EH07339, EH07340, EH07345 and
            ' EH07346 sit between EH07328 and EH07329, so focus priority follows this sequence,
            ' not the code numbers.
            If w_cls.Exist(1, "EH07339", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2094MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204406
                End If
            End If

            If w_cls.Exist(1, "EH07340", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2104MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204407
                End If
            End If

            If w_cls.Exist(1, "EH07345", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2114MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204408
                End If
            End If
            If w_cls.Exist(1, "EH07346", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2124MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H204409
                End If
            End If

            If w_cls.Exist(1, "EH07329", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3044MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304401
                End If
            End If

            If w_cls.Exist(1, "EH07330", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3054MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304402
                End If
            End If

            If w_cls.Exist(1, "EH07331", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3064MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304403
                End If
            End If

            If w_cls.Exist(1, "EH07332", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3074MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304404
                End If
            End If

            If w_cls.Exist(1, "EH07333", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3084MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304405
                End If
            End If

            If w_cls.Exist(1, "EH07341", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3094MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304406
                End If
            End If

            If w_cls.Exist(1, "EH07342", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H3104MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H304407
                End If
            End If

            If w_cls.Exist(1, "EH07334", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4044MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404401
                End If
            End If

            If w_cls.Exist(1, "EH07335", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4054MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404402
                End If
            End If

            If w_cls.Exist(1, "EH07336", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4064MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404403
                End If
            End If

            If w_cls.Exist(1, "EH07337", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4074MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404404
                End If
            End If

            If w_cls.Exist(1, "EH07338", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4084MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404405
                End If
            End If

            If w_cls.Exist(1, "EH07343", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4094MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404406
                End If
            End If

            If w_cls.Exist(1, "EH07344", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H4104MK.Text = "CHK"
                If ctrl Is Nothing Then
                    ctrl = H404407
                End If
            End If

            ' No focus is set when nothing matched or when only the EH07301 to EH07312 errors were
            ' found.
            If ctrl IsNot Nothing Then
                ctrl.Focus()
            End If

            '@20120907 確認対象・・印刷時、人数カウントがエラーになる件対応 START
            pm.gikbn1 = 1
            ' The flag is set on pm and the object is stored back in the session before the print
            ' window is requested.
            Session("Param") = pm
            '@20120907 確認対象・・印刷時、人数カウントがエラーになる件対応 END

            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' The print window is opened whether or not any error was found. True is returned only
            ' when every step above completed; after an exception the function returns its default
            ' False.
            Data_Check = True

        Catch ex As Exception
            ' Any failure in the checks, queries or marker updates is reported here, and the error
            ' print window is not opened.
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Runs on both success and failure, so the ClsCheck opened at the start is always
            ' closed.
            w_cls.Close()
        End Try

    End Function


End Class
