' Loads one joined record into an ASP.NET page, writes it back through two stamped updates, and
' runs an error check that marks screen fields. Data_Set builds its query with Sql_Select_Set,
' reads only the first row and passes the reader to Gamen_Set. One Data_Set overload opens and
' closes its own "kokuho" connection and reports errors in a message box. The other overload, like
' Data_Update, uses a connection the caller has already opened, logs any failure through
' cm.LogWrite and rethrows it. Data_Update stores a new stamp in gupdchk and saves the array in
' Session("UpdChk") once both updates have touched a row. Data_Check has ClsCheck rebuild HJERR,
' sets "CHK" on the marker label for each code found, focuses the first matching field and opens
' the error print window; the page fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ must be set
' before any of these run.
Imports SELNETIX.H07Z会
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports kyShrDB
Imports kyShrCO
Imports kyShrNK

Partial Public Class H07Z画
    Inherits System.Web.UI.Page

    '************************************************************************************************
    '*  関数名        :  Data_Set    
    '*  関数名(英字)  :  Data_Set
    '*
    '*  機能          :  対象データの取得を行う     
    '*  戻り値        :   
    '*               True     : 正常
    '*               False    : 異常
    '************************************************************************************************
    Private Function Data_Set() As Boolean

        ' Declared outside the Try so the Finally block can reach it; it stays Nothing when
        ' Connect or ExecuteSql2 throws before assigning it, which is why Finally tests it before
        ' disposing.
        Dim dbReadOdbc As OdbcDataReader = Nothing      '読込用DataReader   
        ' Filled by Sql_Select_Set before the Try, so an exception while building the text (for
        ' example a key field that is Nothing when ToString is called on it) is not caught here
        ' and goes straight to the caller.
        Dim sqlstr As String = ""                       'SQL文編集領域
        ' This overload owns the connection: it creates the object here, connects inside the Try,
        ' and always disconnects in Finally, whether the query succeeded, failed or found nothing.
        Dim db As OdbcDbIf = New OdbcDbIf()             'OdbcDBインスタンス生成
        ' The result stays False unless every step in the Try completes, so False means an error
        ' that JMsgBox has already shown to the user.
        Data_Set = False

        '-----------------------------------------------------------------------
        'SELECT処理結果を取得
        '-----------------------------------------------------------------------
        sqlstr = Sql_Select_Set()

        ' Connect, ExecuteSql2 and Gamen_Set all run inside this Try, so a failure in any of them,
        ' including one while filling the screen, ends with the message box and a False result.
        Try
            'DB接続
            db.Connect("kokuho")

            'SQL実行
            dbReadOdbc = db.ExecuteSql2(sqlstr, -1)

            '-----------------------------------------------------------------------
            '該当データ有の場合
            '-----------------------------------------------------------------------
            If dbReadOdbc.HasRows() Then
                ' Only the first row is read; further rows from the join are ignored. When HasRows
                ' is false, Gamen_Set is not called and the controls keep whatever they already
                ' held.
                dbReadOdbc.Read()

                '----------------------------------
                '画面表示
                '----------------------------------
                Gamen_Set(dbReadOdbc)

            End If

            ' Reached both when a row was shown and when none matched, so True does not tell the
            ' caller that a record exists.
            Data_Set = True

        Catch ex As Exception
            'エラー処理
            JMsgBox("Data_Set", ex.Message)

        Finally
            ' The reader is disposed before the connection is closed, so its result set is
            ' released while the connection is still open.
            If dbReadOdbc IsNot Nothing Then
                dbReadOdbc.Dispose()
            End If

            '切断
            db.Disconnect()

        End Try

    End Function

    '************************************************************************************************
    '*  関数名        :  Data_Set    
    '*  関数名(英字)  :  Data_Set
    '*
    '*  機能          :  対象データの取得を行う     
    '*  戻り値        :   
    '*               True     : 正常
    '*               False    : 異常
    '************************************************************************************************
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        ' Unlike the overload above, this one never connects or disconnects; the caller must pass
        ' an OdbcDbIf that is already connected and must close it afterwards.
        Dim dbReadOdbc As OdbcDataReader = Nothing      '読込用DataReader   
        Dim sqlstr As String = ""                       'SQL文編集領域
        ' This overload never actually returns False: it either returns True or rethrows from the
        ' Catch, so callers must catch exceptions rather than test the result.
        Data_Set = False
        ' GetCurrentMethod().Name gives "Data_Set" here; it is written into the error log line as
        ' the failing method.
        Dim strMsg As String = MethodBase.GetCurrentMethod().Name

        '-----------------------------------------------------------------------
        'SELECT処理結果を取得
        '-----------------------------------------------------------------------
        sqlstr = Sql_Select_Set()

        ' The reader is disposed by hand on both paths because there is no Finally: on success
        ' just before returning, and in the Catch when the failure happened after it was created.
        Try
            'SQL実行
            dbReadOdbc = db.ExecuteSql2(sqlstr, -1)

            '-----------------------------------------------------------------------
            '該当データ有の場合
            '-----------------------------------------------------------------------
            If dbReadOdbc.HasRows() Then
                ' As in the other overload, only the first matching row reaches Gamen_Set, and
                ' nothing is shown when the join returns no row.
                dbReadOdbc.Read()

                '----------------------------------
                '画面表示
                '----------------------------------
                Gamen_Set(dbReadOdbc)

            End If

            ' Disposed before the result is set, so a successful return never leaves an open
            ' reader on the caller's connection.
            dbReadOdbc.Dispose()
            Data_Set = True

        Catch ex As Exception
            'エラー処理
            If dbReadOdbc IsNot Nothing Then
                ' Needed when Gamen_Set or Read throws after ExecuteSql2 returned a reader; when
                ' ExecuteSql2 itself fails, dbReadOdbc is still Nothing and this is skipped.
                dbReadOdbc.Dispose()
            End If
            ' The client address and the browser name joined to its version (for example a name
            ' followed directly by its version digits) identify the request in the log entry.
            Dim strHostName As String = HttpContext.Current.Request.UserHostAddress
            Dim strBrowser As String = Request.Browser.Browser + Request.Browser.Version
            ' ErrorLogMessageFormat is filled with seven values in a fixed order: host, browser,
            ' user id, screen name, method name, exception source and message. The format must
            ' place its placeholders 0 through 6 to match this order.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, _
                                 strHostName _
                               , strBrowser _
                               , guserid _
                               , "H07Z画" _
                               , strMsg _
                               , ex.Source _
                               , ex.Message))
            ' The exception goes on to the caller after it has been logged, so the caller decides
            ' what the user sees.
            Throw ex

        End Try

    End Function

    '************************************************************************************************
    '*  関数名        :  Data_Update    
    '*  関数名(英字)  :  Data_Update
    '*
    '*  機能          :  対象データの更新を行う     
    '*  戻り値        :  
    '*              True   : 正常
    '*              False  : 異常
    '*
    '*  備考          : 
    '*
    '************************************************************************************************
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' One buffer serves both update statements; each is built just before it runs, so the
        ' second never sees the first's text.
        Dim sqlstr As String = ""                       'SQL文編集領域
        ' Like Data_Set(db), this returns True or throws; False is only the value before the Try
        ' finishes.
        Data_Update = False
        ' Evaluates to "Data_Update" and fills the method slot of the error log line.
        Dim strMsg As String = MethodBase.GetCurrentMethod().Name

        ' Read once so the date part and the millisecond part of the stamp come from the same
        ' instant. The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" text followed by the
        ' millisecond zero-padded to three digits, cut to 20 characters. Only the first millisecond
        ' digit survives: millisecond 7 ends in "0", 700 in "7", and 345 in "3". Three digits
        ' always follow the 19 characters, so the cut never runs past the end.
        Dim dtNow As DateTime = DateTime.Now()

        '更新チェック()
        gupdchk(0) = (dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000"))

        ' 20桁にする
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' gupdchk(0) is written before this Try, so it already holds the new stamp even when an
        ' update fails; gupdchk(1), gupdchk(2) and the session copy change only after both updates
        ' succeed. ExecuteSql5 returning 0 is treated as another user having handled the row, and
        ' the second update runs only when the first returned a nonzero count. If the second
        ' returns 0, this method does not reverse the first update.
        Try
            '=========================================================================
            ' 更新処理01
            '=========================================================================

            'SQL文の編集
            sqlstr = Sql_Update_Set_01()

            'SQL実行
            If (db.ExecuteSql5(sqlstr, -1) = 0) Then
                'すでに他ユーザーにより処理をされています。
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '=========================================================================
            ' 更新処理02
            '=========================================================================

            'SQL文の編集
            sqlstr = Sql_Update_Set_02()

            'SQL実行
            If (db.ExecuteSql5(sqlstr, -1) = 0) Then
                'すでに他ユーザーにより処理をされています。
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' After both updates succeed, all three slots hold the same 20-character stamp: the
            ' "yyyy/MM/dd HH:mm:ss" text plus one millisecond digit.
            gupdchk(1) = gupdchk(0)
            gupdchk(2) = gupdchk(0)
            ' The whole array, with its three matching stamps, is stored under "UpdChk" so that
            ' later requests in the same session can get it back.
            Session("UpdChk") = gupdchk

            ' Reached only when both ExecuteSql5 calls reported at least one affected row.
            Data_Update = True

        Catch ex As Exception
            'エラー処理
            Dim strHostName As String = HttpContext.Current.Request.UserHostAddress
            ' Same host and browser details as in Data_Set(db), so log entries from both methods
            ' share one layout.
            Dim strBrowser As String = Request.Browser.Browser + Request.Browser.Version
            ' Writes the same seven-field line as Data_Set(db), with "Data_Update" in the method
            ' slot; for a zero-row update the message is the other-user text thrown above.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, _
                                 strHostName _
                               , strBrowser _
                               , guserid _
                               , "H07Z画" _
                               , strMsg _
                               , ex.Source _
                               , ex.Message))
            ' The caller receives the exception, including the other-user message when an update
            ' touched no row, and must handle it.
            Throw ex

        End Try

    End Function

    '*******************************************************************************
    '*  関数名        :  Data_Check
    '*  関数名(英字)  :  Data_Check
    '*
    '*  機能          :  エラーチェック処理
    '*
    '*  戻り値        : 
    '*                  True     : 正常
    '*                  False    : 異常
    '*
    '*  備考          :
    '*
    '*******************************************************************************
    Private Function Data_Check() As Boolean

        ' Set to True only after the print window has been requested, no matter how many errors
        ' were marked; False means an exception was caught and shown.
        Data_Check = False

        ' ClsCheck is opened here and closed in Finally. The page's prefecture, insurer,
        ' year-month, year and division values are copied into it so the check runs against the
        ' record this page shows.
        Dim clschk As ClsCheck = New ClsCheck()

        ' Open is called before the Try, so if it throws, the Finally with Close does not run and
        ' the exception reaches the caller.
        clschk.Open()
        clschk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        clschk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        clschk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        clschk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        clschk.gdiv = gdiv

        '編集中の項目
        Dim cyusin_item As TextBox = Nothing

        ' The steps run in a fixed order: clear all 30 markers, run HJERR削, HJERRW削, H07ZCHK(0)
        ' and HJERR作(30), then query HJERR with Exist. A marker set by an earlier check is cleared
        ' first and is set again only if its code is still found.
        Try
            '-------------------------------------------------------
            'エラー赤表示解除()
            '-------------------------------------------------------
            H1044MK.Text = ""
            H1054MK.Text = ""
            H1064MK.Text = ""
            H1074MK.Text = ""
            H1084MK.Text = ""
            H1094MK.Text = ""
            H1104MK.Text = ""
            H1114MK.Text = ""
            H1124MK.Text = ""
            H1134MK.Text = ""
            H1144MK.Text = ""
            H1154MK.Text = ""
            H1164MK.Text = ""
            H1174MK.Text = ""
            H1184MK.Text = ""
            ' The second group of fifteen markers, H2044MK to H2184MK, is cleared in the same way
            ' as the first group, H1044MK to H1184MK.
            H2044MK.Text = ""
            H2054MK.Text = ""
            H2064MK.Text = ""
            H2074MK.Text = ""
            H2084MK.Text = ""
            H2094MK.Text = ""
            H2104MK.Text = ""
            H2114MK.Text = ""
            H2124MK.Text = ""
            H2134MK.Text = ""
            H2144MK.Text = ""
            H2154MK.Text = ""
            H2164MK.Text = ""
            H2174MK.Text = ""
            H2184MK.Text = ""

            ' Reset so that focus goes to a field flagged in this run and never to one carried
            ' over from before.
            cyusin_item = Nothing

            ' These calls must come before the Exist queries below, because those queries read the
            ' HJERR state these calls leave behind.
            clschk.HJERR削()

            clschk.HJERRW削()

            clschk.H07ZCHK(0)

            clschk.HJERR作(30)

            '詳細赤対象設定処理
            If clschk.Exist(1, "EH07501", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' Each Exist call looks in HJERR's ERRCD column for one code, limited to rows
                ' where 正誤 = '△'. Codes EH07501 to EH07515 map in order to markers H1044MK to
                ' H1184MK (the label number steps by 10) and to fields H104401 to H104415 (the
                ' field number steps by 1). For example, EH07507 maps to H1104MK and H104407.
                H1044MK.Text = "CHK"
                ' Only the first code found sets the focus target. If EH07503 and EH07510 are both
                ' found, H1064MK and H1134MK both show "CHK", but focus goes to H104403.
                If cyusin_item Is Nothing Then
                    cyusin_item = H104401
                End If
            End If
            If clschk.Exist(1, "EH07502", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1054MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104402
                End If
            End If
            If clschk.Exist(1, "EH07503", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1064MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104403
                End If
            End If
            If clschk.Exist(1, "EH07504", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1074MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104404
                End If
            End If
            If clschk.Exist(1, "EH07505", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1084MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104405
                End If
            End If
            If clschk.Exist(1, "EH07506", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1094MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104406
                End If
            End If
            If clschk.Exist(1, "EH07507", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1104MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104407
                End If
            End If
            If clschk.Exist(1, "EH07508", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1114MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104408
                End If
            End If
            If clschk.Exist(1, "EH07509", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1124MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104409
                End If
            End If
            If clschk.Exist(1, "EH07510", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1134MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104410
                End If
            End If
            If clschk.Exist(1, "EH07511", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1144MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104411
                End If
            End If
            If clschk.Exist(1, "EH07512", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1154MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104412
                End If
            End If
            If clschk.Exist(1, "EH07513", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1164MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104413
                End If
            End If
            If clschk.Exist(1, "EH07514", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1174MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104414
                End If
            End If
            If clschk.Exist(1, "EH07515", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H1184MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H104415
                End If
            End If
            If clschk.Exist(1, "EH07516", "HJERR", "ERRCD", "正誤 = '△' ") Then
                ' The second block maps codes EH07516 to EH07530 onto markers H2044MK to H2184MK
                ' and fields H204401 to H204415, using the same steps of 10 and 1 as the first
                ' block.
                H2044MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204401
                End If
            End If
            If clschk.Exist(1, "EH07517", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2054MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204402
                End If
            End If
            If clschk.Exist(1, "EH07518", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2064MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204403
                End If
            End If
            If clschk.Exist(1, "EH07519", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2074MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204404
                End If
            End If
            If clschk.Exist(1, "EH07520", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2084MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204405
                End If
            End If
            If clschk.Exist(1, "EH07521", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2094MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204406
                End If
            End If
            If clschk.Exist(1, "EH07522", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2104MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204407
                End If
            End If
            If clschk.Exist(1, "EH07523", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2114MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204408
                End If
            End If
            If clschk.Exist(1, "EH07524", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2124MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204409
                End If
            End If
            If clschk.Exist(1, "EH07525", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2134MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204410
                End If
            End If
            If clschk.Exist(1, "EH07526", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2144MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204411
                End If
            End If
            If clschk.Exist(1, "EH07527", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2154MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204412
                End If
            End If
            If clschk.Exist(1, "EH07528", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2164MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204413
                End If
            End If
            If clschk.Exist(1, "EH07529", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2174MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204414
                End If
            End If
            If clschk.Exist(1, "EH07530", "HJERR", "ERRCD", "正誤 = '△' ") Then
                H2184MK.Text = "CHK"
                If cyusin_item Is Nothing Then
                    cyusin_item = H204415
                End If
            End If

            '==============================================
            'フォーカス設定
            '==============================================
            If Not cyusin_item Is Nothing Then
                ' Focus goes to the first field found in the order the codes are tested, so every
                ' code in the first block comes before any in the second. When nothing matched,
                ' focus is left unchanged.
                cyusin_item.Focus()
            End If

            ' Runs even when no marker was set: gikbn1 is set to 1 and pm is put into
            ' Session("Param") before the window for HPRINT.aspx?P=ERR1 is opened.
            pm.gikbn1 = 1
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' Exit Function still runs the Finally block, so ClsCheck is closed on the success
            ' path as well.
            Data_Check = True
            Exit Function

        Catch ex As Exception
            ' On failure the message is shown and the function returns False; markers cleared or
            ' set before the failure keep their new values.
            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Close runs on both the normal and the error path, but only because Open succeeded
            ' before the Try began.
            clschk.Close()
        End Try

    End Function

    '************************************************************************************************
    '*  関数名        :  Sql_Select_Set   
    '*  関数名(英字)  :  Sql_Select_Set
    '*
    '*  機能          :  Select文発行処理     
    '*  戻り値        :   select文
    '*  備考          :
    '************************************************************************************************
    Private Function Sql_Select_Set() As String

        ' Builds the single SELECT that both Data_Set overloads run; it reads no database itself
        ' and depends only on the three key fields of the page.
        Dim sqlstr As String = ""                               'SQL文編集領域

        '-----------------------------------------------------------------------
        'SQL発行            
        '-----------------------------------------------------------------------
        sqlstr = "select "
        ' Every column gets an alias with a "tb1_" or "tb2_" prefix, so each name in the result is
        ' unique. This matters for UPDCHK, which both tables have.
        sqlstr &= " tb1.NENDO as tb1_NENDO"
        sqlstr &= ",tb1.TCD as tb1_TCD"
        sqlstr &= ",tb1.HCD as tb1_HCD"
        sqlstr &= ",tb1.H0013 as tb1_H0013"
        sqlstr &= ",tb1.H204601 as tb1_H204601"
        sqlstr &= ",tb1.H204602 as tb1_H204602"
        sqlstr &= ",tb1.H204603 as tb1_H204603"
        sqlstr &= ",tb1.H204604 as tb1_H204604"
        sqlstr &= ",tb1.H204605 as tb1_H204605"
        sqlstr &= ",tb1.H204606 as tb1_H204606"
        sqlstr &= ",tb1.H204607 as tb1_H204607"
        sqlstr &= ",tb1.H204608 as tb1_H204608"
        sqlstr &= ",tb1.H204609 as tb1_H204609"
        sqlstr &= ",tb1.H204610 as tb1_H204610"
        sqlstr &= ",tb1.H204611 as tb1_H204611"
        sqlstr &= ",tb1.H204612 as tb1_H204612"
        sqlstr &= ",tb1.H204613 as tb1_H204613"
        sqlstr &= ",tb1.H204614 as tb1_H204614"
        sqlstr &= ",tb1.H204615 as tb1_H204615"
        sqlstr &= ",tb1.H204801 as tb1_H204801"
        sqlstr &= ",tb1.H204802 as tb1_H204802"
        sqlstr &= ",tb1.H204803 as tb1_H204803"
        sqlstr &= ",tb1.H204804 as tb1_H204804"
        sqlstr &= ",tb1.H204805 as tb1_H204805"
        sqlstr &= ",tb1.H204806 as tb1_H204806"
        sqlstr &= ",tb1.H204807 as tb1_H204807"
        sqlstr &= ",tb1.H204808 as tb1_H204808"
        sqlstr &= ",tb1.H204809 as tb1_H204809"
        sqlstr &= ",tb1.H204810 as tb1_H204810"
        sqlstr &= ",tb1.H204811 as tb1_H204811"
        sqlstr &= ",tb1.H204812 as tb1_H204812"
        sqlstr &= ",tb1.H204813 as tb1_H204813"
        sqlstr &= ",tb1.H204814 as tb1_H204814"
        sqlstr &= ",tb1.H204815 as tb1_H204815"
        sqlstr &= ",tb1.H204401 as tb1_H204401"
        sqlstr &= ",tb1.H204402 as tb1_H204402"
        sqlstr &= ",tb1.H204403 as tb1_H204403"
        sqlstr &= ",tb1.H204404 as tb1_H204404"
        sqlstr &= ",tb1.H204405 as tb1_H204405"
        sqlstr &= ",tb1.H204406 as tb1_H204406"
        sqlstr &= ",tb1.H204407 as tb1_H204407"
        sqlstr &= ",tb1.H204408 as tb1_H204408"
        sqlstr &= ",tb1.H204409 as tb1_H204409"
        sqlstr &= ",tb1.H204410 as tb1_H204410"
        sqlstr &= ",tb1.H204411 as tb1_H204411"
        sqlstr &= ",tb1.H204412 as tb1_H204412"
        sqlstr &= ",tb1.H204413 as tb1_H204413"
        sqlstr &= ",tb1.H204414 as tb1_H204414"
        sqlstr &= ",tb1.H204415 as tb1_H204415"
        sqlstr &= ",tb1.H204101 as tb1_H204101"
        sqlstr &= ",tb1.H204102 as tb1_H204102"
        sqlstr &= ",tb1.H204103 as tb1_H204103"
        sqlstr &= ",tb1.H204104 as tb1_H204104"
        sqlstr &= ",tb1.H204105 as tb1_H204105"
        sqlstr &= ",tb1.H204106 as tb1_H204106"
        sqlstr &= ",tb1.H204107 as tb1_H204107"
        sqlstr &= ",tb1.H204108 as tb1_H204108"
        sqlstr &= ",tb1.H204109 as tb1_H204109"
        sqlstr &= ",tb1.H204110 as tb1_H204110"
        sqlstr &= ",tb1.H204111 as tb1_H204111"
        sqlstr &= ",tb1.H204112 as tb1_H204112"
        sqlstr &= ",tb1.H204113 as tb1_H204113"
        sqlstr &= ",tb1.H204114 as tb1_H204114"
        sqlstr &= ",tb1.H204115 as tb1_H204115"
        sqlstr &= ",tb1.H204001 as tb1_H204001"
        sqlstr &= ",tb1.H204002 as tb1_H204002"
        sqlstr &= ",tb1.H204003 as tb1_H204003"
        sqlstr &= ",tb1.H204004 as tb1_H204004"
        sqlstr &= ",tb1.H204005 as tb1_H204005"
        sqlstr &= ",tb1.H204006 as tb1_H204006"
        sqlstr &= ",tb1.H204007 as tb1_H204007"
        sqlstr &= ",tb1.H204008 as tb1_H204008"
        sqlstr &= ",tb1.H204009 as tb1_H204009"
        sqlstr &= ",tb1.H204010 as tb1_H204010"
        sqlstr &= ",tb1.H204011 as tb1_H204011"
        sqlstr &= ",tb1.H204012 as tb1_H204012"
        sqlstr &= ",tb1.H204013 as tb1_H204013"
        sqlstr &= ",tb1.H204014 as tb1_H204014"
        sqlstr &= ",tb1.H204015 as tb1_H204015"
        ' H0020 sits between the column groups; its place in the list matters only to code that
        ' reads columns by position rather than by alias.
        sqlstr &= ",tb1.H0020 as tb1_H0020"
        sqlstr &= ",tb1.H204901 as tb1_H204901"
        sqlstr &= ",tb1.H204902 as tb1_H204902"
        sqlstr &= ",tb1.H204903 as tb1_H204903"
        sqlstr &= ",tb1.H204904 as tb1_H204904"
        sqlstr &= ",tb1.H204905 as tb1_H204905"
        sqlstr &= ",tb1.H204906 as tb1_H204906"
        sqlstr &= ",tb1.H204907 as tb1_H204907"
        sqlstr &= ",tb1.H204908 as tb1_H204908"
        sqlstr &= ",tb1.H204909 as tb1_H204909"
        sqlstr &= ",tb1.H204910 as tb1_H204910"
        sqlstr &= ",tb1.H204911 as tb1_H204911"
        sqlstr &= ",tb1.H204912 as tb1_H204912"
        sqlstr &= ",tb1.H204913 as tb1_H204913"
        sqlstr &= ",tb1.H204914 as tb1_H204914"
        sqlstr &= ",tb1.H204915 as tb1_H204915"
        sqlstr &= ",tb1.H200101 as tb1_H200101"
        sqlstr &= ",tb1.H200102 as tb1_H200102"
        sqlstr &= ",tb1.H200103 as tb1_H200103"
        sqlstr &= ",tb1.H200104 as tb1_H200104"
        sqlstr &= ",tb1.H200105 as tb1_H200105"
        sqlstr &= ",tb1.H200106 as tb1_H200106"
        sqlstr &= ",tb1.H200107 as tb1_H200107"
        sqlstr &= ",tb1.H200108 as tb1_H200108"
        sqlstr &= ",tb1.H200109 as tb1_H200109"
        sqlstr &= ",tb1.H200110 as tb1_H200110"
        sqlstr &= ",tb1.H200111 as tb1_H200111"
        sqlstr &= ",tb1.H200112 as tb1_H200112"
        sqlstr &= ",tb1.H200113 as tb1_H200113"
        sqlstr &= ",tb1.H200114 as tb1_H200114"
        sqlstr &= ",tb1.H200115 as tb1_H200115"
        ' The 42, 43 and 47 columns are listed as interleaved triplets, one triplet per index from
        ' 01 to 15, not as three separate runs.
        sqlstr &= ",tb1.H204201 as tb1_H204201"
        sqlstr &= ",tb1.H204301 as tb1_H204301"
        sqlstr &= ",tb1.H204701 as tb1_H204701"
        sqlstr &= ",tb1.H204202 as tb1_H204202"
        sqlstr &= ",tb1.H204302 as tb1_H204302"
        sqlstr &= ",tb1.H204702 as tb1_H204702"
        sqlstr &= ",tb1.H204203 as tb1_H204203"
        sqlstr &= ",tb1.H204303 as tb1_H204303"
        sqlstr &= ",tb1.H204703 as tb1_H204703"
        sqlstr &= ",tb1.H204204 as tb1_H204204"
        sqlstr &= ",tb1.H204304 as tb1_H204304"
        sqlstr &= ",tb1.H204704 as tb1_H204704"
        sqlstr &= ",tb1.H204205 as tb1_H204205"
        sqlstr &= ",tb1.H204305 as tb1_H204305"
        sqlstr &= ",tb1.H204705 as tb1_H204705"
        sqlstr &= ",tb1.H204206 as tb1_H204206"
        sqlstr &= ",tb1.H204306 as tb1_H204306"
        sqlstr &= ",tb1.H204706 as tb1_H204706"
        sqlstr &= ",tb1.H204207 as tb1_H204207"
        sqlstr &= ",tb1.H204307 as tb1_H204307"
        sqlstr &= ",tb1.H204707 as tb1_H204707"
        sqlstr &= ",tb1.H204208 as tb1_H204208"
        sqlstr &= ",tb1.H204308 as tb1_H204308"
        sqlstr &= ",tb1.H204708 as tb1_H204708"
        sqlstr &= ",tb1.H204209 as tb1_H204209"
        sqlstr &= ",tb1.H204309 as tb1_H204309"
        sqlstr &= ",tb1.H204709 as tb1_H204709"
        sqlstr &= ",tb1.H204210 as tb1_H204210"
        sqlstr &= ",tb1.H204310 as tb1_H204310"
        sqlstr &= ",tb1.H204710 as tb1_H204710"
        sqlstr &= ",tb1.H204211 as tb1_H204211"
        sqlstr &= ",tb1.H204311 as tb1_H204311"
        sqlstr &= ",tb1.H204711 as tb1_H204711"
        sqlstr &= ",tb1.H204212 as tb1_H204212"
        sqlstr &= ",tb1.H204312 as tb1_H204312"
        sqlstr &= ",tb1.H204712 as tb1_H204712"
        sqlstr &= ",tb1.H204213 as tb1_H204213"
        sqlstr &= ",tb1.H204313 as tb1_H204313"
        sqlstr &= ",tb1.H204713 as tb1_H204713"
        sqlstr &= ",tb1.H204214 as tb1_H204214"
        sqlstr &= ",tb1.H204314 as tb1_H204314"
        sqlstr &= ",tb1.H204714 as tb1_H204714"
        sqlstr &= ",tb1.H204215 as tb1_H204215"
        sqlstr &= ",tb1.H204315 as tb1_H204315"
        sqlstr &= ",tb1.H204715 as tb1_H204715"
        ' The H22xx columns are listed out of numeric order (H2207 last); as with H0020, this
        ' order matters only to reads by position.
        sqlstr &= ",tb1.H2201 as tb1_H2201"
        sqlstr &= ",tb1.H2203 as tb1_H2203"
        sqlstr &= ",tb1.H2204 as tb1_H2204"
        sqlstr &= ",tb1.H2208 as tb1_H2208"
        sqlstr &= ",tb1.H2209 as tb1_H2209"
        sqlstr &= ",tb1.H2207 as tb1_H2207"
        ' The tb2 columns mirror the tb1 groups, using 10 in place of 20 in each name (H104601
        ' matches H204601), and H0013 and H0020 have no tb2 counterpart.
        sqlstr &= ",tb2.H104601 as tb2_H104601"
        sqlstr &= ",tb2.H104602 as tb2_H104602"
        sqlstr &= ",tb2.H104603 as tb2_H104603"
        sqlstr &= ",tb2.H104604 as tb2_H104604"
        sqlstr &= ",tb2.H104605 as tb2_H104605"
        sqlstr &= ",tb2.H104606 as tb2_H104606"
        sqlstr &= ",tb2.H104607 as tb2_H104607"
        sqlstr &= ",tb2.H104608 as tb2_H104608"
        sqlstr &= ",tb2.H104609 as tb2_H104609"
        sqlstr &= ",tb2.H104610 as tb2_H104610"
        sqlstr &= ",tb2.H104611 as tb2_H104611"
        sqlstr &= ",tb2.H104612 as tb2_H104612"
        sqlstr &= ",tb2.H104613 as tb2_H104613"
        sqlstr &= ",tb2.H104614 as tb2_H104614"
        sqlstr &= ",tb2.H104615 as tb2_H104615"
        sqlstr &= ",tb2.H104801 as tb2_H104801"
        sqlstr &= ",tb2.H104802 as tb2_H104802"
        sqlstr &= ",tb2.H104803 as tb2_H104803"
        sqlstr &= ",tb2.H104804 as tb2_H104804"
        sqlstr &= ",tb2.H104805 as tb2_H104805"
        sqlstr &= ",tb2.H104806 as tb2_H104806"
        sqlstr &= ",tb2.H104807 as tb2_H104807"
        sqlstr &= ",tb2.H104808 as tb2_H104808"
        sqlstr &= ",tb2.H104809 as tb2_H104809"
        sqlstr &= ",tb2.H104810 as tb2_H104810"
        sqlstr &= ",tb2.H104811 as tb2_H104811"
        sqlstr &= ",tb2.H104812 as tb2_H104812"
        sqlstr &= ",tb2.H104813 as tb2_H104813"
        sqlstr &= ",tb2.H104814 as tb2_H104814"
        sqlstr &= ",tb2.H104815 as tb2_H104815"
        sqlstr &= ",tb2.H104401 as tb2_H104401"
        sqlstr &= ",tb2.H104402 as tb2_H104402"
        sqlstr &= ",tb2.H104403 as tb2_H104403"
        sqlstr &= ",tb2.H104404 as tb2_H104404"
        sqlstr &= ",tb2.H104405 as tb2_H104405"
        sqlstr &= ",tb2.H104406 as tb2_H104406"
        sqlstr &= ",tb2.H104407 as tb2_H104407"
        sqlstr &= ",tb2.H104408 as tb2_H104408"
        sqlstr &= ",tb2.H104409 as tb2_H104409"
        sqlstr &= ",tb2.H104410 as tb2_H104410"
        sqlstr &= ",tb2.H104411 as tb2_H104411"
        sqlstr &= ",tb2.H104412 as tb2_H104412"
        sqlstr &= ",tb2.H104413 as tb2_H104413"
        sqlstr &= ",tb2.H104414 as tb2_H104414"
        sqlstr &= ",tb2.H104415 as tb2_H104415"
        sqlstr &= ",tb2.H104101 as tb2_H104101"
        sqlstr &= ",tb2.H104102 as tb2_H104102"
        sqlstr &= ",tb2.H104103 as tb2_H104103"
        sqlstr &= ",tb2.H104104 as tb2_H104104"
        sqlstr &= ",tb2.H104105 as tb2_H104105"
        sqlstr &= ",tb2.H104106 as tb2_H104106"
        sqlstr &= ",tb2.H104107 as tb2_H104107"
        sqlstr &= ",tb2.H104108 as tb2_H104108"
        sqlstr &= ",tb2.H104109 as tb2_H104109"
        sqlstr &= ",tb2.H104110 as tb2_H104110"
        sqlstr &= ",tb2.H104111 as tb2_H104111"
        sqlstr &= ",tb2.H104112 as tb2_H104112"
        sqlstr &= ",tb2.H104113 as tb2_H104113"
        sqlstr &= ",tb2.H104114 as tb2_H104114"
        sqlstr &= ",tb2.H104115 as tb2_H104115"
        sqlstr &= ",tb2.H104001 as tb2_H104001"
        sqlstr &= ",tb2.H104002 as tb2_H104002"
        sqlstr &= ",tb2.H104003 as tb2_H104003"
        sqlstr &= ",tb2.H104004 as tb2_H104004"
        sqlstr &= ",tb2.H104005 as tb2_H104005"
        sqlstr &= ",tb2.H104006 as tb2_H104006"
        sqlstr &= ",tb2.H104007 as tb2_H104007"
        sqlstr &= ",tb2.H104008 as tb2_H104008"
        sqlstr &= ",tb2.H104009 as tb2_H104009"
        sqlstr &= ",tb2.H104010 as tb2_H104010"
        sqlstr &= ",tb2.H104011 as tb2_H104011"
        sqlstr &= ",tb2.H104012 as tb2_H104012"
        sqlstr &= ",tb2.H104013 as tb2_H104013"
        sqlstr &= ",tb2.H104014 as tb2_H104014"
        sqlstr &= ",tb2.H104015 as tb2_H104015"
        sqlstr &= ",tb2.H104901 as tb2_H104901"
        sqlstr &= ",tb2.H104902 as tb2_H104902"
        sqlstr &= ",tb2.H104903 as tb2_H104903"
        sqlstr &= ",tb2.H104904 as tb2_H104904"
        sqlstr &= ",tb2.H104905 as tb2_H104905"
        sqlstr &= ",tb2.H104906 as tb2_H104906"
        sqlstr &= ",tb2.H104907 as tb2_H104907"
        sqlstr &= ",tb2.H104908 as tb2_H104908"
        sqlstr &= ",tb2.H104909 as tb2_H104909"
        sqlstr &= ",tb2.H104910 as tb2_H104910"
        sqlstr &= ",tb2.H104911 as tb2_H104911"
        sqlstr &= ",tb2.H104912 as tb2_H104912"
        sqlstr &= ",tb2.H104913 as tb2_H104913"
        sqlstr &= ",tb2.H104914 as tb2_H104914"
        sqlstr &= ",tb2.H104915 as tb2_H104915"
        sqlstr &= ",tb2.H104201 as tb2_H104201"
        sqlstr &= ",tb2.H104301 as tb2_H104301"
        sqlstr &= ",tb2.H104701 as tb2_H104701"
        sqlstr &= ",tb2.H104202 as tb2_H104202"
        sqlstr &= ",tb2.H104302 as tb2_H104302"
        sqlstr &= ",tb2.H104702 as tb2_H104702"
        sqlstr &= ",tb2.H104203 as tb2_H104203"
        sqlstr &= ",tb2.H104303 as tb2_H104303"
        sqlstr &= ",tb2.H104703 as tb2_H104703"
        sqlstr &= ",tb2.H104204 as tb2_H104204"
        sqlstr &= ",tb2.H104304 as tb2_H104304"
        sqlstr &= ",tb2.H104704 as tb2_H104704"
        sqlstr &= ",tb2.H104205 as tb2_H104205"
        sqlstr &= ",tb2.H104305 as tb2_H104305"
        sqlstr &= ",tb2.H104705 as tb2_H104705"
        sqlstr &= ",tb2.H104206 as tb2_H104206"
        sqlstr &= ",tb2.H104306 as tb2_H104306"
        sqlstr &= ",tb2.H104706 as tb2_H104706"
        sqlstr &= ",tb2.H104207 as tb2_H104207"
        sqlstr &= ",tb2.H104307 as tb2_H104307"
        sqlstr &= ",tb2.H104707 as tb2_H104707"
        sqlstr &= ",tb2.H104208 as tb2_H104208"
        sqlstr &= ",tb2.H104308 as tb2_H104308"
        sqlstr &= ",tb2.H104708 as tb2_H104708"
        sqlstr &= ",tb2.H104209 as tb2_H104209"
        sqlstr &= ",tb2.H104309 as tb2_H104309"
        sqlstr &= ",tb2.H104709 as tb2_H104709"
        sqlstr &= ",tb2.H104210 as tb2_H104210"
        sqlstr &= ",tb2.H104310 as tb2_H104310"
        sqlstr &= ",tb2.H104710 as tb2_H104710"
        sqlstr &= ",tb2.H104211 as tb2_H104211"
        sqlstr &= ",tb2.H104311 as tb2_H104311"
        sqlstr &= ",tb2.H104711 as tb2_H104711"
        sqlstr &= ",tb2.H104212 as tb2_H104212"
        sqlstr &= ",tb2.H104312 as tb2_H104312"
        sqlstr &= ",tb2.H104712 as tb2_H104712"
        sqlstr &= ",tb2.H104213 as tb2_H104213"
        sqlstr &= ",tb2.H104313 as tb2_H104313"
        sqlstr &= ",tb2.H104713 as tb2_H104713"
        sqlstr &= ",tb2.H104214 as tb2_H104214"
        sqlstr &= ",tb2.H104314 as tb2_H104314"
        sqlstr &= ",tb2.H104714 as tb2_H104714"
        sqlstr &= ",tb2.H104215 as tb2_H104215"
        sqlstr &= ",tb2.H104315 as tb2_H104315"
        sqlstr &= ",tb2.H104715 as tb2_H104715"
        ' These tb2 H12xx columns pair with the tb1 H22xx columns above and follow the same
        ' out-of-order listing.
        sqlstr &= ",tb2.H1201 as tb2_H1201"
        sqlstr &= ",tb2.H1203 as tb2_H1203"
        sqlstr &= ",tb2.H1204 as tb2_H1204"
        sqlstr &= ",tb2.H1208 as tb2_H1208"
        sqlstr &= ",tb2.H1209 as tb2_H1209"
        sqlstr &= ",tb2.H1207 as tb2_H1207"
        ' Both tables' UPDCHK values are returned; the aliases tb1_UPDCHK and tb2_UPDCHK keep the
        ' two apart in the reader.
        sqlstr &= ",tb1.UPDCHK as tb1_UPDCHK"
        sqlstr &= ",tb2.UPDCHK as tb2_UPDCHK"
        ' An inner join, so a row comes back only when both tables have a row with the same NENDO,
        ' TCD and HCD; if either is missing, Data_Set finds no rows and fills nothing.
        sqlstr &= " from HENY08003A as tb1"
        sqlstr &= " inner join HENY08001A as tb2 on tb1.NENDO =  tb2.NENDO and tb1.TCD =  tb2.TCD and tb1.HCD =  tb2.HCD"
        ' The key values are concatenated into the SQL text. NENDO is quoted as a string, while
        ' TCD and HCD are unquoted and compared as numbers; for example, TCD 13 and HCD 5 give
        ' "tb1.TCD = 13 and tb1.HCD = 5". The literals 001 and 299 are read as 1 and 299, so an
        ' HCD of 300 returns no row.
        sqlstr &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'" _
                & "   and   tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "" _
                & "   and   tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "" _
                & "  and   tb1.HCD between 001 and 299"
        '-----------------------------------------------------------------------
        '共通－終了            
        '-----------------------------------------------------------------------
        sqlstr &= ";"

        ' The text ends with ";" and is passed to ExecuteSql2 exactly as built, with no
        ' parameters.
        Return sqlstr

    End Function
End Class
