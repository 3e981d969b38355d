' Loads, shows and saves one record of subsidy calculation figures, keyed by the year, month,
' prefecture, insurer and division carried in the session's Param object. Page_Load restores that
' context on every request and builds gchkkey from it. On the first request it sets up the fields
' and the heading, then fills the screen through Data_Set, which reads one row and hands it to
' Gamen_Set. Data_Update writes the screen back with a single update inside a transaction and
' refreshes the UpdChk stamp pair in the session. Data_Check runs the ClsCheck checks and puts an
' ERR marker beside each failing field. Data_Set and Data_Update each have two overloads: one
' opens its own "kokuho" connection and reports errors in a message box, and the other works on
' the caller's OdbcDbIf, logs the error and rethrows it.
Option Strict Off
Option Explicit On
Imports System.Reflection

Partial Class H0901画
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Response.Redirect with only a URL ends the response, so the code below runs only when a
        ' Param object was found in the session.
        If Session("Param") Is Nothing Then
            Response.Redirect("../VELDANIA/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If
        ' These are fields of the page instance, which is rebuilt on every request, so they are
        ' copied again on postbacks as well as on the first load.
        guserid = pm.guserid            '//==== ログインＩＤ
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ  '// 16.07.18 ADD
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ      '// 〃
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                  '// 〃
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                    '// 〃
        gdiv = pm.gdiv                      '// 〃
        gmenu = pm.gmenu                    '// 〃
        gikbn1 = pm.gikbn1                  '// 一次点検
        gikbn2 = pm.gikbn2                  '// 二次点検
        gikbn3 = pm.gikbn3                  '// 最終点検
        gskbn1 = pm.gskbn1                  '// 旧一次点検
        gskbn2 = pm.gskbn2                  '// 旧二次点検
        gskbn3 = pm.gskbn3                  '// 旧最終点検

        ' Each part is fixed width, so the key is 17 characters: 4 for the year, 6 for the
        ' year-month, then 2, 3 and 2 zero-padded digits. For example, year 2019/04/01, month
        ' 2019/05, prefecture 13, insurer 5 and division 1 give "2019" + "201905" + "13" + "005" +
        ' "01" = "20192019051300501".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' If the session holds no stamp pair, gupdchk is left as it is; Data_Update stores the
        ' pair back under this same key.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' Everything in this block runs only on the first request; a postback keeps the control
        ' settings made here and does not reload data.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' A value of 1 hides both the register and check buttons and removes the back-button
            ' confirmation, so leaving the page asks nothing when nothing can be saved.
            If pm.gLock = 1 Then '//=== 権限チェック(1:更新不可 )
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            Else
            End If

            ' The year date is still written into NENDO below, but the user can neither see nor
            ' edit it.
            NENDO.ReadOnly = True
            NENDO.Visible = False '//　年度

            ' These fields cannot be typed into; the focus search below skips them because it
            ' looks only for TextBoxes whose ReadOnly is False.
            H0001.ReadOnly = True
            H0013.ReadOnly = True
            H0017.ReadOnly = True
            H0018.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0029.ReadOnly = True
            H0024.ReadOnly = True
            H0025.ReadOnly = True
            H0026.ReadOnly = True
            H0027.ReadOnly = True
            H0028.ReadOnly = True
            H0033.ReadOnly = True
            H0037.ReadOnly = True
            H0038.ReadOnly = True
            H0041.ReadOnly = True
            H0042.ReadOnly = True
            H0043.ReadOnly = True
            H0049.ReadOnly = True
            H0044.ReadOnly = True
            H0045.ReadOnly = True
            H0046.ReadOnly = True
            H0047.ReadOnly = True
            H0048.ReadOnly = True
            H0053.ReadOnly = True
            H0057.ReadOnly = True
            H0058.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True
            H0073.ReadOnly = True
            H0077.ReadOnly = True
            H0078.ReadOnly = True
            H0081.ReadOnly = True
            H0082.ReadOnly = True
            H0083.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True
            H0087.ReadOnly = True
            H0088.ReadOnly = True
            H0093.ReadOnly = True
            H0097.ReadOnly = True
            H0098.ReadOnly = True
            H0101.ReadOnly = True
            H0102.ReadOnly = True
            H0103.ReadOnly = True
            H0104.ReadOnly = True
            H0105.ReadOnly = True
            H0107.ReadOnly = True
            H0108.ReadOnly = True
            H0113.ReadOnly = True
            H0117.ReadOnly = True
            H0118.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0133.ReadOnly = True
            H0137.ReadOnly = True
            H0138.ReadOnly = True
            H0143.ReadOnly = True
            H0147.ReadOnly = True
            H0148.ReadOnly = True
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0163.ReadOnly = True
            H0167.ReadOnly = True
            H0168.ReadOnly = True
            H0173.ReadOnly = True
            H0177.ReadOnly = True
            H0178.ReadOnly = True
            H0181.ReadOnly = True
            H0182.ReadOnly = True
            H0191.ReadOnly = True
            H0192.ReadOnly = True
            H0193.ReadOnly = True

            '//　⇒　テキストボックスのバッググラウンドカラー白設定 なし

            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole content on focus means typing replaces the old value instead of
            ' appending to it; read-only fields get the handler too.
            H0001.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0019.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0015.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0017.Attributes.Add("onfocus", "this.select();")
            H0018.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0029.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0025.Attributes.Add("onfocus", "this.select();")
            H0026.Attributes.Add("onfocus", "this.select();")
            H0027.Attributes.Add("onfocus", "this.select();")
            H0028.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0039.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0035.Attributes.Add("onfocus", "this.select();")
            H0036.Attributes.Add("onfocus", "this.select();")
            H0037.Attributes.Add("onfocus", "this.select();")
            H0038.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0049.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0045.Attributes.Add("onfocus", "this.select();")
            H0046.Attributes.Add("onfocus", "this.select();")
            H0047.Attributes.Add("onfocus", "this.select();")
            H0048.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0059.Attributes.Add("onfocus", "this.select();")
            H0054.Attributes.Add("onfocus", "this.select();")
            H0055.Attributes.Add("onfocus", "this.select();")
            H0056.Attributes.Add("onfocus", "this.select();")
            H0057.Attributes.Add("onfocus", "this.select();")
            H0058.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0075.Attributes.Add("onfocus", "this.select();")
            H0077.Attributes.Add("onfocus", "this.select();")
            H0078.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0085.Attributes.Add("onfocus", "this.select();")
            H0087.Attributes.Add("onfocus", "this.select();")
            H0088.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0094.Attributes.Add("onfocus", "this.select();")
            H0095.Attributes.Add("onfocus", "this.select();")
            H0097.Attributes.Add("onfocus", "this.select();")
            H0098.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0104.Attributes.Add("onfocus", "this.select();")
            H0105.Attributes.Add("onfocus", "this.select();")
            H0107.Attributes.Add("onfocus", "this.select();")
            H0108.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0114.Attributes.Add("onfocus", "this.select();")
            H0115.Attributes.Add("onfocus", "this.select();")
            H0117.Attributes.Add("onfocus", "this.select();")
            H0118.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0139.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0136.Attributes.Add("onfocus", "this.select();")
            H0137.Attributes.Add("onfocus", "this.select();")
            H0138.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0149.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0145.Attributes.Add("onfocus", "this.select();")
            H0146.Attributes.Add("onfocus", "this.select();")
            H0147.Attributes.Add("onfocus", "this.select();")
            H0148.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0161.Attributes.Add("onfocus", "this.select();")
            H0162.Attributes.Add("onfocus", "this.select();")
            H0163.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0165.Attributes.Add("onfocus", "this.select();")
            H0166.Attributes.Add("onfocus", "this.select();")
            H0167.Attributes.Add("onfocus", "this.select();")
            H0168.Attributes.Add("onfocus", "this.select();")
            H0171.Attributes.Add("onfocus", "this.select();")
            H0172.Attributes.Add("onfocus", "this.select();")
            H0173.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0175.Attributes.Add("onfocus", "this.select();")
            H0176.Attributes.Add("onfocus", "this.select();")
            H0177.Attributes.Add("onfocus", "this.select();")
            H0178.Attributes.Add("onfocus", "this.select();")
            H0181.Attributes.Add("onfocus", "this.select();")
            H0182.Attributes.Add("onfocus", "this.select();")
            H0191.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0193.Attributes.Add("onfocus", "this.select();")

            ' NENDO holds the full year date, for example 2019/04/01 becomes "2019/04/01".
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' Only the exact date 2019/01/01 is shifted by five months before conversion, so it
            ' reaches GetWareki as "20190601"; any other year date, such as 2020/04/01, goes
            ' through as "20200401".
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"          '//　2016/09/08
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象給付費算出表"          '//　2016/09/08
            End If

            ' The code is zero-padded to two digits, so prefecture 1 becomes "01" and the lookup
            ' condition reads "TCD = 01".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " + TCD.Text, "")
            ' Insurer codes are padded to three digits, so 5 becomes "005" and the condition reads
            ' "HCD = 005".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " + HCD.Text, "")

            ' A failure inside Data_Set is shown in a message box and returns False, but the page
            ' goes on loading and the return value is not checked.
            Data_Set()
            ' Only two levels are searched: the page's own controls and their direct children. A
            ' TextBox nested deeper is never reached.
            For Each CtlPage In Me.Page.Controls
                For Each CtlPan In CtlPage.Controls
                    ' With Option Strict Off, ReadOnly is bound at run time, so AndAlso must stop
                    ' non-TextBox controls before ReadOnly is read. The exact type-name match also
                    ' excludes classes derived from TextBox.
                    If CtlPan.GetType().ToString() = "System.Web.UI.WebControls.TextBox" AndAlso
                        (CtlPan.Visible = True And CtlPan.ReadOnly = False) Then
                        CtlPan.Focus()
                        ' Exit For leaves only the inner loop, so the outer loop moves on and
                        ' Focus is called again for the first editable TextBox under each later
                        ' top-level control.
                        Exit For
                    End If
                Next CtlPan
            Next CtlPage

        Else
        End If
    End Sub
    '//************************************************************************************************
    '//  機能：データセット
    '//  引数：
    '//  戻値：
    '//************************************************************************************************
    Private Function Data_Set() As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String
        '//  共用 クラス定義
        Dim db_h As OdbcDbIf
        db_h = New OdbcDbIf

        ' The result stays False unless the whole Try block completes, so any exception makes the
        ' method return False.
        Data_Set = False
        strSQL = ""

        strSQL = Sql_Select_Set()
        Try
            db_h.Connect("kokuho")

            ' The -1 argument is passed through to ExecuteSql2 unchanged; the reader it returns is
            ' disposed on both the success and the error path.
            dr = db_h.ExecuteSql2(strSQL, -1)
            '//　データあり？
            If dr.HasRows Then
                ' Only the first row is read; if the query returns more rows, the rest are
                ' ignored.
                dr.Read()

                Gamen_Set(dr) '//　画面へセット

            End If
            db_h.Disconnect()
            dr.Dispose()
            ' True is also returned when no row exists; in that case Gamen_Set is skipped and the
            ' fields keep their empty values.
            Data_Set = True
        Catch ex As Exception
            ' dr is still Nothing if Connect or ExecuteSql2 failed, hence the check; Disconnect is
            ' called here even when Connect was the step that failed.
            If dr IsNot Nothing Then dr.Dispose()
            db_h.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

        Return Data_Set
    End Function


    ''' <summary>
    ''' This overload uses a connection the caller has already opened and never connects or
    ''' disconnects. Errors are logged and rethrown, so a caller gets either True or an exception,
    ''' never False.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim StrMethodName As String
        '//  メソッド名称取得
        StrMethodName = MethodBase.GetCurrentMethod.Name

        Data_Set = False

        strSQL = Sql_Select_Set()
        Try
            dr = db.ExecuteSql2(strSQL, -1)

            '//　データあり？
            If dr.HasRows Then
                dr.Read()

                Gamen_Set(dr) '//　画面へセット

            End If

            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' The log line records the client address, browser name and version, login ID, page
            ' name, method name, exception source and message, in the order set by
            ' cm.ErrorLogMessageFormat.
            Dim User_Ip As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim User_Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, User_Ip, User_Browser, guserid, "H0901画", StrMethodName, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' The reader is disposed before the rethrow; the caller's connection stays open for
            ' the caller to close.
            Throw ex
        End Try

    End Function
    '//************************************************************************************************
    '//  機能：データ更新
    '//  引数：
    '//  戻値：
    '//************************************************************************************************
    Private Function Data_Update() As Boolean
        Dim strSQL As String
        '//   共用 クラス定義
        Dim db As OdbcDbIf
        db = New OdbcDbIf

        Data_Update = False
        strSQL = ""
        ' Existflag tells the catch block whether a connection exists that must be rolled back and
        ' closed.
        Dim Existflag As Boolean = False

        ' The new stamp is written into gupdchk(0) before the Try, so gupdchk(0) changes even when
        ' the update later fails.
        Dim NowTime = DateTime.Now
        ' Millisecond is zero-padded to three digits, so cutting to 20 characters keeps the
        ' 19-character seconds part plus the tenths digit. For example, 10:20:30 with 45 ms gives
        ' "…10:20:300". The cut never fails, because Millisecond always adds three digits.
        gupdchk(0) = NowTime.ToString("yyyy/MM/dd HH:mm:ss") & NowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            db.Connect("kokuho")

            ' The flag is set only after Connect returns, so a failed Connect skips the rollback
            ' and disconnect in the catch block.
            Existflag = True

            db.BeginTransaction()

            '//　データ更新
            strSQL = Sql_Update_Set_01()
            ' A result of 0 is turned into an exception telling the user another user has already
            ' processed the data; the catch block then rolls back and shows that text.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The commit happens before gupdchk(1) and the session are updated, so a failed commit
            ' leaves the stored stamp unchanged.
            db.CommitTransaction()

            db.Disconnect()
            ' Copying gupdchk(0) into gupdchk(1) makes both entries hold the stamp just written,
            ' and the pair is put back into the session for later requests.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            ' Rollback and disconnect run only when a connection was opened; the message box is
            ' shown in every failure case and the method returns False.
            If Existflag = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If

            JMsgBox("Data_Updatet", ex.Message)
        End Try

        Return Data_Update

    End Function

    ''' <summary>
    ''' This overload runs inside the caller's connection and transaction; it neither commits nor
    ''' rolls back, and any error is logged and rethrown.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim strSQL As String = ""
        Dim StrMethodName As String
        '//  メソッド名称取得
        StrMethodName = MethodBase.GetCurrentMethod.Name

        Data_Update = False

        Dim NowTime = DateTime.Now
        ' The stamp is built and cut to 20 characters exactly as in the self-connecting overload.
        gupdchk(0) = NowTime.ToString("yyyy/MM/dd HH:mm:ss") & NowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            '//　データ更新
            strSQL = Sql_Update_Set_01()
            ' A result of 0 raises the same concurrency message as the other overload, but here
            ' the exception goes to the caller, which must roll back.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' The session stamp is updated here, before the caller commits its transaction.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            Dim User_Ip As String = Web.HttpContext.Current.Request.UserHostAddress
            Dim User_Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, User_Ip, User_Browser, guserid, "H0901画", StrMethodName, ex.Source, ex.Message))
            ' Only logging happens here; all cleanup of the connection and transaction is left to
            ' the caller.
            Throw ex
        End Try

    End Function

    '//************************************************************************************************
    '//  機能：データチェック処理
    '//  引数：
    '//  戻値：
    '//************************************************************************************************
    Private Function Data_Check() As Boolean
        '//  共用 クラス定義
        Dim clschk As ClsCheck
        clschk = New ClsCheck


        Data_Check = False

        ' Open runs before the Try, so the Close in Finally covers only failures that happen after
        ' the Try is entered.
        clschk.Open()

        ' The check object gets the same prefecture, insurer, month, year and division as the
        ' screen, so its checks target the record shown.
        clschk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        clschk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        clschk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        clschk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        clschk.gdiv = gdiv

        ' All 34 markers are cleared first, so a field that passes this run loses an ERR left from
        ' an earlier run.
        Try
            '//  エラー箇所クリア
            H0021MK.Text = ""
            H0022MK.Text = ""
            H0023MK.Text = ""
            H0024MK.Text = ""
            H0025MK.Text = ""
            H0026MK.Text = ""
            H0027MK.Text = ""
            H0028MK.Text = ""
            H0029MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0043MK.Text = ""
            H0044MK.Text = ""
            H0045MK.Text = ""
            H0046MK.Text = ""
            H0047MK.Text = ""
            H0048MK.Text = ""
            H0049MK.Text = ""
            H0081MK.Text = ""
            H0082MK.Text = ""
            H0083MK.Text = ""
            H0084MK.Text = ""
            H0085MK.Text = ""
            H0086MK.Text = ""
            H0087MK.Text = ""
            H0101MK.Text = ""
            H0102MK.Text = ""
            H0103MK.Text = ""
            H0104MK.Text = ""
            H0105MK.Text = ""
            H0106MK.Text = ""
            H0107MK.Text = ""
            H0191MK.Text = ""
            H0192MK.Text = ""


            '//　エラーワーク削除
            clschk.HJERR削()
            ' Both error tables are emptied before H0901CHK(0) runs, and HJERR作(34) runs only
            ' afterwards, so the Exist lookups below see results from this run alone.
            clschk.HJERRW削()

            clschk.H0901CHK(0)

            ' The count 34 matches the 34 error codes, EH91001 to EH91034, looked up below.
            clschk.HJERR作(34)

            '//　エラー配置
            If clschk.Exist(1, "EH91001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0021MK.Text = "ERR"
            ' Each code sets one marker when Exist finds that ERRCD in HJERR with 正誤 = '×'. Codes
            ' do not map to fields in field order: EH91009 marks H0041 and EH91017 marks H0029, so
            ' check this list when moving a field.
            If clschk.Exist(1, "EH91002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0022MK.Text = "ERR"
            If clschk.Exist(1, "EH91003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0023MK.Text = "ERR"
            If clschk.Exist(1, "EH91004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0024MK.Text = "ERR"
            If clschk.Exist(1, "EH91005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0025MK.Text = "ERR"
            If clschk.Exist(1, "EH91006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0026MK.Text = "ERR"
            If clschk.Exist(1, "EH91007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0027MK.Text = "ERR"
            If clschk.Exist(1, "EH91008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0028MK.Text = "ERR"
            If clschk.Exist(1, "EH91009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0041MK.Text = "ERR"
            If clschk.Exist(1, "EH91010", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0042MK.Text = "ERR"
            If clschk.Exist(1, "EH91011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0043MK.Text = "ERR"
            If clschk.Exist(1, "EH91012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0044MK.Text = "ERR"
            If clschk.Exist(1, "EH91013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0045MK.Text = "ERR"
            If clschk.Exist(1, "EH91014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0046MK.Text = "ERR"
            If clschk.Exist(1, "EH91015", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0047MK.Text = "ERR"
            If clschk.Exist(1, "EH91016", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0048MK.Text = "ERR"
            If clschk.Exist(1, "EH91017", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0029MK.Text = "ERR"
            If clschk.Exist(1, "EH91018", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0049MK.Text = "ERR"
            If clschk.Exist(1, "EH91019", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0081MK.Text = "ERR"
            If clschk.Exist(1, "EH91020", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0082MK.Text = "ERR"
            If clschk.Exist(1, "EH91021", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0083MK.Text = "ERR"
            If clschk.Exist(1, "EH91022", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0084MK.Text = "ERR"
            If clschk.Exist(1, "EH91023", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0085MK.Text = "ERR"
            If clschk.Exist(1, "EH91024", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0086MK.Text = "ERR"
            If clschk.Exist(1, "EH91025", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0087MK.Text = "ERR"
            If clschk.Exist(1, "EH91026", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0101MK.Text = "ERR"
            If clschk.Exist(1, "EH91027", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0102MK.Text = "ERR"
            If clschk.Exist(1, "EH91028", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0103MK.Text = "ERR"
            If clschk.Exist(1, "EH91029", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0104MK.Text = "ERR"
            If clschk.Exist(1, "EH91030", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0105MK.Text = "ERR"
            If clschk.Exist(1, "EH91031", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0106MK.Text = "ERR"
            If clschk.Exist(1, "EH91032", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0107MK.Text = "ERR"
            If clschk.Exist(1, "EH91033", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0191MK.Text = "ERR"
            If clschk.Exist(1, "EH91034", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0192MK.Text = "ERR"


            ' The flag is set to 1 whether or not any error was found, and Param is stored back so
            ' later requests see the change.
            pm.gikbn1 = 1
            Session("Param") = pm

            ' The error print window opens after every completed check; a True result means the
            ' check ran, not that the data passed.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            Data_Check = True
        Catch ex As Exception

            JMsgBox("Data_Check", ex.Message)
        Finally
            ' Close runs on both success and failure once the Try has been entered.
            clschk.Close()
        End Try

        ' The result is True only when every step above, including opening the print window,
        ' completed without an exception.
        Return Data_Check
    End Function

End Class
