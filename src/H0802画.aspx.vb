' Serves one screen that reads a single record for the session's prefecture, insurer, year, month
' and division, shows it in a grid of mostly read-only text boxes, and can run a server-side error
' check over it. Page_Load first copies the Param_Struct saved in Session("Param") into page
' fields, builds gchkkey from them and restores the gupdchk stamp pair from Session("UpdChk");
' only on the first request does it set up the boxes, heading and master names and call Data_Set.
' Data_Set and Data_Update each come as a pair: the parameterless one opens its own "kokuho"
' connection and reports failures with JMsgBox, while the one taking an OdbcDbIf uses the caller's
' connection and logs then rethrows. Data_Update writes a fresh stamp into gupdchk and, only after
' a successful update, copies it to gupdchk(1) and saves the array back to the session. Data_Check
' clears the ERR marks, has ClsCheck rebuild the error rows, sets a mark for each failing code and
' opens the error print page.
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web

Partial Public Class H0802画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ページロード
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        'パラメータの取得
        If Session("Param") Is Nothing Then
            ' Response.Redirect given only a URL ends the response, so a request without session
            ' parameters never reaches the field copies below.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Every request, postbacks included, reloads pm from the session, so a change made to
            ' pm in an earlier request is seen here only if it was written back, as Data_Check
            ' does with gikbn1.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        ' Page fields do not survive between requests, so these values are copied again on each
        ' request; the methods below read these fields rather than the session.
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3
        ' Key built from five fixed-width parts: the year of gﾈﾝﾄﾞ, the year and month of gﾈﾝｹﾞﾂ,
        ' a two-digit prefecture, a three-digit insurer and a two-digit division. For example
        ' 2019/04/01, 2019/05/01, 13, 5 and 1 give "2019" + "201905" + "13" + "005" + "01" =
        ' "20192019051300501", 17 characters; a part with more digits than its pad widens the key.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")
        '更新チェック
        If Session("UpdChk") IsNot Nothing Then
            ' gupdchk holds the stamp pair written by Data_Update; when the session has no such
            ' entry the field is left as it was, and Data_Update later writes into it by index.
            gupdchk = CType(Session("UpdChk"), String())
        End If

        '画面初期
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When gLock is 1 the page becomes view-only: the register and check buttons are
            ' hidden and the back button drops its unsaved-data confirmation.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            'テキストボックス設定
            NENDO.ReadOnly = True : NENDO.Visible = False
            ' These boxes only display values filled in by Gamen_Set; being read-only also makes
            ' the focus search at the end of Page_Load pass them over.
            H0001.ReadOnly = True
            H0013.ReadOnly = True
            H0017.ReadOnly = True
            H0018.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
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
            H0063.ReadOnly = True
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
            H0123.ReadOnly = True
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
            '関数設定
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Every box, read-only ones included, selects its whole content on focus, so typing
            ' replaces the value instead of inserting into it. This is done only on the first
            ' request; the attributes are kept in view state across postbacks.
            H0001.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0015.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0017.Attributes.Add("onfocus", "this.select();")
            H0018.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0025.Attributes.Add("onfocus", "this.select();")
            H0026.Attributes.Add("onfocus", "this.select();")
            H0027.Attributes.Add("onfocus", "this.select();")
            H0028.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0035.Attributes.Add("onfocus", "this.select();")
            H0036.Attributes.Add("onfocus", "this.select();")
            H0037.Attributes.Add("onfocus", "this.select();")
            H0038.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0045.Attributes.Add("onfocus", "this.select();")
            H0046.Attributes.Add("onfocus", "this.select();")
            H0047.Attributes.Add("onfocus", "this.select();")
            H0048.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0054.Attributes.Add("onfocus", "this.select();")
            H0055.Attributes.Add("onfocus", "this.select();")
            H0056.Attributes.Add("onfocus", "this.select();")
            H0057.Attributes.Add("onfocus", "this.select();")
            H0058.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0063.Attributes.Add("onfocus", "this.select();")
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
            H0123.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0136.Attributes.Add("onfocus", "this.select();")
            H0137.Attributes.Add("onfocus", "this.select();")
            H0138.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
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

            '年度
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' For a year start of exactly 2019/01/01 the date is moved five months forward before
            ' conversion, so GetWareki receives "20190601"; any other gﾈﾝﾄﾞ is passed unchanged,
            ' e.g. 2020/04/01 gives "20200401".
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　療養給付費負担（補助）金対象給付費算出表"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　療養給付費負担（補助）金対象給付費算出表"
            End If

            ' Codes are zero-padded for display: prefecture 5 shows "05" and insurer 7 shows
            ' "007".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The master lookups use the padded text as the filter value, giving conditions such
            ' as TCD = 05 and HCD = 007.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " + TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " + HCD.Text, "")

            'データセット
            Call Data_Set()

            ' フォーカスの設定
            Dim ctl As Object
            ' The focus search looks only two levels deep, at the page's top-level controls and
            ' their direct children, and compares the exact TextBox type name, so subclasses and
            ' deeper boxes are never chosen. Declaring the loop variables as Object makes Visible,
            ' ReadOnly and Focus late-bound calls without casts.
            Dim ctlChild As Object
            '子の処理
            For Each ctl In Me.Page.Controls
                '孫の処理
                For Each ctlChild In ctl.Controls
                    '孫テキストボックスの処理
                    If ctlChild.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        If ctlChild.Visible = True And ctlChild.ReadOnly = False Then
                            ctlChild.Focus()
                            ' Exit For leaves only the inner loop, so each later top-level control
                            ' that holds a suitable box calls Focus again, and the last such call
                            ' decides which box gets focus.
                            Exit For    '孫の処理終わり
                        End If
                    End If
                Next ctlChild       '孫の処理終わり
            Next ctl                '子の処理終わり
        End If
    End Sub

    ''' <summary>
    ''' データセット
    ''' </summary>
    Private Function Data_Set() As Boolean
        ' Returns True whenever the query runs, even if it finds no row; False only when an
        ' exception was caught and shown.
        Dim dbReader As OdbcDataReader = Nothing   'DBからのレコードセット用
        Dim strSQL As String = ""
        Dim DB As OdbcDbIf = New OdbcDbIf
        Dim RetBln As Boolean = False

        strSQL = Sql_Select_Set()
        Try
            DB.Connect("kokuho")
            dbReader = DB.ExecuteSql2(strSQL, -1)
            ' Only the first row is read; with no rows Gamen_Set is skipped and the boxes are left
            ' as they are.
            If dbReader.HasRows = True Then
                dbReader.Read()
                Call Gamen_Set(dbReader)
            End If
            ' The connection is closed before the reader is disposed; the catch branch instead
            ' disposes first and then disconnects, and it calls Disconnect even when Connect
            ' itself was what failed.
            DB.Disconnect()
            dbReader.Dispose()
            RetBln = True
        Catch ex As Exception
            If dbReader IsNot Nothing Then
                dbReader.Dispose()
            End If
            DB.Disconnect()
            ' The error is shown to the user rather than rethrown, so a caller learns of the
            ' failure only from the False result.
            Call JMsgBox("Data_Set", ex.Message)
        End Try
        Return RetBln
    End Function

    ''' <summary>
    ''' データセット
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Variant for a caller that already holds an open OdbcDbIf: it neither connects nor
        ' disconnects, so the connection, and any transaction on it, stays under the caller's
        ' control.
        Dim dbReader As OdbcDataReader = Nothing   'DBからのレコードセット用
        Dim strSQL As String = ""
        Dim RetBln As Boolean = False
        ' The method name is taken at run time for the error log line.
        Dim MethodName As String = MethodBase.GetCurrentMethod().Name

        ' SQL文の編集
        strSQL = Sql_Select_Set()
        Try
            'データリーダー取得
            dbReader = db.ExecuteSql2(strSQL, -1)
            If dbReader.HasRows Then
                dbReader.Read()
                Call Gamen_Set(dbReader)
            End If
            dbReader.Dispose()
            RetBln = True
        Catch ex As Exception
            Dim UserIP As String = HttpContext.Current.Request.UserHostAddress   'ログインIPｱﾄﾞﾚｽ
            Dim UserEnv As String = Request.Browser.Browser & Request.Browser.Version                                                      'ブラウザ名
            ' Client address, browser name and version, user id, page name, method, exception
            ' source and message are passed to cm.ErrorLogMessageFormat in this order.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserIP, UserEnv, guserid, "H0802画", MethodName, ex.Source, ex.Message))
            If dbReader IsNot Nothing Then dbReader.Dispose()
            ' After logging, the exception goes back to the caller, which decides on rollback and
            ' messages; RetBln is not returned on this path.
            Throw ex
        End Try
        Return RetBln
    End Function

    ''' <summary>
    ''' データアップデート
    ''' </summary>
    Private Function Data_Update() As Boolean
        ' Runs one update in its own transaction on a new "kokuho" connection and returns True
        ' only when the update changed something and was committed.
        Dim strSQL As String = ""
        Dim DB As OdbcDbIf = New OdbcDbIf
        Dim BeginFlg As Boolean = False
        Dim ProcFlg As Boolean = False
        Dim NowTime As DateTime = DateTime.Now

        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) plus a millisecond count padded to
        ' three digits, cut to 20 characters. So only the first digit of the milliseconds survives:
        ' 7 ms gives "…:ss0" and 734 ms gives "…:ss7".
        gupdchk(0) = NowTime.ToString("yyyy/MM/dd HH:mm:ss") & NowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            DB.Connect("kokuho")
            ' BeginFlg is set once the connection is open, so the catch branch rolls back and
            ' disconnects only when there is a connection to release; a failure inside Connect
            ' skips both.
            BeginFlg = True

            ' トランザクション開始
            DB.BeginTransaction()

            '更新
            strSQL = Sql_Update_Set_01()
            ' A zero result from ExecuteSql5 is treated as the record having been processed by
            ' another user; the thrown message tells the user to return to the menu, and the throw
            ' sends control to the rollback below.
            If DB.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' トランザクション終了
            DB.CommitTransaction()
            DB.Disconnect()
            ' gupdchk(1) takes the new stamp only after commit, so after any failure it still
            ' holds the earlier value while gupdchk(0) already holds the new one. The array goes
            ' back into the session so the next request's Page_Load restores both.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ProcFlg = True
        Catch ex As Exception
            If BeginFlg Then
                ' ロールバック
                DB.RollbackTransaction()
                DB.Disconnect()
            End If
            ' The message is shown and False returned; the exception is not rethrown.
            Call JMsgBox("Data_Updatet", ex.Message)
        End Try
        Return ProcFlg
    End Function

    ''' <summary>
    ''' データアップデート
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        ' Variant that runs the update on the caller's connection without beginning, committing or
        ' rolling back a transaction, so it is meant to run inside one the caller manages.
        Dim strSQL As String = ""
        Dim ProcFlg As Boolean = False
        Dim MethodName As String = MethodBase.GetCurrentMethod().Name
        Dim NowTime As DateTime = DateTime.Now

        ' Same 20-character stamp as in the other Data_Update, written before the update statement
        ' is built.
        gupdchk(0) = NowTime.ToString("yyyy/MM/dd HH:mm:ss") & NowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            '更新
            strSQL = Sql_Update_Set_01()
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' With no commit here, gupdchk(1) and the session take the new stamp before the caller
            ' commits; if the caller later rolls back, they still hold the new stamp.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ProcFlg = True
        Catch ex As Exception
            Dim UserIP As String = HttpContext.Current.Request.UserHostAddress   'ログインIPｱﾄﾞﾚｽ
            Dim UserEnv As String = Request.Browser.Browser & Request.Browser.Version                                                      'ブラウザ名
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserIP, UserEnv, guserid, "H0802画", MethodName, ex.Source, ex.Message))
            ' Logged and then rethrown so the caller can roll back its transaction.
            Throw ex
        End Try
        Return ProcFlg
    End Function

    ''' <summary>
    ''' データチェック
    ''' </summary>
    Private Function Data_Check() As Boolean
        ' Returns True only when the check, error output, marking and print window all complete;
        ' any exception is shown with JMsgBox and leaves the result False.
        Data_Check = False
        Dim CHK As ClsCheck = New ClsCheck
        ' CHK is opened before the Try block and closed in Finally, so once Open has succeeded it
        ' is released on both success and failure.
        CHK.Open()

        'パラメータの設定
        CHK.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' The check runs against the same prefecture, insurer, month, year and division this page
        ' loaded.
        CHK.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        CHK.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        CHK.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        CHK.gdiv = gdiv
        Try
            'エラーリスト
            H0021MK.Text = ""
            H0022MK.Text = ""
            H0023MK.Text = ""
            H0024MK.Text = ""
            H0025MK.Text = ""
            H0026MK.Text = ""
            H0027MK.Text = ""
            H0028MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0043MK.Text = ""
            H0044MK.Text = ""
            H0045MK.Text = ""
            H0046MK.Text = ""
            H0047MK.Text = ""
            H0048MK.Text = ""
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
            'エラー削除
            CHK.HJERR削()
            ' Order matters: both error tables are emptied, H0802CHK(0) runs the checks, and
            ' HJERR作(32) runs before the Exist lookups on HJERR below.
            CHK.HJERRW削()
            'エラーチェック
            CHK.H0802CHK(0)
            'エラー出力
            CHK.HJERR作(32)
            'マーク表示
            If CHK.Exist(1, "EH82001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0021MK.Text = "ERR"
            If CHK.Exist(1, "EH82002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0022MK.Text = "ERR"
            If CHK.Exist(1, "EH82003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0023MK.Text = "ERR"
            If CHK.Exist(1, "EH82004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0024MK.Text = "ERR"
            If CHK.Exist(1, "EH82005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0025MK.Text = "ERR"
            If CHK.Exist(1, "EH82006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0026MK.Text = "ERR"
            If CHK.Exist(1, "EH82007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0027MK.Text = "ERR"
            If CHK.Exist(1, "EH82008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0028MK.Text = "ERR"
            If CHK.Exist(1, "EH82009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0041MK.Text = "ERR"
            If CHK.Exist(1, "EH82010", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0042MK.Text = "ERR"
            If CHK.Exist(1, "EH82011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0043MK.Text = "ERR"
            If CHK.Exist(1, "EH82012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0044MK.Text = "ERR"
            If CHK.Exist(1, "EH82013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0045MK.Text = "ERR"
            If CHK.Exist(1, "EH82014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0046MK.Text = "ERR"
            If CHK.Exist(1, "EH82015", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0047MK.Text = "ERR"
            If CHK.Exist(1, "EH82016", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0048MK.Text = "ERR"
            If CHK.Exist(1, "EH82017", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0081MK.Text = "ERR"
            If CHK.Exist(1, "EH82018", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0082MK.Text = "ERR"
            If CHK.Exist(1, "EH82019", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0083MK.Text = "ERR"
            If CHK.Exist(1, "EH82020", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0084MK.Text = "ERR"
            If CHK.Exist(1, "EH82021", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0085MK.Text = "ERR"
            If CHK.Exist(1, "EH82022", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0086MK.Text = "ERR"
            If CHK.Exist(1, "EH82023", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0087MK.Text = "ERR"
            If CHK.Exist(1, "EH82024", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0101MK.Text = "ERR"
            If CHK.Exist(1, "EH82025", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0102MK.Text = "ERR"
            If CHK.Exist(1, "EH82026", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0103MK.Text = "ERR"
            If CHK.Exist(1, "EH82027", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0104MK.Text = "ERR"
            If CHK.Exist(1, "EH82028", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0105MK.Text = "ERR"
            If CHK.Exist(1, "EH82029", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0106MK.Text = "ERR"
            If CHK.Exist(1, "EH82030", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0107MK.Text = "ERR"
            If CHK.Exist(1, "EH82031", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0191MK.Text = "ERR"
            If CHK.Exist(1, "EH82032", "HJERR", "ERRCD", "正誤 = '×' ") = True Then H0192MK.Text = "ERR"
            'エラーチェック結果出力
            pm.gikbn1 = 1
            Session("Param") = pm
            ' The print window opens with P=ERR1 only after all marks are set; Data_Check returns
            ' True only if this call also completes without error.
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            Data_Check = True
        Catch ex As Exception
            Call JMsgBox("Data_Check", ex.Message)
        Finally
            CHK.Close()
        End Try

    End Function

End Class
