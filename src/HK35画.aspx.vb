' Shows one HENK032 row, chosen by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, in text boxes, lets the
' user correct the editable amounts, and writes every column back with a single UPDATE. The keys
' and flags come from the ClsCommon.Param_Struct held in Session("Param") and are copied into page
' fields on every request. Saving runs Gamen_Check first. Then Data_Update(db), ClsKousin.HK35更
' and Data_Set(db) run inside one transaction that commits only when all three succeed. The
' gupdchk array, shared through Session("UpdChk"), carries the UPDCHK value last read and the new
' stamp being written, so an update matches only a row that is unchanged since it was shown. The
' back button either calls ClsHan.HS画 after a save or may delete the row on cancel, and then it
' redirects to the menu.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports System.Data.Odbc

''' <summary>
''' A new page object is built for every request, so each field below starts empty and is filled
''' again by Page_Load on first display and on every postback alike.
''' </summary>
Public Class HK35画
    Inherits System.Web.UI.Page
    'ユーザーＩＤ
    Dim guserid As String
    '都道府県番号
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    '保険者番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    '年月
    Dim gﾈﾝｹﾞﾂ As Date
    '年度
    Dim gﾈﾝﾄﾞ As Date
    'div
    Dim gdiv As Integer
    'ﾒﾆｭｰ
    Dim gmenu As String
    '委員会区分
    Dim gikbn1, gikbn2, gikbn3 As Integer
    '審査区分
    Dim gskbn1, gskbn2, gskbn3 As String
    '更新チェック用
    Dim gchkkey As String
    ''' <summary>
    ''' Index 0 holds the stamp the current save writes to UPDCHK and is reset to "" after each
    ''' read; index 1 holds the UPDCHK value the UPDATE must find in the row; index 2 is only saved
    ''' and restored by 登録ボタン_Click. No other slot is read or written in this page, and Page_Load
    ''' replaces the array with the one stored in session when there is one.
    ''' </summary>
    Dim gupdchk(8) As String
    '共有クラス
    Dim cm As New ClsCommon
    'パラメータ
    Dim pm As New ClsCommon.Param_Struct

    ' ページがロードされたときに実行されます。
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' With no Param in session the user is sent to the login page with mode=timeout;
        ' Response.Redirect(url) ends the request there, so the code below never runs with an
        ' empty pm.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' pm holds the parameters for the whole request; 戻るボタン_Click reads pm.gLock from it
            ' again rather than from a copied field.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' These copies run on postbacks too, because the fields of the new page object would
        ' otherwise be empty when the button handlers build SQL and log lines from them.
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

        ' The key is the four-digit year of gﾈﾝﾄﾞ, then year and month of gﾈﾝｹﾞﾂ, then the
        ' prefecture number padded to 2 digits, the insurer number padded to 3, and gdiv padded to
        ' 2; for example TCD 5, HCD 12 and gdiv 1 add "05", "012" and "01", giving 17 characters
        ' in all.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        ' Restoring the array keeps the UPDCHK value read on first display available on the save
        ' postback; without it gupdchk(1) would be Nothing, which concatenates as an empty string
        ' and would make the UPDATE's UPDCHK test compare against ''.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' Everything in this block runs on first display only; the button's OnClientClick,
        ' ReadOnly flags and added attributes are kept in view state and survive later postbacks
        ' without being set again.
        If Not IsPostBack Then
            '戻るボタン
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' When pm.gLock is 1 the page is view-only: the register button is hidden and the back
            ' button loses its confirm prompt, and 戻るボタン_Click checks the same flag before
            ' anything else.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            ' NENDO carries the year date as text but stays hidden, and the boxes from H0151 on
            ' are shown but not typed into; Gamen_Check does not test them, while
            ' Sql_Update_Set_01 still writes back whatever Gamen_Set put in them.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0153.ReadOnly = True
            H0154.ReadOnly = True
            H0031.ReadOnly = True
            H0032.ReadOnly = True
            H0033.ReadOnly = True
            H0034.ReadOnly = True
            H0121.ReadOnly = True
            H0122.ReadOnly = True
            H0123.ReadOnly = True
            H0124.ReadOnly = True
            H0091.ReadOnly = True
            H0092.ReadOnly = True
            H0093.ReadOnly = True
            H0094.ReadOnly = True
            H0171.ReadOnly = True
            H0172.ReadOnly = True
            H0173.ReadOnly = True
            H0174.ReadOnly = True

            ' Selecting the whole text on focus lets a typed value replace the formatted amount,
            ' such as "1,234", rather than being inserted inside it.
            H0002.Attributes.Add("onfocus", "this.select();")
            H0003.Attributes.Add("onfocus", "this.select();")
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0004.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0153.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0114.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0124.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0094.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0104.Attributes.Add("onfocus", "this.select();")
            H0161.Attributes.Add("onfocus", "this.select();")
            H0162.Attributes.Add("onfocus", "this.select();")
            H0163.Attributes.Add("onfocus", "this.select();")
            H0164.Attributes.Add("onfocus", "this.select();")
            H0171.Attributes.Add("onfocus", "this.select();")
            H0172.Attributes.Add("onfocus", "this.select();")
            H0173.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0181.Attributes.Add("onfocus", "this.select();")
            H0182.Attributes.Add("onfocus", "this.select();")
            H0183.Attributes.Add("onfocus", "this.select();")
            H0184.Attributes.Add("onfocus", "this.select();")

            '画面項目へデータセット
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            ' The padded text is both displayed and used in the lookup condition, so prefecture 5
            ' is shown as "05" and the condition reads "TCD = 05"; insurer 12 likewise becomes
            ' "012".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            'データセット
            Data_Set()

            'テキストボックスフォーカスセット
            Dim wc, wc2 As Object
            ' The loop walks the page's top-level controls and only their direct children, so a
            ' text box nested any deeper is never considered; the variables are typed Object, so
            ' the member calls are resolved at run time.
            For Each wc In Me.Page.Controls
                For Each wc2 In wc.Controls
                    ' Only controls whose run-time type name is exactly TextBox match; a control
                    ' of a type derived from TextBox has a different name and is skipped.
                    If wc2.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If wc2.Visible = True And wc2.ReadOnly = False Then
                            wc2.Focus()
                            ' Exit For leaves only the inner loop, so the outer loop goes on and
                            ' each top-level container can call Focus on its own first visible
                            ' editable box; the last Focus call made decides which box the browser
                            ' focuses.
                            Exit For
                        End If
                    End If
                Next
            Next

        End If
    End Sub

    ' データセット
    Private Function Data_Set() As Boolean
        ' This overload opens and closes its own connection and serves the first display; the
        ' overload taking db is the one used inside the save transaction.
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False

        '画面項目へデータセット
        strSQL = Sql_Select_Set()
        Try
            ' The same "kokuho" connection name is used by every database call in the page.
            db.Connect("kokuho")
            dr = db.ExecuteSql2(strSQL, -1)
            ' Only the first row is read; when none matches, the boxes keep their initial markup
            ' text and gupdchk is left as it was loaded from session.
            If dr.HasRows = True Then
                dr.Read()
                Gamen_Set(dr)
            End If
            ' The connection is closed before the reader is disposed on the success path, while
            ' the catch path disposes the reader first.
            db.Disconnect()
            dr.Dispose()
            ' The result stays False, as set above, unless this line is reached, so any exception
            ' makes the method return False after the message box.
            Data_Set = True
        Catch ex As Exception
            ' dr is still Nothing when the query itself failed, which is why the dispose call is
            ' guarded.
            If dr IsNot Nothing Then dr.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    ' データセット（トランザクション）
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Runs on the caller's open connection and transaction and never connects or disconnects,
        ' so the rows it reads include the caller's uncommitted writes.
        Dim dr As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim res As Boolean = False
        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '画面項目へデータセット
        strSQL = Sql_Select_Set()
        Try
            dr = db.ExecuteSql2(strSQL, -1)
            If dr.HasRows = True Then
                dr.Read()
                ' Gamen_Set also resets gupdchk from the row, so after a save the token matches
                ' whatever UPDCHK the transaction left in the row.
                Gamen_Set(dr)
            End If
            dr.Dispose()

            res = True
        Catch ex As Exception
            'エラーログ出力
            Dim UserHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser + Request.Browser.Version
            ' The log line records the client address, browser name and version, user id, page
            ' name, method name, and the exception's source and message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK35画", strMethodName, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrowing, rather than returning False, is what sends 登録ボタン_Click into its catch
            ' block, where the whole transaction is rolled back.
            Throw ex
        End Try

        Return res
    End Function

    ' データ更新
    Private Function Data_Update() As Boolean
        Dim strSQL As String = ""
        Dim db As New OdbcDbIf
        Dim blnTran As Boolean = False
        Data_Update = False

        Dim wdatetime As Date
        wdatetime = DateTime.Now
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) followed by the three-digit
        ' millisecond value, cut to 20 characters. Only the first digit of the milliseconds
        ' survives: 7 ms gives "…:ss0", 700 ms "…:ss7", and 457 ms "…:ss4". The millisecond part
        ' always adds three digits, so Substring(0, 20) cannot run short.
        gupdchk(0) = wdatetime.ToString("yyyy/MM/dd HH:mm:ss") & wdatetime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        ' The new stamp in gupdchk(0) becomes the UPDCHK value set by Sql_Update_Set_01, while
        ' gupdchk(1) still holds the value the row must have now.
        Try
            db.Connect("kokuho")
            ' blnTran becomes True only after Connect succeeds, so a failed connection skips the
            ' rollback and disconnect in the catch block.
            blnTran = True

            db.BeginTransaction()

            strSQL = Sql_Update_Set_01()
            ' A result of zero raises the other-user message, which leads to rollback; this also
            ' happens when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ lies outside 300 to 887, because the WHERE clause then
            ' matches no row.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                'データが存在しない場合
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            db.CommitTransaction()
            db.Disconnect()
            ' Only after the commit does the new stamp become the expected value; it is stored in
            ' session so the next save from this page tests against it.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            ' When the connection was never opened there is nothing to roll back, so only the
            ' message box is shown.
            If blnTran Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function

    ' データ更新（トランザクション）
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim strSQL As String = ""
        Dim res As Boolean = False
        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim wdatetime As Date
        wdatetime = DateTime.Now
        ' The stamp is built the same way as in the overload without parameters, 20 characters
        ' ending in the first millisecond digit.
        gupdchk(0) = wdatetime.ToString("yyyy/MM/dd HH:mm:ss") & wdatetime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)


        Try
            strSQL = Sql_Update_Set_01()
            ' The same zero-row rule applies here, but the exception goes to the caller, which
            ' owns the transaction.
            If db.ExecuteSql5(strSQL, -1) = 0 Then
                'データが存在しない場合
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            ' gupdchk(1) and the session change here before the caller commits; if the caller
            ' later rolls back, 登録ボタン_Click puts the earlier values back.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            res = True
        Catch ex As Exception
            'エラーログ出力
            Dim UserHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK35画", strMethodName, ex.Source, ex.Message))
            ' The error is logged here as well as by the caller, so one failed save can produce
            ' two log lines.
            Throw ex
        End Try

        Return res

    End Function


    ' SELECT文設定
    Private Function Sql_Select_Set() As String

        ' Every column is aliased with the tb1_ prefix, and Gamen_Set reads the row by exactly
        ' those aliases, so a column added here needs a matching alias there.
        Sql_Select_Set = ""
        Sql_Select_Set = "select "
        Sql_Select_Set = Sql_Select_Set & " tb1.NENDO as tb1_NENDO"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0002 as tb1_H0002"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0003 as tb1_H0003"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0004 as tb1_H0004"
        Sql_Select_Set = Sql_Select_Set & ",tb1.TCD as tb1_TCD"
        Sql_Select_Set = Sql_Select_Set & ",tb1.HCD as tb1_HCD"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0011 as tb1_H0011"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0012 as tb1_H0012"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0013 as tb1_H0013"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0014 as tb1_H0014"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0021 as tb1_H0021"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0022 as tb1_H0022"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0023 as tb1_H0023"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0024 as tb1_H0024"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0041 as tb1_H0041"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0042 as tb1_H0042"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0043 as tb1_H0043"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0044 as tb1_H0044"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0111 as tb1_H0111"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0112 as tb1_H0112"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0113 as tb1_H0113"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0114 as tb1_H0114"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0131 as tb1_H0131"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0132 as tb1_H0132"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0133 as tb1_H0133"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0134 as tb1_H0134"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0081 as tb1_H0081"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0082 as tb1_H0082"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0083 as tb1_H0083"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0084 as tb1_H0084"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0101 as tb1_H0101"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0102 as tb1_H0102"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0103 as tb1_H0103"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0104 as tb1_H0104"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0151 as tb1_H0151"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0152 as tb1_H0152"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0153 as tb1_H0153"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0154 as tb1_H0154"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0031 as tb1_H0031"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0032 as tb1_H0032"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0033 as tb1_H0033"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0034 as tb1_H0034"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0121 as tb1_H0121"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0122 as tb1_H0122"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0123 as tb1_H0123"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0124 as tb1_H0124"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0091 as tb1_H0091"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0092 as tb1_H0092"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0093 as tb1_H0093"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0094 as tb1_H0094"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0161 as tb1_H0161"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0162 as tb1_H0162"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0163 as tb1_H0163"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0164 as tb1_H0164"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0171 as tb1_H0171"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0172 as tb1_H0172"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0173 as tb1_H0173"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0174 as tb1_H0174"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0181 as tb1_H0181"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0182 as tb1_H0182"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0183 as tb1_H0183"
        Sql_Select_Set = Sql_Select_Set & ",tb1.H0184 as tb1_H0184"
        ' UPDCHK is read together with the data so that Gamen_Set can store the value the next
        ' UPDATE must match.
        Sql_Select_Set = Sql_Select_Set & ",tb1.UPDCHK as tb1_UPDCHK"

        Sql_Select_Set = Sql_Select_Set & " from HENK032 as tb1"
        ' gﾈﾝﾄﾞ is turned into text by VB's Date-to-String conversion, which writes the short date
        ' of the current culture and adds the time only when it is not midnight.
        Sql_Select_Set = Sql_Select_Set & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql_Select_Set = Sql_Select_Set & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Sql_Select_Set = Sql_Select_Set & " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' Rows whose HCD falls outside 300 to 887 are never read, so for such an insurer number
        ' the boxes stay at their initial text.
        Sql_Select_Set = Sql_Select_Set & " and  tb1.HCD between 300 and 887"
        Sql_Select_Set = Sql_Select_Set & ";"
    End Function

    ' データセット編集
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean


        ' Text columns are copied as stored, and a null becomes an empty box; IIf evaluates both
        ' arms before it picks one.
        H0002.Text = IIf(IsDBNull(Rd("tb1_H0002")) = False, Rd("tb1_H0002"), "")
        H0003.Text = IIf(IsDBNull(Rd("tb1_H0003")) = False, Rd("tb1_H0003"), "")
        H0004.Text = IIf(IsDBNull(Rd("tb1_H0004")) = False, Rd("tb1_H0004"), "")
        H0151.Text = IIf(IsDBNull(Rd("tb1_H0151")) = False, Rd("tb1_H0151"), "")
        H0152.Text = IIf(IsDBNull(Rd("tb1_H0152")) = False, Rd("tb1_H0152"), "")
        H0153.Text = IIf(IsDBNull(Rd("tb1_H0153")) = False, Rd("tb1_H0153"), "")
        H0154.Text = IIf(IsDBNull(Rd("tb1_H0154")) = False, Rd("tb1_H0154"), "")

        ' Amounts are shown rounded to whole numbers with thousands separators, so 1234567.6
        ' displays as "1,234,568", and a null displays as "0".
        H0011.Text = IIf(IsDBNull(Rd("tb1_H0011")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(IsDBNull(Rd("tb1_H0012")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(IsDBNull(Rd("tb1_H0013")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0014.Text = IIf(IsDBNull(Rd("tb1_H0014")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")
        H0021.Text = IIf(IsDBNull(Rd("tb1_H0021")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(IsDBNull(Rd("tb1_H0022")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(IsDBNull(Rd("tb1_H0023")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0024.Text = IIf(IsDBNull(Rd("tb1_H0024")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0024")), "0")
        H0031.Text = IIf(IsDBNull(Rd("tb1_H0031")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(IsDBNull(Rd("tb1_H0032")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(IsDBNull(Rd("tb1_H0033")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0034.Text = IIf(IsDBNull(Rd("tb1_H0034")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0034")), "0")
        H0041.Text = IIf(IsDBNull(Rd("tb1_H0041")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(IsDBNull(Rd("tb1_H0042")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(IsDBNull(Rd("tb1_H0043")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0044.Text = IIf(IsDBNull(Rd("tb1_H0044")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")
        H0111.Text = IIf(IsDBNull(Rd("tb1_H0111")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(IsDBNull(Rd("tb1_H0112")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(IsDBNull(Rd("tb1_H0113")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0114.Text = IIf(IsDBNull(Rd("tb1_H0114")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0114")), "0")
        H0121.Text = IIf(IsDBNull(Rd("tb1_H0121")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd("tb1_H0122")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(IsDBNull(Rd("tb1_H0123")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0124.Text = IIf(IsDBNull(Rd("tb1_H0124")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0124")), "0")
        H0131.Text = IIf(IsDBNull(Rd("tb1_H0131")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd("tb1_H0132")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(IsDBNull(Rd("tb1_H0133")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0134.Text = IIf(IsDBNull(Rd("tb1_H0134")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")
        H0081.Text = IIf(IsDBNull(Rd("tb1_H0081")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(IsDBNull(Rd("tb1_H0082")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(IsDBNull(Rd("tb1_H0083")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0084.Text = IIf(IsDBNull(Rd("tb1_H0084")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")), "0")
        H0091.Text = IIf(IsDBNull(Rd("tb1_H0091")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(IsDBNull(Rd("tb1_H0092")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0093.Text = IIf(IsDBNull(Rd("tb1_H0093")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0")
        H0094.Text = IIf(IsDBNull(Rd("tb1_H0094")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0")
        H0101.Text = IIf(IsDBNull(Rd("tb1_H0101")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")), "0")
        H0102.Text = IIf(IsDBNull(Rd("tb1_H0102")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0103.Text = IIf(IsDBNull(Rd("tb1_H0103")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0103")), "0")
        H0104.Text = IIf(IsDBNull(Rd("tb1_H0104")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0104")), "0")
        H0161.Text = IIf(IsDBNull(Rd("tb1_H0161")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0161")), "0")
        H0162.Text = IIf(IsDBNull(Rd("tb1_H0162")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0162")), "0")
        H0163.Text = IIf(IsDBNull(Rd("tb1_H0163")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0163")), "0")
        H0164.Text = IIf(IsDBNull(Rd("tb1_H0164")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0164")), "0")
        H0171.Text = IIf(IsDBNull(Rd("tb1_H0171")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd("tb1_H0172")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0")
        H0173.Text = IIf(IsDBNull(Rd("tb1_H0173")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")), "0")
        H0174.Text = IIf(IsDBNull(Rd("tb1_H0174")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0")
        H0181.Text = IIf(IsDBNull(Rd("tb1_H0181")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0181")), "0")
        H0182.Text = IIf(IsDBNull(Rd("tb1_H0182")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0182")), "0")
        H0183.Text = IIf(IsDBNull(Rd("tb1_H0183")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0183")), "0")
        H0184.Text = IIf(IsDBNull(Rd("tb1_H0184")) = False, String.Format("{0:###,###,###,##0}", Rd("tb1_H0184")), "0")

        ' Text001 gets only the result of cm.GetWareki, without the "年度" suffix that Page_Load
        ' adds to 年度.
        Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd"))
        ' After each read, no stamp is pending and the expected token is the row's current UPDCHK;
        ' Page_Load restores this array on postback so the save can use it.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Return True
    End Function

    ' 入力項目のチェック
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        ' The function returns True unless a box fails; the failure path below returns False
        ' explicitly.
        Gamen_Check = True

        'エラーポジションセット
        Dim blnerr As Boolean = False
        ' txterr keeps only the first box that fails, in checking order, so the focus goes there
        ' even when later boxes also fail.
        Dim txterr As TextBox = Nothing

        ' Only H0002 and H0003 pass through cm.StrCut with their own MaxLength; H0004 is written
        ' to SQL as typed.
        H0002.Text = cm.StrCut(H0002.Text, H0002.MaxLength)
        H0003.Text = cm.StrCut(H0003.Text, H0003.MaxLength)

        ' Wide characters are narrowed before the test, so "１，２３４" becomes "1,234" and is
        ' accepted.
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0011.Text) Then
            ' A failed box is reset to 0, shown as "0", and checking continues, so every bad entry
            ' on the page is reset in one pass.
            H0011.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0011
            End If
        Else
            ' Reformatting rounds to a whole number, so "12.6" becomes "13" and "1234" becomes
            ' "1,234"; Sql_Update_Set_01 later parses this text back.
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If

        H0013.Text = StrConv(H0013.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0013.Text) Then
            H0013.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0013
            End If
        Else
            H0013.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0013.Text))
        End If

        H0014.Text = StrConv(H0014.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0014.Text) Then
            H0014.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0014
            End If
        Else
            H0014.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0014.Text))
        End If

        H0021.Text = StrConv(H0021.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0021.Text) Then
            H0021.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0021
            End If
        Else
            H0021.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0021.Text))
        End If

        H0022.Text = StrConv(H0022.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0022.Text) Then
            H0022.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0022
            End If
        Else
            H0022.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0022.Text))
        End If

        H0023.Text = StrConv(H0023.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0023.Text) Then
            H0023.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0023
            End If
        Else
            H0023.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0023.Text))
        End If

        H0024.Text = StrConv(H0024.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0024.Text) Then
            H0024.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0024
            End If
        Else
            H0024.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0024.Text))
        End If

        H0041.Text = StrConv(H0041.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0041.Text) Then
            H0041.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0041
            End If
        Else
            H0041.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0041.Text))
        End If

        H0042.Text = StrConv(H0042.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0042.Text) Then
            H0042.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0042
            End If
        Else
            H0042.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0042.Text))
        End If

        H0043.Text = StrConv(H0043.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0043.Text) Then
            H0043.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0043
            End If
        Else
            H0043.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0043.Text))
        End If

        H0044.Text = StrConv(H0044.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0044.Text) Then
            H0044.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0044
            End If
        Else
            H0044.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0044.Text))
        End If

        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If

        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If

        H0113.Text = StrConv(H0113.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0113.Text) Then
            H0113.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0113
            End If
        Else
            H0113.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0113.Text))
        End If

        H0114.Text = StrConv(H0114.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0114.Text) Then
            H0114.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0114
            End If
        Else
            H0114.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0114.Text))
        End If

        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0131
            End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If

        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0132
            End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If

        H0133.Text = StrConv(H0133.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0133.Text) Then
            H0133.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0133
            End If
        Else
            H0133.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0133.Text))
        End If

        H0134.Text = StrConv(H0134.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0134.Text) Then
            H0134.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0134
            End If
        Else
            H0134.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0134.Text))
        End If

        H0081.Text = StrConv(H0081.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0081.Text) Then
            H0081.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0081
            End If
        Else
            H0081.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0081.Text))
        End If

        H0082.Text = StrConv(H0082.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0082.Text) Then
            H0082.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0082
            End If
        Else
            H0082.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0082.Text))
        End If

        H0083.Text = StrConv(H0083.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0083.Text) Then
            H0083.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0083
            End If
        Else
            H0083.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0083.Text))
        End If

        H0084.Text = StrConv(H0084.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0084.Text) Then
            H0084.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0084
            End If
        Else
            H0084.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0084.Text))
        End If

        H0101.Text = StrConv(H0101.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0101.Text) Then
            H0101.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0101
            End If
        Else
            H0101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0101.Text))
        End If

        H0102.Text = StrConv(H0102.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0102.Text) Then
            H0102.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))
        End If

        H0103.Text = StrConv(H0103.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0103.Text) Then
            H0103.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0103
            End If
        Else
            H0103.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0103.Text))
        End If

        H0104.Text = StrConv(H0104.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0104.Text) Then
            H0104.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0104
            End If
        Else
            H0104.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0104.Text))
        End If

        H0161.Text = StrConv(H0161.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0161.Text) Then
            H0161.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0161
            End If
        Else
            H0161.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0161.Text))
        End If

        H0162.Text = StrConv(H0162.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0162.Text) Then
            H0162.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0162
            End If
        Else
            H0162.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0162.Text))
        End If

        H0163.Text = StrConv(H0163.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0163.Text) Then
            H0163.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0163
            End If
        Else
            H0163.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0163.Text))
        End If

        H0164.Text = StrConv(H0164.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0164.Text) Then
            H0164.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0164
            End If
        Else
            H0164.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0164.Text))
        End If

        H0181.Text = StrConv(H0181.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0181.Text) Then
            H0181.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0181
            End If
        Else
            H0181.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0181.Text))
        End If

        H0182.Text = StrConv(H0182.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0182.Text) Then
            H0182.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0182
            End If
        Else
            H0182.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0182.Text))
        End If

        H0183.Text = StrConv(H0183.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0183.Text) Then
            H0183.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0183
            End If
        Else
            H0183.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0183.Text))
        End If

        H0184.Text = StrConv(H0184.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0184.Text) Then
            H0184.Text = 0
            If blnerr = False Then
                blnerr = True
                txterr = H0184
            End If
        Else
            H0184.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0184.Text))
        End If

        ' One message covers all failures; the focus goes to the first failing box, and
        ' 登録ボタン_Click stops before touching the database.
        If blnerr = True Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            txterr.Focus()
            Return False
        End If

    End Function

    'UPDATE文設定
    Private Function Sql_Update_Set_01() As String
        ' The UPDATE sets every column of the row from the boxes, read-only ones included, so a
        ' column missing here keeps its stored value.
        Dim strSQL As String = "UPDATE HENK032 SET "

        strSQL = strSQL & " H0002 = '" & cm.SanitizeSQL(H0002.Text) & "'"
        strSQL = strSQL & ",H0003 = '" & cm.SanitizeSQL(H0003.Text) & "'"
        ' An empty H0004 is stored as SQL null rather than as an empty string.
        strSQL += ",H0004 = " & IIf(H0004.Text = "", "null", "'" & cm.SanitizeSQL(H0004.Text) & "'")
        strSQL = strSQL & ",H0151 = '" & cm.SanitizeSQL(H0151.Text) & "'"
        strSQL = strSQL & ",H0152 = '" & cm.SanitizeSQL(H0152.Text) & "'"
        strSQL = strSQL & ",H0153 = '" & cm.SanitizeSQL(H0153.Text) & "'"
        strSQL = strSQL & ",H0154 = '" & cm.SanitizeSQL(H0154.Text) & "'"

        ' Decimal.Parse accepts the thousands separators that Gamen_Check and Gamen_Set put back,
        ' so "1,234" is written as 1234; every numeric box must hold parseable text by the time
        ' this runs.
        strSQL = strSQL & ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        strSQL = strSQL & ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        strSQL = strSQL & ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        strSQL = strSQL & ",H0014 =  " & Decimal.Parse(H0014.Text).ToString
        strSQL = strSQL & ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        strSQL = strSQL & ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        strSQL = strSQL & ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        strSQL = strSQL & ",H0024 =  " & Decimal.Parse(H0024.Text).ToString
        strSQL = strSQL & ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        strSQL = strSQL & ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        strSQL = strSQL & ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        strSQL = strSQL & ",H0034 =  " & Decimal.Parse(H0034.Text).ToString
        strSQL = strSQL & ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        strSQL = strSQL & ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        strSQL = strSQL & ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        strSQL = strSQL & ",H0044 =  " & Decimal.Parse(H0044.Text).ToString
        strSQL = strSQL & ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        strSQL = strSQL & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        strSQL = strSQL & ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        strSQL = strSQL & ",H0114 =  " & Decimal.Parse(H0114.Text).ToString
        strSQL = strSQL & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        strSQL = strSQL & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        strSQL = strSQL & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        strSQL = strSQL & ",H0124 =  " & Decimal.Parse(H0124.Text).ToString
        strSQL = strSQL & ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        strSQL = strSQL & ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        strSQL = strSQL & ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        strSQL = strSQL & ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        strSQL = strSQL & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        strSQL = strSQL & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        strSQL = strSQL & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        strSQL = strSQL & ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        strSQL = strSQL & ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        strSQL = strSQL & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        strSQL = strSQL & ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        strSQL = strSQL & ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        strSQL = strSQL & ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        strSQL = strSQL & ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        strSQL = strSQL & ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        strSQL = strSQL & ",H0104 =  " & Decimal.Parse(H0104.Text).ToString
        strSQL = strSQL & ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        strSQL = strSQL & ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        strSQL = strSQL & ",H0163 =  " & Decimal.Parse(H0163.Text).ToString
        strSQL = strSQL & ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        strSQL = strSQL & ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        strSQL = strSQL & ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        strSQL = strSQL & ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        strSQL = strSQL & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        strSQL = strSQL & ",H0181 =  " & Decimal.Parse(H0181.Text).ToString
        strSQL = strSQL & ",H0182 =  " & Decimal.Parse(H0182.Text).ToString
        strSQL = strSQL & ",H0183 =  " & Decimal.Parse(H0183.Text).ToString
        strSQL = strSQL & ",H0184 =  " & Decimal.Parse(H0184.Text).ToString

        ' The new stamp is written in the same statement that tests the old one, so a second save
        ' holding the same old token matches no row.
        strSQL = strSQL & ",UPDCHK = '" & gupdchk(0) & "'"

        strSQL = strSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' "
        strSQL = strSQL & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        strSQL = strSQL & " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        strSQL = strSQL & " and  HCD between 300 and 887"
        ' This condition makes the update succeed only when UPDCHK still equals the value read
        ' earlier; otherwise the caller sees zero rows and raises the other-user message.
        strSQL = strSQL & " AND UPDCHK = '" & gupdchk(1) & "'"
        strSQL = strSQL & ";"

        Return strSQL

    End Function

    ''' <summary>
    ''' Order matters here: input check, then update, ClsKousin.HK35更(0), a re-read and the commit,
    ''' all on one connection and transaction.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim db As New OdbcDbIf
        'エラー時に戻すための変数にセット
        Dim strupdchk(2) As String
        ' The snapshot starts empty so that the catch block has defined values even if it runs
        ' early.
        strupdchk(0) = String.Empty
        strupdchk(1) = String.Empty
        strupdchk(2) = String.Empty

        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Invalid input stops the handler before any connection is opened; Gamen_Check has already
        ' reset the bad boxes and queued its message.
        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' These are the token values from before the save; Data_Update(db) and Data_Set(db) change
        ' gupdchk while running, so the catch block needs them to undo that.
        strupdchk(0) = gupdchk(0)
        strupdchk(1) = gupdchk(1)
        strupdchk(2) = gupdchk(2)

        Try
            db.Connect("kokuho")
            db.BeginTransaction()

            ' The result is not checked, because a failure arrives as an exception that the catch
            ' block handles.
            Data_Update(db)

            ' ClsKousin is created on the same db, so its work joins this transaction and is
            ' rolled back along with the UPDATE.
            Dim ClsKousin As ClsKousin = New ClsKousin(db)
            ClsKousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            ClsKousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ClsKousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ClsKousin.HK35更(0)

            'データの再セット
            Data_Set(db)

            ' Only after the commit does the back button lose its prompt, which 戻るボタン_Click reads
            ' as proof of a completed save.
            db.CommitTransaction()
            '戻るボタンのアラートメッセージを消す
            戻るボタン.OnClientClick = ""

            ' The success message is queued under the same script key as error messages, so at
            ' most one of them appears.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            'エラー時にグローバル変数を戻す
            gupdchk(0) = String.Empty
            ' The rollback puts the row's UPDCHK back to its old value, so the token must return
            ' to the old value too, or the next save would compare against a stamp that was never
            ' committed.
            gupdchk(1) = strupdchk(1)
            gupdchk(2) = strupdchk(2)
            Session("UpdChk") = gupdchk
            ' Rolling back undoes the UPDATE and whatever ClsKousin did on this connection.
            db.RollbackTransaction()

            'エラーログ出力
            Dim UserHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK35画", strMethodName, ex.Source, ex.Message))

            JMsgBox(strMethodName, ex.Message)
        Finally
            ' The connection is closed on both paths, including after a rollback.
            db.Disconnect()
        End Try
    End Sub
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The file name carries the four-digit year of gﾈﾝﾄﾞ, so each year needs its own PDF file
        ' under PDF/.
        Window_Open("PDF/HK30500_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        Dim sql As String = ""
        Dim ClsHan As ClsHan

        'ロックしているのか？
        If pm.gLock = 1 Then
            'ロックしているのなら
            If gmenu = "" Then
                ' Response.Redirect ends the request, so a locked page never reaches the
                ' save-or-cancel branch below.
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        '戻るボタンのアラートが消えている＝更新後なら
        If 戻るボタン.OnClientClick = "" Then
            ' An empty OnClientClick here means a save was committed in this page, since only the
            ' commit path and the lock case clear it, and the lock case has already left.
            ClsHan = New ClsHan
            ' The two zeros and the 300 and 887 range are passed as they stand to ClsHan.HS画.
            ClsHan.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－５", "")
        Else
            Dim db As New OdbcDbIf
            ' This delete matches on NENDO, TCD and HCD only, without the 300 to 887 range used by
            ' the select and the update.
            sql = "Delete From HENK032 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            '届出状況リスト(変更有無)がゼロならＨＥＮＫＯ32削除
            If cm.Refer2("変更有無表", "FLG33", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' The row is removed only when cm.Refer2 returns 0 for FLG33; otherwise the
                ' unsaved row is left in place.
                db.Connect("kokuho")
                Try
                    ' Try and Finally make sure the connection is closed and disposed even when
                    ' the delete fails, and the exception still leaves this handler.
                    db.ExecuteSql5(sql, -1)
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If

            ' The cancel entry is logged whether or not the delete ran.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－５（キャンセル）", "")
        End If

        ' An empty gmenu falls back to HMENU1.aspx; otherwise the stored menu path is used as
        ' given.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

#Region "関数"
    ' *********************************************************************************
    '関数名 : Window_Open()
    '機能 : 指定された名前で新しいウィンドウを開く
    '
    '返り値 : なし
    ' *********************************************************************************
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        ' A random number between 0 and 99998 is padded to five digits, so 42 gives the key
        ' "Key00042".
        Dim rndInt As Integer
        Dim rndObj As System.Random = New System.Random()
        rndInt = rndObj.Next(99999)

        ' Startup scripts with the same type and key are registered only once, so the random key
        ' lets more than one window script be queued in a single response.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & rndInt.ToString("00000"),
        "<script type='text/javascript'>" _
            & "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0" _
        & ",resizable=yes,width=900,height=750')" _
        & "</script>")

    End Sub
    ' *********************************************************************************
    '関数名 : JMsgBox()
    '機能 : JavaScriptアラートを表示する
    '
    '返り値 : なし
    ' *********************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        'スクリプトで特別な意味のある文字
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first alert queued in a response is shown.
        ' Backslashes in pMsg2 are doubled before it is placed inside the single-quoted script
        ' string, and line breaks and both quote characters are removed. The "\n" between the two
        ' parts is a script escape that puts them on separate lines of the alert.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub
#End Region

End Class
