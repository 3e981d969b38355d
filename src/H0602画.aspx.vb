' Loads one HENY072 row, keyed by the gﾈﾝﾄﾞ date, the prefecture number and the insurer number
' taken from the Session parameter object, shows its amounts in text boxes and writes them back.
' On the first request, Page_Load copies the session values into fields, makes most boxes
' read-only and calls Data_Set, which runs Sql_Select_Set and hands the reader to Gamen_Set. On
' 登録ボタン, Gamen_Check normalises the editable boxes. One connection and transaction then run
' Data_Update, ClsKousin.H0602更 and a re-read through Data_Set before commit. The UPDCHK stamp,
' held in gupdchk and Session("UpdChk") between requests, guards the UPDATE: it only matches a row
' whose stamp still equals the one last read. 戻るボタン either runs the post-save step or, after an
' unsaved visit, may delete the row, then returns to the menu.
Option Explicit On
Imports System.Data.Odbc


Public Class H0602画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Set from the session parameter on each request and written into every error log line and
    ''' every Log_Put call.
    ''' </summary>
    Private guserid As String                                       'ユーザーＩＤ
    ''' <summary>
    ''' Used in the SQL WHERE clauses as a plain integer, and padded to two digits as the displayed
    ''' TCD text, e.g. 7 gives "07".
    ''' </summary>
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                                   '都道府県番号
    ''' <summary>
    ''' Part of the HENY072 key with gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾈﾝﾄﾞ. The select and the update also
    ''' require it to lie between 300 and 887, so a value outside that range finds no row.
    ''' </summary>
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                                    '保険者番号
    Private gﾈﾝｹﾞﾂ As Date                                          '処理年月
    ''' <summary>
    ''' Matched against the NENDO column in every query, used as the base date for the headings, and
    ''' its year picks the PDF in 仕様ボタン_Click.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date                                           '処理年度
    ''' <summary>
    ''' Only read when gchkkey is built, where it is padded to two digits.
    ''' </summary>
    Private gdiv As Integer
    ''' <summary>
    ''' Redirect target of 戻るボタン_Click. An empty string falls back to HMENU1.aspx.
    ''' </summary>
    Private gmenu As String                                         '戻り先
    Private gikbn1 As Integer                                       '一般区分１
    Private gikbn2 As Integer                                       '一般区分２
    Private gikbn3 As Integer                                       '一般区分３
    Private gskbn1 As String                                        '一般ＭＳＧ１
    Private gskbn2 As String                                        '一般ＭＳＧ２
    Private gskbn3 As String                                        '一般ＭＳＧ３
    Private gchkkey As String
    ''' <summary>
    ''' Nine slots. Slot 0 holds the new stamp while an update runs, slot 1 holds the UPDCHK value
    ''' last read from or written to the row, and slot 2 is only saved and restored by 登録ボタン_Click.
    ''' Page_Load reloads the array from Session("UpdChk"), so the stamp read on the first request
    ''' is the one a later UPDATE must match.
    ''' </summary>
    Private gupdchk(8) As String                                     'Updateチェック

    Private cm As New ClsCommon                                     '共通モジュール
    Private pm As New ClsCommon.Param_Struct                        'パラメータ用構造体


    ''' <summary>
    ''' 初期処理
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Declared as Object so the focus loop can read Visible and ReadOnly through late binding
        ' on any control it meets; the type-name test guards the ReadOnly access.
        Dim r As Object                                         'フォームコントロール
        Dim r2 As Object                                        'フォームコントロール

        ' Response.Redirect with one argument ends the request, so the field copies below run only
        ' when Session holds Param.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If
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
        ' Joins the four-digit year of gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ as yyyyMM, and three zero-padded codes.
        ' Prefecture 13, insurer 5 and gdiv 1 contribute "13", "005" and "01". A code wider than
        ' its pad width keeps all its digits, so the key length is not fixed.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' When an array is stored, it replaces the field's fresh nine-slot array, so the stamps
        ' read on an earlier request survive the postback.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If
        ' The display setup and the database read happen only on the first request. Postbacks keep
        ' the box texts the browser sends back until a save re-reads the row.
        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' With gLock = 1 the page is view-only. The save button is hidden and the return
            ' button loses its confirmation, so it leaves without asking.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' Boxes set read-only here are filled by Gamen_Set and written back unchanged by
            ' Sql_Update_Set_01. Of the boxes this page reads and writes, the ones left editable
            ' are exactly the sixteen that Gamen_Check validates. NENDO, H0041 and H0043 are also
            ' hidden.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0041.ReadOnly = True
            H0041.Visible = False
            H0043.ReadOnly = True
            H0043.Visible = False
            H0053.ReadOnly = True
            H0061.ReadOnly = True
            H0071.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0081.ReadOnly = True
            H0122.ReadOnly = True
            H0134.ReadOnly = True
            H0144.ReadOnly = True
            H0154.ReadOnly = True
            H0164.ReadOnly = True
            H0174.ReadOnly = True
            H0184.ReadOnly = True
            H0222.ReadOnly = True
            H0234.ReadOnly = True
            H0244.ReadOnly = True
            H0254.ReadOnly = True
            H0264.ReadOnly = True
            H0274.ReadOnly = True
            H0284.ReadOnly = True
            H0293.ReadOnly = True
            H0301.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0314.ReadOnly = True
            H0321.ReadOnly = True
            H0341.ReadOnly = True
            H0342.ReadOnly = True
            H0343.ReadOnly = True
            H0344.ReadOnly = True
            H0351.ReadOnly = True
            H0352.ReadOnly = True
            H0353.ReadOnly = True
            H0354.ReadOnly = True

            ' Selecting the whole content on focus lets a typed value replace the old formatted
            ' number instead of being added to it.
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0372.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0184.Attributes.Add("onfocus", "this.select();")
            H0192.Attributes.Add("onfocus", "this.select();")
            H0382.Attributes.Add("onfocus", "this.select();")
            H0202.Attributes.Add("onfocus", "this.select();")
            H0212.Attributes.Add("onfocus", "this.select();")
            H0222.Attributes.Add("onfocus", "this.select();")
            H0234.Attributes.Add("onfocus", "this.select();")
            H0244.Attributes.Add("onfocus", "this.select();")
            H0254.Attributes.Add("onfocus", "this.select();")
            H0264.Attributes.Add("onfocus", "this.select();")
            H0274.Attributes.Add("onfocus", "this.select();")
            H0284.Attributes.Add("onfocus", "this.select();")
            H0291.Attributes.Add("onfocus", "this.select();")
            H0292.Attributes.Add("onfocus", "this.select();")
            H0293.Attributes.Add("onfocus", "this.select();")
            H0301.Attributes.Add("onfocus", "this.select();")
            H0311.Attributes.Add("onfocus", "this.select();")
            H0313.Attributes.Add("onfocus", "this.select();")
            H0314.Attributes.Add("onfocus", "this.select();")
            H0321.Attributes.Add("onfocus", "this.select();")
            H0331.Attributes.Add("onfocus", "this.select();")
            H0332.Attributes.Add("onfocus", "this.select();")
            H0333.Attributes.Add("onfocus", "this.select();")
            H0334.Attributes.Add("onfocus", "this.select();")
            H0341.Attributes.Add("onfocus", "this.select();")
            H0342.Attributes.Add("onfocus", "this.select();")
            H0343.Attributes.Add("onfocus", "this.select();")
            H0344.Attributes.Add("onfocus", "this.select();")
            H0351.Attributes.Add("onfocus", "this.select();")
            H0352.Attributes.Add("onfocus", "this.select();")
            H0353.Attributes.Add("onfocus", "this.select();")
            H0354.Attributes.Add("onfocus", "this.select();")

            ' NENDO is hidden but still carries gﾈﾝﾄﾞ in yyyy/MM/dd form.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' Label for the preceding year. One year is subtracted before conversion, and
            ' Substring(2) drops the first two characters of what GetWarekiR returns.
            Text001.Text = cm.GetWarekiR(DateAdd("yyyy", -1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            ' Only when gﾈﾝﾄﾞ equals the date tested here are the heading and both year labels
            ' converted from a date five months later. Every other gﾈﾝﾄﾞ is converted directly.
            ' The string literal is converted to a Date for the comparison.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象費用額算出表（新規分）"
                Text002.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")).Substring(2)
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険組合　療養給付費補助金対象費用額算出表（新規分）"
                Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
                Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")).Substring(2)
            End If

            ' The padded text is reused unquoted in the lookup condition, e.g. prefecture 7 gives
            ' "TCD = 07".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' Insurer 5 is shown as "005" and looked up with the condition "HCD = 005".
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' On failure, Data_Set shows its own alert and returns False, and Page_Load carries on
            ' to the focus step with whatever text the boxes already had.
            Data_Set()

            ' Walks only the page's top-level controls and their direct children. Exit For leaves
            ' just the inner loop, so each container's first visible, editable TextBox receives a
            ' Focus call while the outer loop keeps going.
            For Each r In Me.Page.Controls
                For Each r2 In r.Controls
                    ' Compares the full type name, so controls derived from TextBox do not match.
                    If r2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If r2.Visible = True And r2.ReadOnly = False Then
                            r2.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If


    End Sub
    ''' <summary>
    ''' データ取得処理
    ''' </summary>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Data_Set() As Boolean

        Dim Rd As OdbcDataReader = Nothing                     'ﾃﾞｰﾀﾘｰﾀﾞｰ
        Dim sql As String = ""                                 'SQL文
        ' Opens its own connection to "kokuho". The overload that takes an OdbcDbIf is the one
        ' used inside a caller's transaction.
        Dim cnDB As New OdbcDbIf

        ' Starts as False, so any exception leaves the function returning False. True is set only
        ' after the reader is released.
        Data_Set = False
        'sql文設定
        sql = Sql_Select_Set()
        Try
            'db接続
            cnDB.Connect("kokuho")
            'Sql文実行
            Rd = cnDB.ExecuteSql2(sql, -1)
            'データ取得
            If Rd.HasRows Then
                ' Only the first row is shown, even if more match. With no row, the boxes and
                ' gupdchk are left untouched and the function still returns True.
                Rd.Read()
                '画面に項目をセット
                Gamen_Set(Rd)
            Else
            End If
            'db切断
            cnDB.Disconnect()
            Rd.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' Rd is still Nothing if Connect or ExecuteSql2 failed, so it is tested before
            ' disposal.
            If Not Rd Is Nothing Then
                Rd.Dispose()
            End If
            cnDB.Disconnect()
            ' The error is shown to the user rather than rethrown, so Page_Load continues. The
            ' transactional overload below rethrows instead.
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' データ取得処理
    ''' </summary>
    ''' <param name="db">DBオブジェクト</param>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Data_Set(db As OdbcDbIf) As Boolean

        Dim Rd As OdbcDataReader = Nothing                     'ﾃﾞｰﾀﾘｰﾀﾞｰ
        Dim sql As String = ""                                 'SQL文
        Dim Method_Name As String                              '関数名

        Data_Set = False
        ' Name recorded in the error log entry.
        Method_Name = System.Reflection.MethodBase.GetCurrentMethod().Name
        'sql文設定
        sql = Sql_Select_Set()
        Try
            'Sql文実行
            Rd = db.ExecuteSql2(sql, -1)
            'データ取得
            If Rd.HasRows Then
                ' Same first-row read as Data_Set(). Here it refreshes the boxes and gupdchk(1)
                ' from the row as it stands inside the caller's open transaction, before commit.
                Rd.Read()
                '画面に項目をセット
                Gamen_Set(Rd)
            Else
            End If
            ' The connection belongs to the caller, so only the reader is released here, on
            ' success and on failure.
            Rd.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' Logs client address, browser, user and method, then rethrows so 登録ボタン_Click can roll
            ' the whole transaction back.
            Dim ErrorIP As String = System.Web.HttpContext.Current.Request.UserHostAddress      'ErrorIPAdd
            Dim ErrorBrowser As String = Request.Browser.Browser & Request.Browser.Version      'ErrorBrowser
            ' ログ出力
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ErrorIP, ErrorBrowser, guserid, "H0602画", Method_Name, ex.Source, ex.Message))
            If Not Rd Is Nothing Then
                Rd.Dispose()
            End If

            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' 更新処理
    ''' </summary>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean

        Dim sql As String = ""                                 'SQL文
        Dim cnDB As New OdbcDbIf
        ' Set only after Connect succeeds, so the catch block attempts rollback and disconnect
        ' only for a connection that was opened.
        Dim DB_Open As Boolean = False                         'DB_Openしたか？しないか？のチェックフラグ
        Dim ComTran As Boolean = False                        'コミットトランザクションフラグ

        Data_Update = False

        Dim dtime As DateTime = DateTime.Now
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) plus the millisecond count padded to
        ' three digits, cut to 20 characters, so only the leading millisecond digit survives. For
        ' example, 10:15:30 at 457 ms gives "2020/04/01 10:15:304". Millisecond always gives three
        ' digits, so Substring never runs short.
        gupdchk(0) = dtime.ToString("yyyy/MM/dd HH:mm:ss") & dtime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'db接続
            cnDB.Connect("kokuho")
            DB_Open = True
            'トランザクション開始
            cnDB.BeginTransaction()
            'sql文設定
            sql = Sql_Update_Set_01()
            'Sql文実行
            If cnDB.ExecuteSql5(sql, -1) = 0 Then
                ' The result is treated as an affected-row count. Zero means no row matched the
                ' key together with the old UPDCHK, either because the row changed since it was
                ' read or because it does not exist. Throwing sends this case through the rollback
                ' below.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            'コミットトランザクション
            cnDB.CommitTransaction()
            'db切断
            cnDB.Disconnect()
            ' Only after commit does the new stamp become the one to match next time. Putting the
            ' array in Session carries it to the next postback.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            If DB_Open Then
                cnDB.RollbackTransaction()
                cnDB.Disconnect()
            End If

            ' The error is shown, not rethrown, so a caller sees only the False return.
            JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' 更新処理
    ''' </summary>
    ''' <param name="db">DBオブジェクト</param>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Data_Update(db As OdbcDbIf) As Boolean

        Dim sql As String = ""                                 'SQL文
        Dim Method_Name As String                              '関数名

        Data_Update = False
        Method_Name = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' Builds the same 20-character stamp as the overload above, from the current time.
        Dim dtime As DateTime = DateTime.Now
        gupdchk(0) = dtime.ToString("yyyy/MM/dd HH:mm:ss") & dtime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            'sql文設定
            sql = Sql_Update_Set_01()
            'Sql文実行
            If db.ExecuteSql5(sql, -1) = 0 Then
                ' Same zero-row check as the overload above. Here the caller owns the transaction,
                ' so the throw leads to the caller's rollback.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' gupdchk(1) takes the new stamp before the caller commits. 登録ボタン_Click puts the saved
            ' value back if a later step fails.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            ' Logs the error, then rethrows without touching the connection, which the caller
            ' still owns.
            Dim ErrorIP As String = System.Web.HttpContext.Current.Request.UserHostAddress      'ErrorIPAdd
            Dim ErrorBrowser As String = Request.Browser.Browser & Request.Browser.Version      'ErrorBrowser

            ' ログ出力
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ErrorIP, ErrorBrowser, guserid, "H0602画", Method_Name, ex.Source, ex.Message))

            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' sql文設定処理
    ''' </summary>
    ''' <returns>sql文</returns>
    ''' <remarks></remarks>
    Private Function Sql_Select_Set() As String

        Dim sql As String = ""                                 'SQL文

        'sql文設定
        sql = "select "
        ' Each column gets a tb1_ alias, and Gamen_Set reads the reader by those alias names, so a
        ' column added here needs the matching alias read there.
        sql = sql & " tb1.NENDO as tb1_NENDO"                               '年度
        sql = sql & ",tb1.TCD as tb1_TCD"                                   '都道府県ｺｰﾄﾞ
        sql = sql & ",tb1.HCD as tb1_HCD"                                   '保険者コード
        sql = sql & ",tb1.H0051 as tb1_H0051"                                   'NO.5-1
        sql = sql & ",tb1.H0052 as tb1_H0052"                                   'NO.5-2
        sql = sql & ",tb1.H0092 as tb1_H0092"                                   'NO.9-2
        sql = sql & ",tb1.H0102 as tb1_H0102"                                   'NO.10-2
        sql = sql & ",tb1.H0112 as tb1_H0112"                                   'NO.11-2
        sql = sql & ",tb1.H0192 as tb1_H0192"                                   'NO.19-2
        sql = sql & ",tb1.H0202 as tb1_H0202"                                   'NO.20-2
        sql = sql & ",tb1.H0212 as tb1_H0212"                                   'NO.21-2
        sql = sql & ",tb1.H0291 as tb1_H0291"                                   'NO.29-1
        sql = sql & ",tb1.H0292 as tb1_H0292"                                   'NO.29-2
        sql = sql & ",tb1.H0331 as tb1_H0331"                                   'NO.33-1
        sql = sql & ",tb1.H0332 as tb1_H0332"                                   'NO.33-2
        sql = sql & ",tb1.H0333 as tb1_H0333"                                   'NO.33-3
        sql = sql & ",tb1.H0334 as tb1_H0334"                                   'NO.33-4
        sql = sql & ",tb1.H0372 as tb1_H0372"                                   'NO.37-2
        sql = sql & ",tb1.H0382 as tb1_H0382"                                   'NO.38-2
        sql = sql & ",tb1.H0053 as tb1_H0053"                                   'NO.5-3
        sql = sql & ",tb1.H0061 as tb1_H0061"                                   'NO.6-1
        sql = sql & ",tb1.H0071 as tb1_H0071"                                   'NO.7-1
        sql = sql & ",tb1.H0073 as tb1_H0073"                                   'NO.7-3
        sql = sql & ",tb1.H0074 as tb1_H0074"                                   'NO.7-4
        ' The H0081 box is backed by the column H0081_A, both here and in Sql_Update_Set_01.
        sql = sql & ",tb1.H0081_A as tb1_H0081_A"                               'NO.8-1
        sql = sql & ",tb1.H0122 as tb1_H0122"                                   'NO.12-2
        sql = sql & ",tb1.H0134 as tb1_H0134"                                   'NO.13-4
        sql = sql & ",tb1.H0144 as tb1_H0144"                                   'NO.14-4
        sql = sql & ",tb1.H0154 as tb1_H0154"                                   'NO.15-4
        sql = sql & ",tb1.H0164 as tb1_H0164"                                   'NO.16-4
        sql = sql & ",tb1.H0174 as tb1_H0174"                                   'NO.17-4
        sql = sql & ",tb1.H0184 as tb1_H0184"                                   'NO.18-4
        sql = sql & ",tb1.H0222 as tb1_H0222"                                   'NO.22-2
        sql = sql & ",tb1.H0234 as tb1_H0234"                                   'NO.23-4
        sql = sql & ",tb1.H0244 as tb1_H0244"                                   'NO.24-4
        sql = sql & ",tb1.H0254 as tb1_H0254"                                   'NO.25-4
        sql = sql & ",tb1.H0264 as tb1_H0264"                                   'NO.26-4
        sql = sql & ",tb1.H0274 as tb1_H0274"                                   'NO.27-4
        sql = sql & ",tb1.H0284 as tb1_H0284"                                   'NO.28-4
        sql = sql & ",tb1.H0293 as tb1_H0293"                                   'NO.29-3
        sql = sql & ",tb1.H0301 as tb1_H0301"                                   'NO.30-1
        sql = sql & ",tb1.H0311 as tb1_H0311"                                   'NO.31-1
        sql = sql & ",tb1.H0313 as tb1_H0313"                                   'NO.31-3
        sql = sql & ",tb1.H0314 as tb1_H0314"                                   'NO.31-4
        sql = sql & ",tb1.H0321 as tb1_H0321"                                   'NO.32-1
        sql = sql & ",tb1.H0341 as tb1_H0341"                                   'NO.34-1
        sql = sql & ",tb1.H0342 as tb1_H0342"                                   'NO.34-2
        sql = sql & ",tb1.H0343 as tb1_H0343"                                   'NO.34-3
        sql = sql & ",tb1.H0344 as tb1_H0344"                                   'NO.34-4
        sql = sql & ",tb1.H0351 as tb1_H0351"                                   'NO.35-1
        sql = sql & ",tb1.H0352 as tb1_H0352"                                   'NO.35-2
        sql = sql & ",tb1.H0353 as tb1_H0353"                                   'NO.35-3
        sql = sql & ",tb1.H0354 as tb1_H0354"                                   'NO.35-4
        ' The stamp that Gamen_Set keeps in gupdchk(1) for the later UPDATE to match.
        sql = sql & ",tb1.UPDCHK as tb1_UPDCHK"                                'UPDCHK
        sql = sql & " from HENY072 as tb1"
        ' gﾈﾝﾄﾞ is joined in as a Date, so the quoted literal is VB's default date-to-string
        ' conversion. It has to compare equal to the stored NENDO, and the UPDATE and DELETE build
        ' it the same way.
        sql = sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sql = sql & "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql = sql & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' An insurer number outside 300 to 887 returns no row. The page then shows no data, and
        ' any save fails the zero-row check in Data_Update.
        sql = sql & " and  tb1.HCD between 300 and 887"
        sql = sql & ";"
        Sql_Select_Set = sql

    End Function
    ''' <summary>
    ''' 画面表示データセット処理
    ''' </summary>
    ''' <param name="Rd">データリーダー</param>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Every amount follows one pattern: DBNull becomes "0", and any other value gets group
        ' separators. For example, 1234567 shows as "1,234,567", and 0 shows as "0" because the
        ' last digit place in the pattern is 0.
        H0051.Text = "" & IIf(IsDBNull(Rd("tb1_H0051")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0051"))), "0")
        H0052.Text = "" & IIf(IsDBNull(Rd("tb1_H0052")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0052"))), "0")
        H0053.Text = "" & IIf(IsDBNull(Rd("tb1_H0053")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0053"))), "0")
        H0061.Text = "" & IIf(IsDBNull(Rd("tb1_H0061")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0061"))), "0")
        H0071.Text = "" & IIf(IsDBNull(Rd("tb1_H0071")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0071"))), "0")
        H0073.Text = "" & IIf(IsDBNull(Rd("tb1_H0073")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0073"))), "0")
        H0074.Text = "" & IIf(IsDBNull(Rd("tb1_H0074")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0074"))), "0")


        ' The column H0081_A feeds the H0081 box.
        H0081.Text = "" & IIf(IsDBNull(Rd("tb1_H0081_A")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0081_A"))), "0")

        H0092.Text = "" & IIf(IsDBNull(Rd("tb1_H0092")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0092"))), "0")
        H0372.Text = "" & IIf(IsDBNull(Rd("tb1_H0372")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0372"))), "0")

        H0102.Text = "" & IIf(IsDBNull(Rd("tb1_H0102")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0102"))), "0")

        H0112.Text = "" & IIf(IsDBNull(Rd("tb1_H0112")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0112"))), "0")

        H0122.Text = "" & IIf(IsDBNull(Rd("tb1_H0122")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0122"))), "0")
        H0134.Text = "" & IIf(IsDBNull(Rd("tb1_H0134")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0134"))), "0")
        H0144.Text = "" & IIf(IsDBNull(Rd("tb1_H0144")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0144"))), "0")

        H0154.Text = "" & IIf(IsDBNull(Rd("tb1_H0154")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0154"))), "0")
        H0164.Text = "" & IIf(IsDBNull(Rd("tb1_H0164")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0164"))), "0")
        H0174.Text = "" & IIf(IsDBNull(Rd("tb1_H0174")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0174"))), "0")
        H0184.Text = "" & IIf(IsDBNull(Rd("tb1_H0184")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0184"))), "0")

        H0192.Text = "" & IIf(IsDBNull(Rd("tb1_H0192")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0192"))), "0")
        H0382.Text = "" & IIf(IsDBNull(Rd("tb1_H0382")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0382"))), "0")

        H0202.Text = "" & IIf(IsDBNull(Rd("tb1_H0202")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0202"))), "0")


        H0212.Text = "" & IIf(IsDBNull(Rd("tb1_H0212")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0212"))), "0")
        H0222.Text = "" & IIf(IsDBNull(Rd("tb1_H0222")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0222"))), "0")
        H0234.Text = "" & IIf(IsDBNull(Rd("tb1_H0234")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0234"))), "0")
        H0244.Text = "" & IIf(IsDBNull(Rd("tb1_H0244")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0244"))), "0")

        H0254.Text = "" & IIf(IsDBNull(Rd("tb1_H0254")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0254"))), "0")
        H0264.Text = "" & IIf(IsDBNull(Rd("tb1_H0264")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0264"))), "0")
        H0274.Text = "" & IIf(IsDBNull(Rd("tb1_H0274")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0274"))), "0")
        H0284.Text = "" & IIf(IsDBNull(Rd("tb1_H0284")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0284"))), "0")

        H0291.Text = "" & IIf(IsDBNull(Rd("tb1_H0291")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0291"))), "0")
        H0292.Text = "" & IIf(IsDBNull(Rd("tb1_H0292")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0292"))), "0")
        H0293.Text = "" & IIf(IsDBNull(Rd("tb1_H0293")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0293"))), "0")
        H0301.Text = "" & IIf(IsDBNull(Rd("tb1_H0301")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0301"))), "0")


        H0311.Text = "" & IIf(IsDBNull(Rd("tb1_H0311")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0311"))), "0")
        H0313.Text = "" & IIf(IsDBNull(Rd("tb1_H0313")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0313"))), "0")
        H0314.Text = "" & IIf(IsDBNull(Rd("tb1_H0314")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0314"))), "0")
        H0321.Text = "" & IIf(IsDBNull(Rd("tb1_H0321")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0321"))), "0")

        H0331.Text = "" & IIf(IsDBNull(Rd("tb1_H0331")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0331"))), "0")
        H0332.Text = "" & IIf(IsDBNull(Rd("tb1_H0332")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0332"))), "0")
        H0333.Text = "" & IIf(IsDBNull(Rd("tb1_H0333")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0333"))), "0")
        H0334.Text = "" & IIf(IsDBNull(Rd("tb1_H0334")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0334"))), "0")

        H0341.Text = "" & IIf(IsDBNull(Rd("tb1_H0341")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0341"))), "0")
        H0342.Text = "" & IIf(IsDBNull(Rd("tb1_H0342")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0342"))), "0")
        H0343.Text = "" & IIf(IsDBNull(Rd("tb1_H0343")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0343"))), "0")
        H0344.Text = "" & IIf(IsDBNull(Rd("tb1_H0344")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0344"))), "0")

        H0351.Text = "" & IIf(IsDBNull(Rd("tb1_H0351")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0351"))), "0")
        H0352.Text = "" & IIf(IsDBNull(Rd("tb1_H0352")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0352"))), "0")
        H0353.Text = "" & IIf(IsDBNull(Rd("tb1_H0353")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0353"))), "0")
        H0354.Text = "" & IIf(IsDBNull(Rd("tb1_H0354")) = False, (String.Format("{0:###,###,###,##0}", Rd("tb1_H0354"))), "0")


        ' Clearing slot 0 means no new stamp is pending. Slot 1 now holds the row's stamp, which
        ' the next UPDATE must find unchanged.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        ' Storing the array in Session lets the next postback's Page_Load recover the stamp.
        Session("UpdChk") = gupdchk

        ' Always returns True. Failures reach the calling Data_Set overload as exceptions from the
        ' reader.
        Return True

    End Function
    ''' <summary>
    ''' 画面入力チェック処理
    ''' </summary>
    ''' <returns>True=正常、False=異常</returns>
    ''' <remarks></remarks>
    Private Function Gamen_Check() As Boolean


        ' errflg records that some box failed, and ctlObj keeps the first failing box so focus
        ' goes there. Later failures are still reset but do not move the focus.
        Dim errflg As Boolean
        Dim ctlObj As TextBox
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        ' The Number style allows group separators, so a box still showing "1,234,567" from
        ' Gamen_Set passes and is reformatted to the same text.
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        Gamen_Check = False
        errflg = False
        ctlObj = Nothing

        ' StrConv with vbNarrow turns full-width input such as "１２３" into "123" before the numeric
        ' test.
        H0051.Text = StrConv(H0051.Text, vbNarrow)
        If Not IsNumeric(H0051.Text) Then
            ' A non-numeric box is overwritten with 0, which the Integer converts to "0", so the
            ' entry is replaced before the user retries.
            H0051.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0051
            End If
        Else
            ' Reformatting rounds to a whole number, because the pattern has no decimal places:
            ' "12.6" shows as "13", and "-5" stays "-5".
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If

        H0052.Text = StrConv(H0052.Text, vbNarrow)
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If

        H0092.Text = StrConv(H0092.Text, vbNarrow)
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If
        H0372.Text = StrConv(H0372.Text, vbNarrow)
        If Not IsNumeric(H0372.Text) Then
            H0372.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0372
            End If
        Else
            H0372.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0372.Text))
        End If

        H0102.Text = StrConv(H0102.Text, vbNarrow)
        If Not IsNumeric(H0102.Text) Then
            H0102.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))
        End If

        H0112.Text = StrConv(H0112.Text, vbNarrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        H0192.Text = StrConv(H0192.Text, vbNarrow)
        If Not IsNumeric(H0192.Text) Then
            H0192.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0192
            End If
        Else
            H0192.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0192.Text))
        End If

        H0382.Text = StrConv(H0382.Text, vbNarrow)
        If Not IsNumeric(H0382.Text) Then
            H0382.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0382
            End If
        Else
            H0382.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0382.Text))
        End If

        H0202.Text = StrConv(H0202.Text, vbNarrow)
        If Not IsNumeric(H0202.Text) Then
            H0202.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0202
            End If
        Else
            H0202.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0202.Text))
        End If


        H0212.Text = StrConv(H0212.Text, vbNarrow)
        If Not IsNumeric(H0212.Text) Then
            H0212.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0212
            End If
        Else
            H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0212.Text))
        End If

        H0291.Text = StrConv(H0291.Text, vbNarrow)
        If Not IsNumeric(H0291.Text) Then
            H0291.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0291
            End If
        Else
            H0291.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0291.Text))
        End If

        H0292.Text = StrConv(H0292.Text, vbNarrow)
        If Not IsNumeric(H0292.Text) Then
            H0292.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0292
            End If
        Else
            H0292.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0292.Text))
        End If

        H0331.Text = StrConv(H0331.Text, vbNarrow)
        If Not IsNumeric(H0331.Text) Then
            H0331.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0331
            End If
        Else
            H0331.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0331.Text))
        End If

        H0332.Text = StrConv(H0332.Text, vbNarrow)
        If Not IsNumeric(H0332.Text) Then
            H0332.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0332
            End If
        Else
            H0332.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0332.Text))
        End If

        H0333.Text = StrConv(H0333.Text, vbNarrow)
        If Not IsNumeric(H0333.Text) Then
            H0333.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0333
            End If
        Else
            H0333.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0333.Text))
        End If

        H0334.Text = StrConv(H0334.Text, vbNarrow)
        If Not IsNumeric(H0334.Text) Then
            H0334.Text = 0
            If Not errflg Then
                errflg = True
                ctlObj = H0334
            End If
        Else
            H0334.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0334.Text))
        End If
        ' All sixteen boxes are checked before reporting, so every bad entry is zeroed in one
        ' pass. One alert is shown, focus goes to the first bad box, and the function returns
        ' False.
        If errflg Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ctlObj.Focus()
            Exit Function
        End If

        ' Reached only when every editable box parsed. The read-only boxes are not checked here.
        Gamen_Check = True

    End Function
    ''' <summary>
    ''' sql文設定処理
    ''' </summary>
    ''' <returns>sql文</returns>
    ''' <remarks></remarks>
    Private Function Sql_Update_Set_01() As String

        Dim sql As String                                      'SQL文


        'sql文設定
        sql = "UPDATE HENY072 SET "
        ' Decimal.Parse strips the display separators, e.g. "1,234,567" becomes 1234567, which is
        ' written unquoted as a numeric literal. The read-only boxes are parsed too, so their text
        ' has to stay in the form Gamen_Set wrote.
        sql = sql & " H0051 =  " & Decimal.Parse(H0051.Text).ToString
        sql = sql & ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        sql = sql & ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        sql = sql & ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        sql = sql & ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        sql = sql & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        sql = sql & ",H0074 =  " & Decimal.Parse(H0074.Text).ToString


        ' The H0081 box writes to the column H0081_A.
        sql = sql & ",H0081_A =  " & Decimal.Parse(H0081.Text).ToString

        sql = sql & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        sql = sql & ",H0372 =  " & Decimal.Parse(H0372.Text).ToString


        sql = sql & ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        sql = sql & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        sql = sql & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        sql = sql & ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        sql = sql & ",H0144 =  " & Decimal.Parse(H0144.Text).ToString

        sql = sql & ",H0154 =  " & Decimal.Parse(H0154.Text).ToString
        sql = sql & ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        sql = sql & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        sql = sql & ",H0184 =  " & Decimal.Parse(H0184.Text).ToString

        sql = sql & ",H0192 =  " & Decimal.Parse(H0192.Text).ToString
        sql = sql & ",H0382 =  " & Decimal.Parse(H0382.Text).ToString

        sql = sql & ",H0202 =  " & Decimal.Parse(H0202.Text).ToString


        sql = sql & ",H0212 =  " & Decimal.Parse(H0212.Text).ToString
        sql = sql & ",H0222 =  " & Decimal.Parse(H0222.Text).ToString
        sql = sql & ",H0234 =  " & Decimal.Parse(H0234.Text).ToString
        sql = sql & ",H0244 =  " & Decimal.Parse(H0244.Text).ToString

        sql = sql & ",H0254 =  " & Decimal.Parse(H0254.Text).ToString
        sql = sql & ",H0264 =  " & Decimal.Parse(H0264.Text).ToString
        sql = sql & ",H0274 =  " & Decimal.Parse(H0274.Text).ToString
        sql = sql & ",H0284 =  " & Decimal.Parse(H0284.Text).ToString

        sql = sql & ",H0291 =  " & Decimal.Parse(H0291.Text).ToString
        sql = sql & ",H0292 =  " & Decimal.Parse(H0292.Text).ToString
        sql = sql & ",H0293 =  " & Decimal.Parse(H0293.Text).ToString
        sql = sql & ",H0301 =  " & Decimal.Parse(H0301.Text).ToString


        sql = sql & ",H0311 =  " & Decimal.Parse(H0311.Text).ToString
        sql = sql & ",H0313 =  " & Decimal.Parse(H0313.Text).ToString
        sql = sql & ",H0314 =  " & Decimal.Parse(H0314.Text).ToString
        sql = sql & ",H0321 =  " & Decimal.Parse(H0321.Text).ToString

        sql = sql & ",H0331 =  " & Decimal.Parse(H0331.Text).ToString
        sql = sql & ",H0332 =  " & Decimal.Parse(H0332.Text).ToString
        sql = sql & ",H0333 =  " & Decimal.Parse(H0333.Text).ToString
        sql = sql & ",H0334 =  " & Decimal.Parse(H0334.Text).ToString

        sql = sql & ",H0341 =  " & Decimal.Parse(H0341.Text).ToString
        sql = sql & ",H0342 =  " & Decimal.Parse(H0342.Text).ToString
        sql = sql & ",H0343 =  " & Decimal.Parse(H0343.Text).ToString
        sql = sql & ",H0344 =  " & Decimal.Parse(H0344.Text).ToString

        sql = sql & ",H0351 =  " & Decimal.Parse(H0351.Text).ToString
        sql = sql & ",H0352 =  " & Decimal.Parse(H0352.Text).ToString
        sql = sql & ",H0353 =  " & Decimal.Parse(H0353.Text).ToString
        sql = sql & ",H0354 =  " & Decimal.Parse(H0354.Text).ToString

        ' Writes the new stamp from gupdchk(0), while the WHERE clause below requires the old one.
        sql = sql & ",UPDCHK = '" & gupdchk(0) & "'"                           'UPDCHK

        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sql = sql & "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql = sql & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        sql = sql & " and  HCD between 300 and 887"
        ' The old stamp from gupdchk(1) makes this an optimistic check. If another save changed
        ' UPDCHK after this page read it, no row matches and the caller throws.
        sql = sql & " AND UPDCHK = '" & gupdchk(1) & "'"
        sql = sql & ";"
        Sql_Update_Set_01 = sql

    End Function

    ''' <summary>
    ''' Saves the form in one transaction. Validation runs first, then the update, the ClsKousin
    ''' step and a re-read, and all of it is committed or rolled back together.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim cnDB As New OdbcDbIf

        ' Copies of the first three stamp slots, so a failure can put them back.
        Dim SaveUPDCHK(2) As String                                 'Updateチェック保存
        Dim Method_Name As String                                   '関数名

        Method_Name = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' Nothing touches the database when validation fails; Gamen_Check has already shown its
        ' alert.
        If Gamen_Check() Then
            SaveUPDCHK(0) = gupdchk(0)
            SaveUPDCHK(1) = gupdchk(1)
            SaveUPDCHK(2) = gupdchk(2)
            Try
                'db接続
                cnDB.Connect("kokuho")
                'トランザクション開始
                cnDB.BeginTransaction()
                '更新処理
                Call Data_Update(cnDB)

                ' ClsKousin receives the same connection, so its work joins the open transaction.
                Dim kousin As New ClsKousin(cnDB)

                kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

                ' Runs inside the transaction after the row holds the new amounts. A failure here
                ' rolls back the update as well.
                kousin.H0602更(0)
                ' Re-reads the row before commit, so the boxes, read-only ones included, show what
                ' the transaction wrote, and gupdchk(1) is reset to the stored UPDCHK. A failure
                ' throws, so the return value is not needed.
                Data_Set(cnDB)

                'コミットトランザクション
                cnDB.CommitTransaction()
                戻るボタン.OnClientClick = ""
                ' Clearing OnClientClick just above removes the leave-without-saving prompt and
                ' marks the page as saved for 戻るボタン_Click.
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                ' Puts back the stamps from before the attempt and empties slot 0, so a retry
                ' matches the row's UPDCHK, which the rollback leaves unchanged.
                gupdchk(0) = String.Empty
                gupdchk(1) = SaveUPDCHK(1)
                gupdchk(2) = SaveUPDCHK(2)
                Session("UpdChk") = gupdchk

                ' Undoes the update and whatever the ClsKousin step did in the same transaction.
                cnDB.RollbackTransaction()

                Dim ErrorIP As String = System.Web.HttpContext.Current.Request.UserHostAddress      'ErrorIPAdd
                Dim ErrorBrowser As String = Request.Browser.Browser & Request.Browser.Version      'ErrorBrowser

                ' ログ出力
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ErrorIP, ErrorBrowser, guserid, "H0602画", Method_Name, ex.Source, ex.Message))
                ' The user sees the exception text, e.g. the other-user message thrown by
                ' Data_Update.
                JMsgBox(Method_Name, ex.Message)
            Finally
                'db切断
                cnDB.Disconnect()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' 計算式表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' Opens one PDF per year: the four-digit year of gﾈﾝﾄﾞ completes the name
        ' PDF/H060200_yyyy.pdf.
        Window_Open("PDF/H060200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    ''' <summary>
    ''' 戻る
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' In view-only mode the page leaves at once. Redirect ends the request, so nothing below
        ' runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' 入力中の場合

        If 戻るボタン.OnClientClick = "" Then

            ' An empty OnClientClick means 登録ボタン_Click cleared the confirmation after the save
            ' was committed. OnClientClick is kept in ViewState across postbacks.
            Dim cls As New ClsHan

            ' Runs only when this page committed a save. The arguments are passed as shown, and
            ' 300 and 887 match the insurer range used in the queries.
            cls.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式６－２", "")
        Else
            Dim cnDB As New OdbcDbIf
            Dim sql As String
            sql = "Delete From HENY072 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' Cancel path: the row for this key is deleted only when the 変更有無表 lookup of FLG56
            ' returns 0; otherwise the row is kept.
            If cm.Refer2("変更有無表", "FLG56", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                cnDB.Connect("kokuho")
                Try
                    cnDB.ExecuteSql5(sql, -1)       'sql文実行
                Finally
                    cnDB.Disconnect()
                    cnDB.Dispose()
                End Try
            End If
            ' The cancel log is written whether or not a row was deleted.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式６－２（キャンセル）", "")
        End If

        ' Same fallback as the lock case: an empty gmenu returns to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub


    ''' <summary>
    ''' 別窓オープン
    ''' </summary>
    ''' <param name="pName">オープンするページ</param>
    ''' <param name="pTitle">タイトル</param>
    ''' <remarks>別窓をオープンする(main呼出時)</remarks>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim Key As New Random
        ' Next(99999) yields 0 to 99998, padded to five digits for the script key. Different keys
        ' let more than one window script register in a response, because a repeated type and key
        ' is ignored.
        Dim WinKey As Integer = Key.Next(99999)
        ' pName and pTitle go straight into single-quoted JavaScript, so neither may contain a
        ' single quote.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & WinKey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' メッセージ表示
    ''' </summary>
    ''' <param name="pMsg1">メッセージタイトル</param>
    ''' <param name="pMsg2">メッセージ詳細</param>
    ''' <remarks></remarks>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        ' Only pMsg2 is prepared for the single-quoted JavaScript string: backslashes are doubled,
        ' line breaks are removed, and both quote kinds are dropped, so "can't" shows as "cant".
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' The VB text "\n" reaches the browser as an escape that JavaScript reads as a newline
        ' between title and detail. The fixed key Mess1 means only the first alert registered in a
        ' response is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
