' A Web Forms page that shows one row of table HENY112 for the session's fiscal year, prefecture
' number and insurer number, lets the user edit eight amount boxes, and writes every box back.
' Page_Load copies the session Param into fields and, on the first request, builds the screen and
' calls Data_Set, which runs Sql_Select_Set and hands the reader to Gamen_Set. 登録ボタン runs
' Gamen_Check, then Data_Update(db), ClsKousin.H1002更 and Data_Set(db) inside one transaction on
' one connection. The array gupdchk, kept in Session("UpdChk"), carries the UPDCHK stamp between
' requests, and the UPDATE matches only a row whose UPDCHK still equals the last value read.
' ﾁｪｯｸボタン runs the ClsCheck error checks, and 戻るボタン either calls ClsHan or deletes the row before
' redirecting.
Imports System.Web.UI.WebControls
Imports System.Data.Odbc

Public Class H1002画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' User ID from the session; it is written into every error log line and every Log_Put call.
    ''' </summary>
    Private guserid As String                             'ユーザーＩＤ
    ''' <summary>
    ''' Prefecture number; it goes into each WHERE clause and is shown two digits wide in TCD.
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer            '都道府県番号
    ''' <summary>
    ''' Insurer number; it goes into each WHERE clause and is shown three digits wide in HCD.
    ''' </summary>
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                '保険者番号
    ''' <summary>
    ''' Passed on to ClsCheck and used in gchkkey; no query on this page reads it.
    ''' </summary>
    Private gﾈﾝｹﾞﾂ As Date                'システム日付(取得：月)
    ''' <summary>
    ''' Fiscal-year date; it is the NENDO key in every query and supplies the year for the heading,
    ''' gchkkey and the PDF file name.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date                'システム日付(取得：年度)
    ''' <summary>
    ''' Passed on to ClsCheck and written into gchkkey as two digits.
    ''' </summary>
    Private gdiv As Integer
    ''' <summary>
    ''' Redirect target for 戻るボタン; when it is empty, HMENU1.aspx is used instead.
    ''' </summary>
    Private gmenu As String
    ''' <summary>
    ''' Copied from pm on each load. Data_Check sets pm.gikbn1 in the session, not this field.
    ''' </summary>
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer

    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    ''' <summary>
    ''' Year, year-month, prefecture, insurer and division joined as fixed-width text. For example,
    ''' year 2019, month 2019/10, prefecture 13, insurer 5 and division 1 give "20192019101300501".
    ''' </summary>
    Private gchkkey As String

    ''' <summary>
    ''' Nine slots, of which 0, 1 and 2 are used. Slot 1 holds the UPDCHK value last read from the
    ''' database, and slot 0 holds the new stamp being written; slot 2 is only saved and restored by
    ''' 登録ボタン.
    ''' </summary>
    Private gupdchk(8) As String
    ''' <summary>
    ''' Shared helper used for master lookups, the wareki conversion and both log writers.
    ''' </summary>
    Private cm As New ClsCommon
    ''' <summary>
    ''' Replaced in Page_Load by the Param object stored in the session, so the fields below always
    ''' come from the session.
    ''' </summary>
    Private pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs on every request, so the fields are reloaded from the session before any button handler
    ''' uses them.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        '   セッション情報確認
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so none of the code below runs
            ' without a session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The session object itself is assigned, so the change Data_Check makes to pm.gikbn1
            ' is saved back to the same session slot.
            pm = Session("Param")
        End If

        '   保持されているセッション情報を取得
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


        'チェック用キー文字列設定
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        '   セッション情報にチェック情報があるか確認
        If Session("UpdChk") IsNot Nothing Then
            ' Restores the stamps saved by Gamen_Set or Data_Update, so a postback compares
            ' against the UPDCHK value read earlier and not against an empty array.
            gupdchk = Session("UpdChk")
        End If

        ' Screen setup, the data load and focus run only on the first request; later requests keep
        ' box values through ViewState and posted input.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' ロック中処理
            If pm.gLock = 1 Then
                '登録ボタン，ﾁｪｯｸﾎﾞﾀﾝ非表示
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' NENDO holds the key date for display only; it is hidden and never read back.
            NENDO.ReadOnly = True    'KEY 
            NENDO.Visible = False

            ' 計算項目　すべて入力項目をRead（）Only項目に設定
            H0111.ReadOnly = True
            ' Of the boxes that Gamen_Set fills, only H0112, H0122, H0212, H0222, H0312, H0322,
            ' H0412 and H0422 stay editable, and these eight are the ones Gamen_Check validates.
            H0113.ReadOnly = True
            H0121.ReadOnly = True
            H0123.ReadOnly = True
            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0133.ReadOnly = True
            H0134.ReadOnly = True
            H0135.ReadOnly = True
            H0211.ReadOnly = True
            H0213.ReadOnly = True
            H0221.ReadOnly = True
            H0223.ReadOnly = True
            H0231.ReadOnly = True
            H0232.ReadOnly = True
            H0233.ReadOnly = True
            H0234.ReadOnly = True
            H0235.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0321.ReadOnly = True
            H0323.ReadOnly = True
            H0331.ReadOnly = True
            H0332.ReadOnly = True
            H0333.ReadOnly = True
            H0334.ReadOnly = True
            H0335.ReadOnly = True
            H0411.ReadOnly = True
            H0413.ReadOnly = True
            H0421.ReadOnly = True
            H0423.ReadOnly = True
            H0431.ReadOnly = True
            H0432.ReadOnly = True
            H0433.ReadOnly = True
            H0434.ReadOnly = True
            H0435.ReadOnly = True
            H0511.ReadOnly = True
            H0512.ReadOnly = True
            H0513.ReadOnly = True
            H0521.ReadOnly = True
            H0522.ReadOnly = True
            H0523.ReadOnly = True
            H0531.ReadOnly = True
            H0532.ReadOnly = True
            H0533.ReadOnly = True
            H0534.ReadOnly = True
            H0535.ReadOnly = True

            '   フォーカス設定
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Every box, read-only or not, selects its whole text on focus, so typing replaces the
            ' old value.
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0211.Attributes.Add("onfocus", "this.select();")
            H0212.Attributes.Add("onfocus", "this.select();")
            H0213.Attributes.Add("onfocus", "this.select();")
            H0221.Attributes.Add("onfocus", "this.select();")
            H0222.Attributes.Add("onfocus", "this.select();")
            H0223.Attributes.Add("onfocus", "this.select();")
            H0231.Attributes.Add("onfocus", "this.select();")
            H0232.Attributes.Add("onfocus", "this.select();")
            H0233.Attributes.Add("onfocus", "this.select();")
            H0234.Attributes.Add("onfocus", "this.select();")
            H0235.Attributes.Add("onfocus", "this.select();")
            H0311.Attributes.Add("onfocus", "this.select();")
            H0312.Attributes.Add("onfocus", "this.select();")
            H0313.Attributes.Add("onfocus", "this.select();")
            H0321.Attributes.Add("onfocus", "this.select();")
            H0322.Attributes.Add("onfocus", "this.select();")
            H0323.Attributes.Add("onfocus", "this.select();")
            H0331.Attributes.Add("onfocus", "this.select();")
            H0332.Attributes.Add("onfocus", "this.select();")
            H0333.Attributes.Add("onfocus", "this.select();")
            H0334.Attributes.Add("onfocus", "this.select();")
            H0335.Attributes.Add("onfocus", "this.select();")
            H0411.Attributes.Add("onfocus", "this.select();")
            H0412.Attributes.Add("onfocus", "this.select();")
            H0413.Attributes.Add("onfocus", "this.select();")
            H0421.Attributes.Add("onfocus", "this.select();")
            H0422.Attributes.Add("onfocus", "this.select();")
            H0423.Attributes.Add("onfocus", "this.select();")
            H0431.Attributes.Add("onfocus", "this.select();")
            H0432.Attributes.Add("onfocus", "this.select();")
            H0433.Attributes.Add("onfocus", "this.select();")
            H0434.Attributes.Add("onfocus", "this.select();")
            H0435.Attributes.Add("onfocus", "this.select();")
            H0511.Attributes.Add("onfocus", "this.select();")
            H0512.Attributes.Add("onfocus", "this.select();")
            H0513.Attributes.Add("onfocus", "this.select();")
            H0521.Attributes.Add("onfocus", "this.select();")
            H0522.Attributes.Add("onfocus", "this.select();")
            H0523.Attributes.Add("onfocus", "this.select();")
            H0531.Attributes.Add("onfocus", "this.select();")
            H0532.Attributes.Add("onfocus", "this.select();")
            H0533.Attributes.Add("onfocus", "this.select();")
            H0534.Attributes.Add("onfocus", "this.select();")
            H0535.Attributes.Add("onfocus", "this.select();")

            ' Shows the key as, for example, "2019/04/01".
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' H0312 ’平成30年度国保を残す場合に対応
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額算出表（新規分）"  '西暦→和暦

            Else

                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額算出表（新規分）"  '西暦→和暦

            End If

            ' For example, prefecture 7 becomes "07". The following lookup then uses the condition
            ' "TCD = 07".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' Looks up the prefecture name in 都道府県ﾏｽﾀ, with the four-digit text as the condition.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' For example, insurer 5 becomes "005". The insurer lookup below uses that text as its
            ' condition.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' Looks up the insurer name in 保険者マスタ by HCD.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' H0312 ’平成30年度国保を残す場合に対応
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                年度1.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度未払見込額"  '西暦→和暦
            Else
                年度1.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度未払見込額"  '西暦→和暦
            End If

            ' Fills the boxes and refreshes gupdchk from the row. When no row matches, the boxes
            ' keep their markup values and gupdchk keeps whatever the session held.
            Call Data_Set()

            ' Walks only two levels of the control tree, looking for a visible, editable TextBox.
            ' Exit For ends only the inner loop, so the outer loop moves on to the next top-level
            ' control.
            For Each CTL1 As Object In Page.Controls
                For Each CTL2 As Object In CTL1.Controls
                    ' The type is compared by exact name, so controls derived from TextBox are not
                    ' picked.
                    If CTL2.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        If CTL2.Visible = True And CTL2.ReadOnly = False Then
                            CTL2.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

    End Sub
    '****************************************************************
    'PROCEDURE NAME :　Data_Set  
    'FUNCTION       :　データセット処理  オーバーロード
    '****************************************************************
    Private Function Data_Set() As Boolean
        ' Opens its own "kokuho" connection, runs the SELECT and shows at most the first row. It
        ' returns True when the query finished, and False after showing an alert on any error.
        Dim Rd As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim DB As New OdbcDbIf
        Data_Set = False

        strSQL = Sql_Select_Set()

        Try
            DB.Connect("kokuho")
            ' The reader stays open against this connection until it is disposed below.
            Rd = DB.ExecuteSql2(strSQL, -1)

            ' An empty result is not an error: the boxes are left as they are and the function
            ' still returns True.
            If Rd.HasRows Then
                Rd.Read()
                Call Gamen_Set(Rd)
            End If

            ' The connection is closed before the reader is disposed; the catch block disposes the
            ' reader first.
            DB.Disconnect()
            Rd.Dispose()

            Data_Set = True
        Catch ex As Exception
            ' Rd is still Nothing when the connect or the query itself failed.
            If Rd IsNot Nothing Then Rd.Dispose()
            DB.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function
    '****************************************************************
    'PROCEDURE NAME :　Data_Set  
    'FUNCTION       :　データセット処理  オーバーロード
    '****************************************************************
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Uses the caller's connection and open transaction and does not close either. Errors are
        ' logged and rethrown so that the caller can roll back.
        Dim Rd As OdbcDataReader = Nothing
        Dim strSQL As String = ""

        Data_Set = False
        ' The method name is captured for the log line.
        Dim strMTD As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        strSQL = Sql_Select_Set()

        Try
            ' Runs inside the caller's transaction, so it sees the row that Data_Update wrote
            ' before the commit.
            Rd = db.ExecuteSql2(strSQL, -1)

            If Rd.HasRows Then
                Rd.Read()
                Call Gamen_Set(Rd)
            End If

            ' The reader is disposed so that the shared connection is free for the caller's
            ' commit.
            Rd.Dispose()

            Data_Set = True

        Catch ex As Exception
            ' Client address and browser are only gathered for the log line.
            Dim ws_Addr As String = System.Web.HttpContext.Current.Request.UserHostAddress    'IPアドレス取得
            Dim ws_Browser As String = Request.Browser.Browser + Request.Browser.Version      'ブラウザー

            'ログ出力
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ws_Addr, ws_Browser, guserid, "H1002画", strMTD, ex.Source, ex.Message))
            ' The log is written before the reader is disposed and the error rethrown.
            If Rd IsNot Nothing Then Rd.Dispose()
            'エラーメッセージ
            Throw ex
        End Try

    End Function

    '****************************************************************
    'PROCEDURE NAME :　Data_Update  
    'FUNCTION       :　データ更新処理  オーバーロード
    '****************************************************************
    Private Function Data_Update() As Boolean
        ' Stand-alone save: it connects, starts a transaction, runs one UPDATE and commits, then
        ' moves the new stamp into slot 1. On failure it rolls back, shows an alert and returns
        ' False.
        Dim strSQL As String = ""
        Dim DB As New OdbcDbIf
        ' Lets the catch block skip rollback and disconnect when Connect itself failed.
        Dim connected As Boolean = False
        Dim dataupdated As Boolean = False

        'ＤＢへ登録する時の最新更新者名・日時の設定
        Dim NowDate As DateTime = DateTime.Now
        ' A new stamp is built for this save as "yyyy/MM/dd HH:mm:ss" (19 characters) plus the
        ' three millisecond digits. For example, 2020/06/15 10:30:45 with 123 ms gives "2020/06/15
        ' 10:30:45123".
        gupdchk(0) = NowDate.ToString("yyyy/MM/dd HH:mm:ss") & NowDate.Millisecond.ToString("000")
        ' The stamp is cut to 20 characters, which keeps only the first millisecond digit. The
        ' example becomes "2020/06/15 10:30:451". A millisecond value below 100 gives "0".
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' The stamp in gupdchk(0) was set before the try, so Sql_Update_Set_01 writes it as the
        ' new UPDCHK.
        Try
            DB.Connect("kokuho")
            connected = True

            ' The UPDATE runs inside a transaction so that a failure leaves the row unchanged.
            DB.BeginTransaction()

            '変更内容をDBへ登録する
            '計算対象取得 UPDATE文作成
            strSQL = Sql_Update_Set_01()
            ' Zero affected rows means that no row had the keys together with the UPDCHK value
            ' held in slot 1. This happens when another save changed the stamp first or when the
            ' row does not exist.
            If DB.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '   コミット
            DB.CommitTransaction()

            ' The connection is closed right after the commit, before the session is updated.
            DB.Disconnect()

            '更新後のチェック情報を格納
            gupdchk(1) = gupdchk(0)
            ' The next save on this page must match the stamp just written, so slot 1 takes the
            ' new value and the session is updated.
            Session("UpdChk") = gupdchk

            ' Set only after the commit and the session update have both finished.
            dataupdated = True
        Catch ex As Exception
            If connected Then
                ' Undoes anything done inside the transaction before the connection closes.
                DB.RollbackTransaction()
                DB.Disconnect()
            End If
            ' Reports the error; the function then returns False.
            JMsgBox("Data_Updatet", ex.Message)
        End Try

        ' True only when the UPDATE matched a row and the commit succeeded.
        Return dataupdated
    End Function
    '****************************************************************
    'PROCEDURE NAME :　Data_Update  
    'FUNCTION       :　データ更新処理  オーバーロード
    '****************************************************************
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        ' Version used by 登録ボタン. It runs the UPDATE on the caller's connection and transaction,
        ' moves the stamp into slot 1 and rethrows any error after logging it.
        Dim strSQL As String = ""
        Dim dataupdated As Boolean = False
        ' The method name is captured for the log line.
        Dim strMTD As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'ＤＢへ登録する時の最新更新者名・日時の設定
        Dim NowDate As DateTime = DateTime.Now
        ' Same stamp as the stand-alone version. For example, 10:30:45 with 7 ms gives
        ' "…10:30:45007", which is cut to "…10:30:450".
        gupdchk(0) = NowDate.ToString("yyyy/MM/dd HH:mm:ss") & NowDate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            '   更新ＳＱＬ作成
            strSQL = Sql_Update_Set_01()
            ' Zero rows means the stored stamp no longer matches slot 1, so the whole save must
            ' stop.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '更新後のチェック情報を格納
            gupdchk(1) = gupdchk(0)
            ' The session is updated before the caller commits. If a later step fails, 登録ボタン puts
            ' the earlier values back.
            Session("UpdChk") = gupdchk

            ' Reached only when the UPDATE touched at least one row.
            dataupdated = True

        Catch ex As Exception
            Dim ws_Addr As String = System.Web.HttpContext.Current.Request.UserHostAddress    'IPアドレス取得
            Dim ws_Browser As String = Request.Browser.Browser + Request.Browser.Version      'ブラウザー

            'ログ出力
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ws_Addr, ws_Browser, guserid, "H1002画", strMTD, ex.Source, ex.Message))
            'エラーメッセージ
            Throw ex
        End Try

        Return dataupdated
    End Function

    '****************************************************************
    'PROCEDURE NAME :　Data_Check  
    'FUNCTION       :　データ確認処理
    '****************************************************************
    Private Function Data_Check() As Boolean

        ' Runs the screen's error checks through ClsCheck, marks each box that has an error, and
        ' opens the error print window. It returns False after an alert on failure.
        Data_Check = False
        ' The check object opens its own resources here and is closed in Finally.
        Dim chk As New ClsCheck
        chk.Open()

        ' ClsCheck needs the same keys as this page so that it checks the same row.
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv

        ' The marks from a previous run are cleared first, so only errors from this run are shown.
        Try

            ' エラー行クリア( HJERRWの処理事前にエラーシートにある行をクリアする。)
            H0111MK.Text = ""
            H0121MK.Text = ""
            H0134MK.Text = ""
            H0211MK.Text = ""
            H0221MK.Text = ""
            H0234MK.Text = ""
            H0311MK.Text = ""
            H0321MK.Text = ""
            H0334MK.Text = ""
            H0411MK.Text = ""
            H0421MK.Text = ""
            H0434MK.Text = ""
            H0511MK.Text = ""
            H0521MK.Text = ""

            ' エラーシート事前処理

            chk.HJERR削()   ' エラーシート削除
            ' The error sheets are emptied before the check runs, so Exist below sees only rows
            ' written by this run.
            chk.HJERRW削()  ' 保留エラーシート削除

            ' エラーチェック処理呼出し
            chk.H1002CHK(0)     ' 療養給付費等算出表１エラーチェック

            ' エラーシート書込処理呼出し
            chk.HJERR作(14)     '療養給付費算出表１エラー時 

            ' エラーがある場合、エラーシートに書込
            If chk.Exist(1, "EH10201", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                ' Exist looks for the given error code in HJERR with 正誤 = '×'; each code is tied
                ' to one mark label.
                H0111MK.Text = "ERR"
            End If
            ' Each later Exist call follows the same pattern with the next code and mark label.
            If chk.Exist(1, "EH10202", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0121MK.Text = "ERR"
            End If
            ' Code EH10203 is not checked here, so its row gets no mark on this screen.
            If chk.Exist(1, "EH10204", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0134MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10206", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0211MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10207", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0221MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10208", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0234MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10209", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0311MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10210", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0321MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10211", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0334MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10212", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0411MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10213", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0421MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10214", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0434MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10215", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0511MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH10216", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0521MK.Text = "ERR"
            End If


            ' The flag is written to the session Param object so that later pages can see that a
            ' check was run.
            pm.gikbn1 = 1
            Session("Param") = pm

            ' Opens a separate window on the error print page with the P=ERR1 query.
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            ' Reached only when every check step finished without an exception.
            Data_Check = True

        Catch ex As Exception
            ' Any failure in the check steps is shown as an alert; chk is still closed below.
            JMsgBox("Data_Check", ex.Message)

        Finally
            ' chk is closed whether or not the check succeeded.
            chk.Close()
        End Try

    End Function

    '****************************************************************
    'PROCEDURE NAME :　Sql_Select_Set  
    'FUNCTION       :　ＳＱＬ文作成
    '****************************************************************
    Private Function Sql_Select_Set() As String
        ' Builds the SELECT for the single row keyed by NENDO, TCD and HCD. Each column gets the
        ' alias prefix "tb1_" that Gamen_Set reads.
        Dim strSQL As String = ""

        strSQL = "select "
        strSQL = strSQL & " tb1.NENDO as tb1_NENDO" '年度'
        strSQL = strSQL & ",tb1.TCD as tb1_TCD" '都道府県コード'
        strSQL = strSQL & ",tb1.HCD as tb1_HCD" '保険者コード'
        strSQL = strSQL & ",tb1.H0112 as tb1_H0112" '療養給付費（現年度分）'
        strSQL = strSQL & ",tb1.H0122 as tb1_H0122" '療養給付費（過年度分）'
        strSQL = strSQL & ",tb1.H0212 as tb1_H0212" '診療費（一部負担金を除く）（現年度分）'
        strSQL = strSQL & ",tb1.H0222 as tb1_H0222" '診療費（一部負担金を除く）（過年度分）'
        strSQL = strSQL & ",tb1.H0312 as tb1_H0312" '移送費（現年度分）'
        strSQL = strSQL & ",tb1.H0322 as tb1_H0322" '移送費（過年度分）'
        strSQL = strSQL & ",tb1.H0412 as tb1_H0412" '入院時食事療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0422 as tb1_H0422" '入院時食事療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0111 as tb1_H0111" '療養給付費（現年度分）'
        strSQL = strSQL & ",tb1.H0113 as tb1_H0113" '療養給付費（現年度分）'
        strSQL = strSQL & ",tb1.H0121 as tb1_H0121" '療養給付費（過年度分）'
        strSQL = strSQL & ",tb1.H0123 as tb1_H0123" '療養給付費（過年度分）'
        strSQL = strSQL & ",tb1.H0131 as tb1_H0131" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0132 as tb1_H0132" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0133 as tb1_H0133" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0134 as tb1_H0134" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0135 as tb1_H0135" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0211 as tb1_H0211" '診療費（一部負担金を除く）（現年度分）'
        strSQL = strSQL & ",tb1.H0213 as tb1_H0213" '診療費（一部負担金を除く）（現年度分）'
        strSQL = strSQL & ",tb1.H0221 as tb1_H0221" '診療費（一部負担金を除く）（過年度分）'
        strSQL = strSQL & ",tb1.H0223 as tb1_H0223" '診療費（一部負担金を除く）（過年度分）'
        strSQL = strSQL & ",tb1.H0231 as tb1_H0231" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0232 as tb1_H0232" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0233 as tb1_H0233" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0234 as tb1_H0234" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0235 as tb1_H0235" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0311 as tb1_H0311" '移送費（現年度分）'
        strSQL = strSQL & ",tb1.H0313 as tb1_H0313" '移送費（現年度分）'
        strSQL = strSQL & ",tb1.H0321 as tb1_H0321" '移送費（過年度分）'
        strSQL = strSQL & ",tb1.H0323 as tb1_H0323" '移送費（過年度分）'
        strSQL = strSQL & ",tb1.H0331 as tb1_H0331" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0332 as tb1_H0332" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0333 as tb1_H0333" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0334 as tb1_H0334" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0335 as tb1_H0335" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0411 as tb1_H0411" '入院時食事療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0413 as tb1_H0413" '入院時食事療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0421 as tb1_H0421" '入院時食事療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0423 as tb1_H0423" '入院時食事療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0431 as tb1_H0431" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0432 as tb1_H0432" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0433 as tb1_H0433" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0434 as tb1_H0434" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0435 as tb1_H0435" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0511 as tb1_H0511" '訪問看護療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0512 as tb1_H0512" '訪問看護療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0513 as tb1_H0513" '訪問看護療養費（現年度分）'
        strSQL = strSQL & ",tb1.H0521 as tb1_H0521" '訪問看護療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0522 as tb1_H0522" '訪問看護療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0523 as tb1_H0523" '訪問看護療養費（過年度分）'
        strSQL = strSQL & ",tb1.H0531 as tb1_H0531" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0532 as tb1_H0532" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0533 as tb1_H0533" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0534 as tb1_H0534" '朝日関連不足額（過年度分）'
        strSQL = strSQL & ",tb1.H0535 as tb1_H0535" '朝日関連不足額（過年度分）'
        ' UPDCHK is read so that Gamen_Set can put it in gupdchk(1) for the optimistic check.
        strSQL = strSQL & ",tb1.UPDCHK as tb1_UPDCHK" '更新チェック'
        ' Every column comes from the single table HENY112.
        strSQL = strSQL & " from HENY112 as tb1"
        ' The Date is joined into the text through Visual Basic's Date-to-String conversion, which
        ' follows the current culture. An insurer number outside 300 to 887 gives no row, even
        ' when the keys match.
        strSQL = strSQL & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.HCD between 300 and 887"
        ' Sql_Select_Set returns the whole statement as text; it runs nothing itself.
        strSQL = strSQL & ";"

        Sql_Select_Set = strSQL
    End Function

    '****************************************************************
    'PROCEDURE NAME :　Gamen_Set  
    'FUNCTION       :　画面表示
    '****************************************************************
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        ' Null becomes "0". Other values get thousands separators and no decimals, so 1234567
        ' becomes "1,234,567" and 0 becomes "0".
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        ' Rows ending in 34 use four decimals instead: 0.5 becomes "0.5000" and 12345.6789 becomes
        ' "12,345.6789".
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0134")), "0")
        H0135.Text = IIf(Not IsDBNull(Rd("tb1_H0135")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0135")), "0")
        H0211.Text = IIf(Not IsDBNull(Rd("tb1_H0211")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0211")), "0")
        H0212.Text = IIf(Not IsDBNull(Rd("tb1_H0212")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0212")), "0")
        H0213.Text = IIf(Not IsDBNull(Rd("tb1_H0213")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0213")), "0")
        H0221.Text = IIf(Not IsDBNull(Rd("tb1_H0221")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0221")), "0")
        H0222.Text = IIf(Not IsDBNull(Rd("tb1_H0222")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0222")), "0")
        H0223.Text = IIf(Not IsDBNull(Rd("tb1_H0223")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0223")), "0")
        H0231.Text = IIf(Not IsDBNull(Rd("tb1_H0231")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0231")), "0")
        H0232.Text = IIf(Not IsDBNull(Rd("tb1_H0232")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0232")), "0")
        H0233.Text = IIf(Not IsDBNull(Rd("tb1_H0233")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0233")), "0")
        ' Four-decimal format, the same as H0134.
        H0234.Text = IIf(Not IsDBNull(Rd("tb1_H0234")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0234")), "0")
        H0235.Text = IIf(Not IsDBNull(Rd("tb1_H0235")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0235")), "0")
        H0311.Text = IIf(Not IsDBNull(Rd("tb1_H0311")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0311")), "0")
        H0312.Text = IIf(Not IsDBNull(Rd("tb1_H0312")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0312")), "0")
        H0313.Text = IIf(Not IsDBNull(Rd("tb1_H0313")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0313")), "0")
        H0321.Text = IIf(Not IsDBNull(Rd("tb1_H0321")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0321")), "0")
        H0322.Text = IIf(Not IsDBNull(Rd("tb1_H0322")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0322")), "0")
        H0323.Text = IIf(Not IsDBNull(Rd("tb1_H0323")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0323")), "0")
        H0331.Text = IIf(Not IsDBNull(Rd("tb1_H0331")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0331")), "0")
        H0332.Text = IIf(Not IsDBNull(Rd("tb1_H0332")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0332")), "0")
        H0333.Text = IIf(Not IsDBNull(Rd("tb1_H0333")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0333")), "0")
        ' Four-decimal format, the same as H0134.
        H0334.Text = IIf(Not IsDBNull(Rd("tb1_H0334")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0334")), "0")
        H0335.Text = IIf(Not IsDBNull(Rd("tb1_H0335")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0335")), "0")
        H0411.Text = IIf(Not IsDBNull(Rd("tb1_H0411")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0411")), "0")
        H0412.Text = IIf(Not IsDBNull(Rd("tb1_H0412")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0412")), "0")
        H0413.Text = IIf(Not IsDBNull(Rd("tb1_H0413")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0413")), "0")
        H0421.Text = IIf(Not IsDBNull(Rd("tb1_H0421")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0421")), "0")
        H0422.Text = IIf(Not IsDBNull(Rd("tb1_H0422")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0422")), "0")
        H0423.Text = IIf(Not IsDBNull(Rd("tb1_H0423")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0423")), "0")
        H0431.Text = IIf(Not IsDBNull(Rd("tb1_H0431")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0431")), "0")
        H0432.Text = IIf(Not IsDBNull(Rd("tb1_H0432")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0432")), "0")
        H0433.Text = IIf(Not IsDBNull(Rd("tb1_H0433")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0433")), "0")
        ' Four-decimal format, the same as H0134.
        H0434.Text = IIf(Not IsDBNull(Rd("tb1_H0434")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0434")), "0")
        H0435.Text = IIf(Not IsDBNull(Rd("tb1_H0435")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0435")), "0")
        H0511.Text = IIf(Not IsDBNull(Rd("tb1_H0511")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0511")), "0")
        H0512.Text = IIf(Not IsDBNull(Rd("tb1_H0512")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0512")), "0")
        H0513.Text = IIf(Not IsDBNull(Rd("tb1_H0513")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0513")), "0")
        H0521.Text = IIf(Not IsDBNull(Rd("tb1_H0521")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0521")), "0")
        H0522.Text = IIf(Not IsDBNull(Rd("tb1_H0522")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0522")), "0")
        H0523.Text = IIf(Not IsDBNull(Rd("tb1_H0523")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0523")), "0")
        H0531.Text = IIf(Not IsDBNull(Rd("tb1_H0531")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0531")), "0")
        H0532.Text = IIf(Not IsDBNull(Rd("tb1_H0532")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0532")), "0")
        H0533.Text = IIf(Not IsDBNull(Rd("tb1_H0533")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0533")), "0")
        ' Four-decimal format, the same as H0134.
        H0534.Text = IIf(Not IsDBNull(Rd("tb1_H0534")), String.Format("{0:##,###,##0.0000}", Rd("tb1_H0534")), "0")
        H0535.Text = IIf(Not IsDBNull(Rd("tb1_H0535")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0535")), "0")

        '　入力項目のチェック情報を格納
        gupdchk(0) = ""
        ' The UPDCHK read here is the value that the next UPDATE must find in the row.
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Saved right away so that a later postback restores the same stamps in Page_Load.
        Session("UpdChk") = gupdchk

        ' Always returns True; a missing column would throw back to Data_Set instead.
        Return True
    End Function
    '****************************************************************
    'PROCEDURE NAME :　Gamen_Check  
    'FUNCTION       :　画面入力チェック
    '****************************************************************
    Private Function Gamen_Check() As Boolean
        ' Converts each of the eight editable boxes to half-width characters, checks that it is a
        ' number and reformats it. A bad box is set to "0". It returns False after an alert when
        ' any box failed.
        Dim blnErrFlg As Boolean = False

        Dim objErrTextBox As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The local IsNumeric hides the Visual Basic function of the same name. It uses the
        ' default Decimal.TryParse rules, which accept thousands separators, so a box still
        ' showing "1,234,567" passes again.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Full-width input such as "１２３" becomes "123" before parsing.
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow, 0)
        ' The same steps repeat for each editable box; every box is converted even after the first
        ' error.
        If IsNumeric(H0112.Text) = False Then
            ' A box that fails is reset to "0", and only the first failing box is kept for focus.
            H0112.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0112
            End If
        Else
            ' The value is shown without decimals and rounded, so typing 12.6 shows "13", and
            ' Sql_Update_Set_01 later stores 13.
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If
        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0122.Text) = False Then
            H0122.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If
        H0212.Text = StrConv(H0212.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0212.Text) = False Then
            H0212.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0212
            End If
        Else
            H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0212.Text))
        End If
        H0222.Text = StrConv(H0222.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0222.Text) = False Then
            H0222.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0222
            End If
        Else
            H0222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0222.Text))
        End If
        H0312.Text = StrConv(H0312.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0312.Text) = False Then
            H0312.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0312
            End If
        Else
            H0312.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0312.Text))
        End If
        H0322.Text = StrConv(H0322.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0322.Text) = False Then
            H0322.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0322
            End If
        Else
            H0322.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0322.Text))
        End If
        H0412.Text = StrConv(H0412.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0412.Text) = False Then
            H0412.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0412
            End If
        Else
            H0412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0412.Text))
        End If
        H0422.Text = StrConv(H0422.Text, VbStrConv.Narrow, 0)
        If IsNumeric(H0422.Text) = False Then
            H0422.Text = 0
            If blnErrFlg = False Then
                blnErrFlg = True
                objErrTextBox = H0422
            End If
        Else
            H0422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0422.Text))
        End If

        ' Stops the save when any box failed; the boxes already hold "0" in place of their bad
        ' text.
        If blnErrFlg = True Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' Focus goes to the first box that failed, in the order checked above.
            objErrTextBox.Focus()
            Return False
        End If

        ' Every box now holds formatted text that Decimal.Parse can read back.
        Return True
    End Function

    '****************************************************************
    'PROCEDURE NAME :　Sql_Update_Set_01  
    'FUNCTION       :　ＳＱＬ文作成(ＨＥＮY112)
    '****************************************************************
    Private Function Sql_Update_Set_01() As String
        ' Builds one UPDATE that writes every box back, read-only ones included, by parsing the
        ' text shown. For example, "1,234,567" is stored as 1234567.
        Dim strSQL As String = "UPDATE HENY112 SET "

        strSQL = strSQL & " H0111 =  " & Decimal.Parse(H0111.Text).ToString
        strSQL = strSQL & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        strSQL = strSQL & ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        strSQL = strSQL & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        strSQL = strSQL & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        strSQL = strSQL & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        strSQL = strSQL & ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        strSQL = strSQL & ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        strSQL = strSQL & ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        ' The four-decimal boxes are parsed with their decimals; "0.5000" goes into the SQL as
        ' 0.5000.
        strSQL = strSQL & ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        strSQL = strSQL & ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        strSQL = strSQL & ",H0211 =  " & Decimal.Parse(H0211.Text).ToString
        strSQL = strSQL & ",H0212 =  " & Decimal.Parse(H0212.Text).ToString
        strSQL = strSQL & ",H0213 =  " & Decimal.Parse(H0213.Text).ToString
        strSQL = strSQL & ",H0221 =  " & Decimal.Parse(H0221.Text).ToString
        strSQL = strSQL & ",H0222 =  " & Decimal.Parse(H0222.Text).ToString
        strSQL = strSQL & ",H0223 =  " & Decimal.Parse(H0223.Text).ToString
        strSQL = strSQL & ",H0231 =  " & Decimal.Parse(H0231.Text).ToString
        strSQL = strSQL & ",H0232 =  " & Decimal.Parse(H0232.Text).ToString
        strSQL = strSQL & ",H0233 =  " & Decimal.Parse(H0233.Text).ToString
        strSQL = strSQL & ",H0234 =  " & Decimal.Parse(H0234.Text).ToString
        strSQL = strSQL & ",H0235 =  " & Decimal.Parse(H0235.Text).ToString
        strSQL = strSQL & ",H0311 =  " & Decimal.Parse(H0311.Text).ToString
        strSQL = strSQL & ",H0312 =  " & Decimal.Parse(H0312.Text).ToString
        strSQL = strSQL & ",H0313 =  " & Decimal.Parse(H0313.Text).ToString
        strSQL = strSQL & ",H0321 =  " & Decimal.Parse(H0321.Text).ToString
        strSQL = strSQL & ",H0322 =  " & Decimal.Parse(H0322.Text).ToString
        strSQL = strSQL & ",H0323 =  " & Decimal.Parse(H0323.Text).ToString
        strSQL = strSQL & ",H0331 =  " & Decimal.Parse(H0331.Text).ToString
        strSQL = strSQL & ",H0332 =  " & Decimal.Parse(H0332.Text).ToString
        strSQL = strSQL & ",H0333 =  " & Decimal.Parse(H0333.Text).ToString
        strSQL = strSQL & ",H0334 =  " & Decimal.Parse(H0334.Text).ToString
        strSQL = strSQL & ",H0335 =  " & Decimal.Parse(H0335.Text).ToString
        strSQL = strSQL & ",H0411 =  " & Decimal.Parse(H0411.Text).ToString
        strSQL = strSQL & ",H0412 =  " & Decimal.Parse(H0412.Text).ToString
        strSQL = strSQL & ",H0413 =  " & Decimal.Parse(H0413.Text).ToString
        strSQL = strSQL & ",H0421 =  " & Decimal.Parse(H0421.Text).ToString
        strSQL = strSQL & ",H0422 =  " & Decimal.Parse(H0422.Text).ToString
        strSQL = strSQL & ",H0423 =  " & Decimal.Parse(H0423.Text).ToString
        strSQL = strSQL & ",H0431 =  " & Decimal.Parse(H0431.Text).ToString
        strSQL = strSQL & ",H0432 =  " & Decimal.Parse(H0432.Text).ToString
        strSQL = strSQL & ",H0433 =  " & Decimal.Parse(H0433.Text).ToString
        strSQL = strSQL & ",H0434 =  " & Decimal.Parse(H0434.Text).ToString
        strSQL = strSQL & ",H0435 =  " & Decimal.Parse(H0435.Text).ToString
        strSQL = strSQL & ",H0511 =  " & Decimal.Parse(H0511.Text).ToString
        strSQL = strSQL & ",H0512 =  " & Decimal.Parse(H0512.Text).ToString
        strSQL = strSQL & ",H0513 =  " & Decimal.Parse(H0513.Text).ToString
        strSQL = strSQL & ",H0521 =  " & Decimal.Parse(H0521.Text).ToString
        strSQL = strSQL & ",H0522 =  " & Decimal.Parse(H0522.Text).ToString
        strSQL = strSQL & ",H0523 =  " & Decimal.Parse(H0523.Text).ToString
        strSQL = strSQL & ",H0531 =  " & Decimal.Parse(H0531.Text).ToString
        strSQL = strSQL & ",H0532 =  " & Decimal.Parse(H0532.Text).ToString
        strSQL = strSQL & ",H0533 =  " & Decimal.Parse(H0533.Text).ToString
        strSQL = strSQL & ",H0534 =  " & Decimal.Parse(H0534.Text).ToString
        strSQL = strSQL & ",H0535 =  " & Decimal.Parse(H0535.Text).ToString
        ' The new stamp from gupdchk(0) replaces UPDCHK in the same statement.
        strSQL = strSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' These are the same keys and the same HCD range as Sql_Select_Set, so the UPDATE targets
        ' the row that was shown.
        strSQL = strSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and " & " HCD between 300 and 887"
        ' The row matches only when UPDCHK still equals the value read into slot 1, so a change
        ' saved by someone else in between leaves zero rows updated.
        strSQL = strSQL & " AND UPDCHK = '" & gupdchk(1) & "';"
        ' Sql_Update_Set_01 returns the statement as text; the caller runs it.
        Sql_Update_Set_01 = strSQL
    End Function

    ''' <summary>
    ''' The check works on the database, not on the boxes; the boxes are not validated or saved
    ''' first.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        Call Data_Check()

    End Sub

    ''' <summary>
    ''' Saves the screen: validation, UPDATE, the ClsKousin step and a reload of the row, all in one
    ''' transaction on one connection.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' This one connection is handed to every step, so they all share the transaction.
        Dim db As New OdbcDbIf
        ' Snapshot of the stamps, so that a failed save can put the session back as it was.
        Dim sv_upd() As String = {String.Empty, String.Empty, String.Empty}

        Dim strMTD As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'チェック処理
        If Gamen_Check() = False Then Exit Sub

        '更新チェック
        sv_upd(0) = gupdchk(0)
        ' Slot 1 is the value the UPDATE must match; it is restored if any later step fails.
        sv_upd(1) = gupdchk(1)
        sv_upd(2) = gupdchk(2)

        Try
            ' Connects here, before the transaction and all the save steps.
            db.Connect("kokuho")
            db.BeginTransaction()

            '全ＤＢ登録処理
            Call Data_Update(db)        '更新時のユーザチェックは中でやっている

            ' ClsKousin receives the same connection, so its writes commit or roll back together
            ' with the UPDATE.
            Dim kousin As New ClsKousin(db)
            kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' Called with the same keys as this page and argument 0.
            kousin.H1002更(0)               '退避(H1002->更新依頼H)

            ' Rereads the saved row in the same transaction, so the boxes show the stored values
            ' and slot 1 holds the new stamp.
            Call Data_Set(db)           'データセット処理からDB処理を行う

            ' After the commit, clearing 戻るボタン's confirm script tells 戻るボタン_Click that a save has
            ' happened.
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""
            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception

            ' Slot 0 is emptied and slots 1 and 2 are put back, because the rolled-back UPDATE
            ' never stored the new stamp.
            gupdchk(0) = String.Empty
            gupdchk(1) = sv_upd(1)
            gupdchk(2) = sv_upd(2)
            Session("UpdChk") = gupdchk

            ' Rolls back the UPDATE and the ClsKousin writes together.
            db.RollbackTransaction()
            'ログ出力
            Dim ws_Addr As String = System.Web.HttpContext.Current.Request.UserHostAddress    'IPアドレス取得
            Dim ws_Browser As String = Request.Browser.Browser + Request.Browser.Version      'ブラウザー

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ws_Addr, ws_Browser, guserid, "H1002画", strMTD, ex.Source, ex.Message))

            'エラーメッセージ
            Call JMsgBox(strMTD, ex.Message)
            ' Leaves the handler; Finally still closes the connection.
            Exit Sub
        Finally
            ' The connection is closed on both success and failure.
            db.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the sheet for the fiscal year, for example "PDF/H100200_2019.pdf" for 2019.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        'PDF表示
        Call Window_Open("PDF/H100200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    ''' <summary>
    ''' Leaves the screen. The path depends on whether the page is locked and on whether a save
    ''' happened on this page.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        ' On a locked page it redirects at once, and the redirect ends the response, so nothing
        ' below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty confirm script means that 登録ボタン saved on this page, so the saved path runs;
        ' otherwise the cancel path below runs.
        If 戻るボタン.OnClientClick = "" Then
            Dim hs As New ClsHan
            ' Called with this page's keys, the values 0 and 0, and the insurer range 300 to 887
            ' that the queries use.
            hs.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)

            ' ログファイル(更新あり)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請",
                       "入力処理　様式１０－２", "")
        Else
            ' ログファイル(更新なし)
            ' 様式10-1の登録されてれば、削除(キャンセル処理)
            Dim DB As New OdbcDbIf
            ' The delete uses the keys only, without the HCD range or the UPDCHK check.
            Dim strSQL As String = "Delete From HENY112 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' Holds the 変更有無表 flag; the row is deleted only when it is 0.
            Dim FLG26 As Decimal
            ' Looks up FLG26 for the same three keys.
            FLG26 = cm.Refer2("変更有無表", "FLG26", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            ' データあり
            If FLG26 = 0 Then
                ' 処理フラグ(ミオコモ未処理、データなし)
                DB.Connect("kokuho")
                Try
                    ' The delete runs without a transaction, and its row count is not checked.
                    DB.ExecuteSql5(strSQL, -1)
                Finally
                    ' The connection is closed and disposed even when the delete fails.
                    DB.Disconnect()
                    DB.Dispose()
                End Try

            End If

            ' The log entry records a cancel whether or not the row was deleted.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請",
                       "入力処理　様式１０－１（キャンセル）", "")
        End If

        ' Both paths end here with a redirect, so the page does not render again.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If


    End Sub

    '****************************************************************
    'PROCEDURE NAME :　Window_Open  
    'FUNCTION       :　別Window Open処理
    '****************************************************************
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' A random key lets several popups register in one request. For example, rn = 42 gives the
        ' key "Key00042".
        Dim rn As Integer : rn = New Random().Next(99999)
        ' The URL and title are placed inside single-quoted script strings, so they must contain
        ' no single quote.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & rn.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    '********************************************************************************
    '* System :　　共通処理
    '* Title  :　  メッセージボックス関数
    '*--------------------------------------------------------------------------------
    '* Arg: Amsg1 ﾒｯｾｰｼﾞ1(ﾀｲﾄﾙ)
    '*    : Amsg2 ﾒｯｾｰｼﾞ2(ﾒｯｾｰｼﾞ)
    '********************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled, line breaks are removed, and single and double quotes are
        ' stripped, so the message stays inside the alert's quoted string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key is fixed, so only the first JMsgBox call in a request registers; a later call
        ' with the same key is ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
