Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.Odbc


''' <summary>
''' Shows one row of table HENY08011A for the year, prefecture and insurer held in the session
''' parameter struct, lets the user save it back, and handles leaving the page. Page_Load copies the
''' session struct into the g-fields, sets up the controls on the first request and calls Data_Set,
''' which builds its select through Sql_Select_Set and fills the controls through Gamen_Set. The
''' register button runs Data_Update, the ClsKousin steps and a reread through Data_Set on one
''' connection and one transaction, so they commit or roll back together. Optimistic locking relies
''' on gupdchk: slot 1 holds the UPDCHK value last read, slot 0 the new stamp the update writes, and
''' the array travels between postbacks in Session("UpdChk").
''' </summary>
Public Class H0701Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' User id from the session struct, written into every error log line.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer ' 作成する都道府県の設定
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer ' 作成する保険者の設定
    Private gﾈﾝｹﾞﾂ As Date ' 年月の設定
    Private gﾈﾝﾄﾞ As Date ' 年度の設定
    Private gdiv As Integer   'データ削除用. 3rd要件 PG作成
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    ''' <summary>
    ''' Built in Page_Load from the four-digit year of gﾈﾝﾄﾞ, the six-digit year-month of gﾈﾝｹﾞﾂ, a
    ''' two-digit prefecture, a three-digit insurer and a two-digit gdiv; for example prefecture 7,
    ''' insurer 45 and gdiv 3 contribute "07", "045" and "03".
    ''' </summary>
    Private gchkkey As String
    ''' <summary>
    ''' Nine slots, of which this page uses 0 to 2: slot 0 is the stamp the next UPDATE writes, slot
    ''' 1 the UPDCHK value the row must still hold, slot 2 a copy kept after a shared-connection
    ''' update. It is replaced by the session copy on each request where one exists.
    ''' </summary>
    Private gupdchk(8) As String
    '20180227 Start
    ' 共通クラス変数宣言
    Dim cm As New ClsCommon

    ' セッション変数用構造体生成
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Runs on every request; setup of controls and loading from the database happen only on the
    ''' first request, and postbacks rely on view state.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' セッションの確認
        If Session("Param") Is Nothing Then
            ' Without the parameter struct the page cannot know which row to show, so the user is
            ' sent to login; Response.Redirect with one argument ends the request here.
            Response.Redirect("../KLKYO/login.aspx" & "?mode=timeout")
        Else
            ' The struct is copied into local fields below so the rest of the page reads plain
            ' fields.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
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
        ' Concatenates fixed-width parts, so the key length stays constant as long as each number
        ' fits its width.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        '20180227 End
        If Session("UpdChk") IsNot Nothing Then
            ' Fields are rebuilt on every request, so the UPDCHK value read when the page was
            ' first shown survives only through this session copy.
            gupdchk = CType(Session("UpdChk"), String())
        End If
        ' First request only; on postbacks the texts, read-only flags and OnClientClick come back
        ' from view state.
        If Not IsPostBack Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' A locked row is view-only: the register button is hidden and the back button loses
            ' its confirm, so leaving goes straight to the menu.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If


            ' Holds the year as text but is never shown.
            NENDO.ReadOnly = True
            NENDO.Visible = False

            ' Every grid cell (rows 01 to 09, columns 0, 1, 2, 3, 6 and 7) is read-only; ASP.NET
            ' ignores posted values for read-only text boxes, so what Sql_Update_Set_01 saves is
            ' what Gamen_Set put in.
            H204001.ReadOnly = True
            H204101.ReadOnly = True
            H204201.ReadOnly = True
            H204301.ReadOnly = True
            H204601.ReadOnly = True
            H204701.ReadOnly = True
            H204002.ReadOnly = True
            H204102.ReadOnly = True
            H204202.ReadOnly = True
            H204302.ReadOnly = True
            H204602.ReadOnly = True
            H204702.ReadOnly = True
            H204003.ReadOnly = True
            H204103.ReadOnly = True
            H204203.ReadOnly = True
            H204303.ReadOnly = True
            H204603.ReadOnly = True
            H204703.ReadOnly = True
            H204004.ReadOnly = True
            H204104.ReadOnly = True
            H204204.ReadOnly = True
            H204304.ReadOnly = True
            H204604.ReadOnly = True
            H204704.ReadOnly = True
            H204005.ReadOnly = True
            H204105.ReadOnly = True
            H204205.ReadOnly = True
            H204305.ReadOnly = True
            H204605.ReadOnly = True
            H204705.ReadOnly = True
            H204006.ReadOnly = True
            H204106.ReadOnly = True
            H204206.ReadOnly = True
            H204306.ReadOnly = True
            H204606.ReadOnly = True
            H204706.ReadOnly = True
            H204007.ReadOnly = True
            H204107.ReadOnly = True
            H204207.ReadOnly = True
            H204307.ReadOnly = True
            H204607.ReadOnly = True
            H204707.ReadOnly = True
            H204008.ReadOnly = True
            H204108.ReadOnly = True
            H204208.ReadOnly = True
            H204308.ReadOnly = True
            H204608.ReadOnly = True
            H204708.ReadOnly = True
            H204009.ReadOnly = True
            H204109.ReadOnly = True
            H204209.ReadOnly = True
            H204309.ReadOnly = True
            H204609.ReadOnly = True
            H204709.ReadOnly = True

            ' The three H217x amounts are read-only like the grid.
            H2171.ReadOnly = True
            H2173.ReadOnly = True
            H2177.ReadOnly = True

            ' H2181 and H2183 are hidden, and neither Gamen_Set nor the UPDATE touches them.
            H2181.ReadOnly = True
            H2181.Visible = False
            H2183.ReadOnly = True
            H2183.Visible = False

            'テキストエリアをクリックで全選択
            NENDO.Attributes.Add("onfocus", "this.select();")

            ' Selecting the whole text on focus lets a later typed value replace it instead of
            ' being inserted.
            H204001.Attributes.Add("onfocus", "this.select();")
            H204101.Attributes.Add("onfocus", "this.select();")
            H204201.Attributes.Add("onfocus", "this.select();")
            H204301.Attributes.Add("onfocus", "this.select();")
            H204601.Attributes.Add("onfocus", "this.select();")
            H204701.Attributes.Add("onfocus", "this.select();")
            H204002.Attributes.Add("onfocus", "this.select();")
            H204102.Attributes.Add("onfocus", "this.select();")
            H204202.Attributes.Add("onfocus", "this.select();")
            H204302.Attributes.Add("onfocus", "this.select();")
            H204602.Attributes.Add("onfocus", "this.select();")
            H204702.Attributes.Add("onfocus", "this.select();")
            H204003.Attributes.Add("onfocus", "this.select();")
            H204103.Attributes.Add("onfocus", "this.select();")
            H204203.Attributes.Add("onfocus", "this.select();")
            H204303.Attributes.Add("onfocus", "this.select();")
            H204603.Attributes.Add("onfocus", "this.select();")
            H204703.Attributes.Add("onfocus", "this.select();")
            H204004.Attributes.Add("onfocus", "this.select();")
            H204104.Attributes.Add("onfocus", "this.select();")
            H204204.Attributes.Add("onfocus", "this.select();")
            H204304.Attributes.Add("onfocus", "this.select();")
            H204604.Attributes.Add("onfocus", "this.select();")
            H204704.Attributes.Add("onfocus", "this.select();")
            H204005.Attributes.Add("onfocus", "this.select();")
            H204105.Attributes.Add("onfocus", "this.select();")
            H204205.Attributes.Add("onfocus", "this.select();")
            H204305.Attributes.Add("onfocus", "this.select();")
            H204605.Attributes.Add("onfocus", "this.select();")
            H204705.Attributes.Add("onfocus", "this.select();")
            H204006.Attributes.Add("onfocus", "this.select();")
            H204106.Attributes.Add("onfocus", "this.select();")
            H204206.Attributes.Add("onfocus", "this.select();")
            H204306.Attributes.Add("onfocus", "this.select();")
            H204606.Attributes.Add("onfocus", "this.select();")
            H204706.Attributes.Add("onfocus", "this.select();")
            H204007.Attributes.Add("onfocus", "this.select();")
            H204107.Attributes.Add("onfocus", "this.select();")
            H204207.Attributes.Add("onfocus", "this.select();")
            H204307.Attributes.Add("onfocus", "this.select();")
            H204607.Attributes.Add("onfocus", "this.select();")
            H204707.Attributes.Add("onfocus", "this.select();")
            H204008.Attributes.Add("onfocus", "this.select();")
            H204108.Attributes.Add("onfocus", "this.select();")
            H204208.Attributes.Add("onfocus", "this.select();")
            H204308.Attributes.Add("onfocus", "this.select();")
            H204608.Attributes.Add("onfocus", "this.select();")
            H204708.Attributes.Add("onfocus", "this.select();")
            H204009.Attributes.Add("onfocus", "this.select();")
            H204109.Attributes.Add("onfocus", "this.select();")
            H204209.Attributes.Add("onfocus", "this.select();")
            H204309.Attributes.Add("onfocus", "this.select();")
            H204609.Attributes.Add("onfocus", "this.select();")
            H204709.Attributes.Add("onfocus", "this.select();")

            H2171.Attributes.Add("onfocus", "this.select();")
            H2173.Attributes.Add("onfocus", "this.select();")
            H2177.Attributes.Add("onfocus", "this.select();")

            H2181.Attributes.Add("onfocus", "this.select();")
            H2183.Attributes.Add("onfocus", "this.select();")


            ' Captions are built from the text cm.GetWareki returns for the year, followed by
            ' fixed month wording.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            ' For the one year value tested here, the end of the period is a fixed caption instead
            ' of the year repeated; VB converts the string literal to a Date for the comparison.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年3月から令和1年10月までの実績"
            Else
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年10月までの実績"
            End If
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 4月 1日"
            Text005.Text = "  年  月  日"
            Text006.Text = "  年  月  日"
            ' The period end falls in the following year, so DateAdd adds one year before
            ' conversion.
            Text004.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            ' For the same tested year the heading uses the year five months later instead of the
            ' year itself.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（従来分）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（従来分）"
            End If

            ' 保険者名の表示
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The prefecture number is padded to two digits, e.g. 7 becomes "07", and that text
            ' goes straight into the lookup condition "TCD = 07".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' The insurer number is padded to three digits, e.g. 45 becomes "045", before the name
            ' lookup.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            '画面項目へデータセット
            Call Data_Set()

            'TextBoxにフォーカスを当てる
            For Each ctl In Me.Page.Controls
                ' Walks only two levels, the page's controls and their direct children, looking
                ' for a visible editable TextBox; Exit For leaves only the inner loop, so a later
                ' outer control can take focus again and the last Focus call wins.
                For Each ctlChild In ctl.Controls
                    If ctlChild.GetType().ToString() = "System.Web.UI.WebControls.TextBox" Then
                        If ctlChild.Visible = True And ctlChild.ReadOnly = False Then
                            ctlChild.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Standalone load with its own connection: returns True after filling the controls, or False
    ''' after an alert when anything throws; with no matching row the controls keep their markup
    ''' values and gupdchk is left unchanged.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim Rd As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim odbc As New OdbcDbIf
        Data_Set = False

        '---------------------------------------------------------
        ' データ取得処理
        ' SQL文取得
        '---------------------------------------------------------
        sSql = Sql_Select_Set()

        ' Both the connect and the query sit inside the Try, so a failed connect also ends in the
        ' alert.
        Try
            ' ＳＱＬ実行
            odbc.Connect("kokuho")
            Rd = odbc.ExecuteSql2(sSql, -1)

            ' 画面項目セット
            If Rd.HasRows() Then
                Rd.Read()
                Gamen_Set(Rd) ' 画面項目セット
            End If

            ' The connection is closed before the reader is disposed, on the success path as in
            ' the Catch.
            odbc.Disconnect()
            Rd.Dispose()
            Data_Set = True

        Catch ex As Exception
            ' Rd is still Nothing when the failure happened before the query returned, hence the
            ' check.
            If Rd IsNot Nothing Then Rd.Dispose()
            odbc.Disconnect()
            JMsgBox("Data_Set", ex.Message)
            Exit Function

        End Try
    End Function

    ''' <summary>
    ''' Same load as the parameterless version, but on the caller's open connection and transaction:
    ''' it neither connects nor disconnects, and it logs and rethrows so the caller can roll back.
    ''' After an update it refreshes the controls and puts the UPDCHK just written into gupdchk(1).
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim Rd As OdbcDataReader = Nothing
        Dim sSql As String = ""
        Dim bDB As Boolean = False         ' 1=DB操作した場合、コミットorロールバック要

        ' The method name is taken at run time only for the log line.
        Dim sFncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Data_Set = False

        '---------------------------------------------------------
        ' データ取得処理
        ' 設定情報が取得出来た場合、画面へ表示する
        '---------------------------------------------------------
        ' SQL文取得
        sSql = Sql_Select_Set()

        Try
            ' SQL実行 
            Rd = db.ExecuteSql2(sSql, -1)

            ' 読込データが取得できた場合画面設定
            If Rd.HasRows() Then
                Rd.Read()
                Gamen_Set(Rd)
            End If

            ' 　画面項目のセット完了
            Rd.Dispose() ' READER破棄
            Data_Set = True

        Catch ex As Exception
            ' エラーメッセージ出力
            '20180227 START
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat,
                   System.Web.HttpContext.Current.Request.UserHostAddress,
                   Request.Browser.Browser + Request.Browser.Version,
                   guserid, "H0701Z画", sFncName, ex.Source, ex.Message))
            ' Only the reader is released here; the connection belongs to the caller.
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Self-contained update: opens its own connection and transaction, writes the row with a new
    ''' stamp, commits, and on success moves the stamp into slot 1 so the next save expects it. On
    ''' any failure it rolls back, alerts and returns False.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim sSql As String = ""
        Dim db As New OdbcDbIf
        Dim bDB As Boolean = False

        Data_Update = False

        '更新チェック用キー作成
        Dim pTime As DateTime = DateTime.Now
        ' "yyyy/MM/dd HH:mm:ss" gives 19 characters and the milliseconds add 3 more; Substring(0,
        ' 20) keeps only the first millisecond digit, so 457 ms contributes "4".
        gupdchk(0) = pTime.ToString("yyyy/MM/dd HH:mm:ss") & pTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        '---------------------------------------------------------
        ' データ更新処理
        '---------------------------------------------------------
        Try
            db.Connect("kokuho")
            ' Set right after the connect so the Catch rolls back only when there is a connection.
            bDB = True
            db.BeginTransaction()

            ' SQL実行 
            sSql = Sql_Update_Set_01()
            ' A result of 0 is treated as no row matching the key and the old UPDCHK, meaning the
            ' row was saved by someone else after it was read.
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Commit comes before gupdchk changes, so a failed commit leaves the expected stamp as
            ' it was.
            db.CommitTransaction()
            db.Disconnect()

            ' 更新チェック用キー更新
            gupdchk(1) = gupdchk(0)
            ' The next postback restores this array and expects the stamp just written.
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            ' Before the connect there is nothing to roll back or close.
            If bDB = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If

            ' The first argument is only the title line of the alert.
            JMsgBox("Data_Updatet", ex.Message)
            Exit Function

        End Try
    End Function

    ''' <summary>
    ''' Update on the caller's transaction: it never commits or rolls back itself, and throws on a
    ''' stamp mismatch or any SQL error so 登録ボタン_Click rolls back everything.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim sSql As String = ""
        Dim bDB As Boolean = False
        Dim sFncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Data_Update = False


        '更新チェック用キー作成
        Dim pTime As DateTime = DateTime.Now
        ' Same 20-character stamp as the parameterless overload: the date and time plus the first
        ' millisecond digit.
        gupdchk(0) = pTime.ToString("yyyy/MM/dd HH:mm:ss") & pTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        '---------------------------------------------------------
        ' データ更新処理
        '---------------------------------------------------------
        Try

            ' SQL実行 
            sSql = Sql_Update_Set_01()
            ' Zero is taken to mean the row's UPDCHK no longer equals gupdchk(1).
            If db.ExecuteSql5(sSql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' 更新チェック用キー更新
            gupdchk(1) = gupdchk(0)
            ' Slot 2 also gets the new stamp; 登録ボタン_Click keeps copies of all slots to restore if
            ' a later step fails.
            gupdchk(2) = gupdchk(0)
            ' Saved before the caller commits; the caller's Catch writes the restored array back
            ' to the session.
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            '20180227 START
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat,
                System.Web.HttpContext.Current.Request.UserHostAddress,
                Request.Browser.Browser + Request.Browser.Version,
                guserid, "H0701Z画", sFncName, ex.Source, ex.Message))
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds the select for one row of HENY08011A; the aliases with the tb1_ prefix are the names
    ''' Gamen_Set reads.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim Sql_Text As String = ""

        Sql_Text = "select "
        Sql_Text &= " tb1.NENDO as tb1_NENDO"
        Sql_Text &= ",tb1.TCD as tb1_TCD"
        Sql_Text &= ",tb1.HCD as tb1_HCD"
        Sql_Text &= ",tb1.H204601 as tb1_H204601"
        Sql_Text &= ",tb1.H204602 as tb1_H204602"
        Sql_Text &= ",tb1.H204603 as tb1_H204603"
        Sql_Text &= ",tb1.H204604 as tb1_H204604"
        Sql_Text &= ",tb1.H204605 as tb1_H204605"
        Sql_Text &= ",tb1.H204606 as tb1_H204606"
        Sql_Text &= ",tb1.H204607 as tb1_H204607"
        Sql_Text &= ",tb1.H204608 as tb1_H204608"
        Sql_Text &= ",tb1.H204609 as tb1_H204609"
        Sql_Text &= ",tb1.H204101 as tb1_H204101"
        Sql_Text &= ",tb1.H204102 as tb1_H204102"
        Sql_Text &= ",tb1.H204103 as tb1_H204103"
        Sql_Text &= ",tb1.H204104 as tb1_H204104"
        Sql_Text &= ",tb1.H204105 as tb1_H204105"
        Sql_Text &= ",tb1.H204106 as tb1_H204106"
        Sql_Text &= ",tb1.H204107 as tb1_H204107"
        Sql_Text &= ",tb1.H204108 as tb1_H204108"
        Sql_Text &= ",tb1.H204109 as tb1_H204109"
        Sql_Text &= ",tb1.H204001 as tb1_H204001"
        Sql_Text &= ",tb1.H204002 as tb1_H204002"
        Sql_Text &= ",tb1.H204003 as tb1_H204003"
        Sql_Text &= ",tb1.H204004 as tb1_H204004"
        Sql_Text &= ",tb1.H204005 as tb1_H204005"
        Sql_Text &= ",tb1.H204006 as tb1_H204006"
        Sql_Text &= ",tb1.H204007 as tb1_H204007"
        Sql_Text &= ",tb1.H204008 as tb1_H204008"
        Sql_Text &= ",tb1.H204009 as tb1_H204009"
        ' The H2001xx columns are the ratio classes shown by 割合区分01 to 09 through cm.割合区分表示; they
        ' are read but never written back.
        Sql_Text &= ",tb1.H200101 as tb1_H200101"
        Sql_Text &= ",tb1.H200102 as tb1_H200102"
        Sql_Text &= ",tb1.H200103 as tb1_H200103"
        Sql_Text &= ",tb1.H200104 as tb1_H200104"
        Sql_Text &= ",tb1.H200105 as tb1_H200105"
        Sql_Text &= ",tb1.H200106 as tb1_H200106"
        Sql_Text &= ",tb1.H200107 as tb1_H200107"
        Sql_Text &= ",tb1.H200108 as tb1_H200108"
        Sql_Text &= ",tb1.H200109 as tb1_H200109"
        Sql_Text &= ",tb1.H204201 as tb1_H204201"
        Sql_Text &= ",tb1.H204301 as tb1_H204301"
        Sql_Text &= ",tb1.H204701 as tb1_H204701"
        Sql_Text &= ",tb1.H204202 as tb1_H204202"
        Sql_Text &= ",tb1.H204302 as tb1_H204302"
        Sql_Text &= ",tb1.H204702 as tb1_H204702"
        Sql_Text &= ",tb1.H204203 as tb1_H204203"
        Sql_Text &= ",tb1.H204303 as tb1_H204303"
        Sql_Text &= ",tb1.H204703 as tb1_H204703"
        Sql_Text &= ",tb1.H204204 as tb1_H204204"
        Sql_Text &= ",tb1.H204304 as tb1_H204304"
        Sql_Text &= ",tb1.H204704 as tb1_H204704"
        Sql_Text &= ",tb1.H204205 as tb1_H204205"
        Sql_Text &= ",tb1.H204305 as tb1_H204305"
        Sql_Text &= ",tb1.H204705 as tb1_H204705"
        Sql_Text &= ",tb1.H204206 as tb1_H204206"
        Sql_Text &= ",tb1.H204306 as tb1_H204306"
        Sql_Text &= ",tb1.H204706 as tb1_H204706"
        Sql_Text &= ",tb1.H204207 as tb1_H204207"
        Sql_Text &= ",tb1.H204307 as tb1_H204307"
        Sql_Text &= ",tb1.H204707 as tb1_H204707"
        Sql_Text &= ",tb1.H204208 as tb1_H204208"
        Sql_Text &= ",tb1.H204308 as tb1_H204308"
        Sql_Text &= ",tb1.H204708 as tb1_H204708"
        Sql_Text &= ",tb1.H204209 as tb1_H204209"
        Sql_Text &= ",tb1.H204309 as tb1_H204309"
        Sql_Text &= ",tb1.H204709 as tb1_H204709"

        Sql_Text &= ",tb1.H2171 as tb1_H2171"
        Sql_Text &= ",tb1.H2173 as tb1_H2173"
        Sql_Text &= ",tb1.H2177 as tb1_H2177"

        ' UPDCHK is read so the later UPDATE can require it to be unchanged.
        Sql_Text &= ",tb1.UPDCHK as tb1_UPDCHK"
        Sql_Text &= " from HENY08011A as tb1"
        ' The Date is turned into text by VB's default conversion, so the literal follows the
        ' current culture's date format; the UPDATE and the DELETE build it the same way.
        Sql_Text &= "  where tb1.NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        Sql_Text &= "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' The HCD range limits the row to insurer numbers 300 to 887; for any other insurer the
        ' select returns nothing.
        Sql_Text &= "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD between 300 and 887"
        Sql_Text &= ";"

        Return Sql_Text
    End Function

    ''' <summary>
    ''' Fills nine rows of controls from the current reader row. Column 0 is shown as raw text,
    ''' columns 1, 3, 7 and the H217x totals as integers with thousands separators, columns 2 and 6
    ''' with four decimals. A null gives "" for text and "0" for numbers; e.g. 1234567 shows as
    ''' "1,234,567" and 0.5 as "0.5000".
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        割合区分01.Text = If(Not IsDBNull(Rd("tb1_H200101")), cm.割合区分表示(Rd("tb1_H200101")), "") '割合区分５桁表示
        ' IIf evaluates both branches, which is harmless here because the null branch only yields
        ' "" and formatting DBNull gives an empty string.
        H204001.Text = IIf(Not IsDBNull(Rd("tb1_H204001")), Rd("tb1_H204001"), "")
        H204101.Text = IIf(Not IsDBNull(Rd("tb1_H204101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204101")), "0")
        ' "##0.0000" always prints four decimals and at least one integer digit, so 12.34567
        ' becomes "12.3457".
        H204201.Text = IIf(Not IsDBNull(Rd("tb1_H204201")), String.Format("{0:##0.0000}", Rd("tb1_H204201")), "0")
        H204301.Text = IIf(Not IsDBNull(Rd("tb1_H204301")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204301")), "0")
        H204601.Text = IIf(Not IsDBNull(Rd("tb1_H204601")), String.Format("{0:##0.0000}", Rd("tb1_H204601")), "0")
        H204701.Text = IIf(Not IsDBNull(Rd("tb1_H204701")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204701")), "0")

        割合区分02.Text = If(Not IsDBNull(Rd("tb1_H200102")), cm.割合区分表示(Rd("tb1_H200102")), "")
        H204002.Text = IIf(Not IsDBNull(Rd("tb1_H204002")), Rd("tb1_H204002"), "")
        H204102.Text = IIf(Not IsDBNull(Rd("tb1_H204102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204102")), "0")
        H204202.Text = IIf(Not IsDBNull(Rd("tb1_H204202")), String.Format("{0:##0.0000}", Rd("tb1_H204202")), "0")
        H204302.Text = IIf(Not IsDBNull(Rd("tb1_H204302")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204302")), "0")
        H204602.Text = IIf(Not IsDBNull(Rd("tb1_H204602")), String.Format("{0:##0.0000}", Rd("tb1_H204602")), "0")
        H204702.Text = IIf(Not IsDBNull(Rd("tb1_H204702")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204702")), "0")

        割合区分03.Text = If(Not IsDBNull(Rd("tb1_H200103")), cm.割合区分表示(Rd("tb1_H200103")), "")
        H204003.Text = IIf(Not IsDBNull(Rd("tb1_H204003")), Rd("tb1_H204003"), "")
        H204103.Text = IIf(Not IsDBNull(Rd("tb1_H204103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204103")), "0")
        H204203.Text = IIf(Not IsDBNull(Rd("tb1_H204203")), String.Format("{0:##0.0000}", Rd("tb1_H204203")), "0")
        H204303.Text = IIf(Not IsDBNull(Rd("tb1_H204303")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204303")), "0")
        H204603.Text = IIf(Not IsDBNull(Rd("tb1_H204603")), String.Format("{0:##0.0000}", Rd("tb1_H204603")), "0")
        H204703.Text = IIf(Not IsDBNull(Rd("tb1_H204703")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204703")), "0")

        割合区分04.Text = If(Not IsDBNull(Rd("tb1_H200104")), cm.割合区分表示(Rd("tb1_H200104")), "")
        H204004.Text = IIf(Not IsDBNull(Rd("tb1_H204004")), Rd("tb1_H204004"), "")
        H204104.Text = IIf(Not IsDBNull(Rd("tb1_H204104")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204104")), "0")
        H204204.Text = IIf(Not IsDBNull(Rd("tb1_H204204")), String.Format("{0:##0.0000}", Rd("tb1_H204204")), "0")
        H204304.Text = IIf(Not IsDBNull(Rd("tb1_H204304")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204304")), "0")
        H204604.Text = IIf(Not IsDBNull(Rd("tb1_H204604")), String.Format("{0:##0.0000}", Rd("tb1_H204604")), "0")
        H204704.Text = IIf(Not IsDBNull(Rd("tb1_H204704")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204704")), "0")

        割合区分05.Text = If(Not IsDBNull(Rd("tb1_H200105")), cm.割合区分表示(Rd("tb1_H200105")), "")
        H204005.Text = IIf(Not IsDBNull(Rd("tb1_H204005")), Rd("tb1_H204005"), "")
        H204105.Text = IIf(Not IsDBNull(Rd("tb1_H204105")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204105")), "0")
        H204205.Text = IIf(Not IsDBNull(Rd("tb1_H204205")), String.Format("{0:##0.0000}", Rd("tb1_H204205")), "0")
        H204305.Text = IIf(Not IsDBNull(Rd("tb1_H204305")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204305")), "0")
        H204605.Text = IIf(Not IsDBNull(Rd("tb1_H204605")), String.Format("{0:##0.0000}", Rd("tb1_H204605")), "0")
        H204705.Text = IIf(Not IsDBNull(Rd("tb1_H204705")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204705")), "0")

        割合区分06.Text = If(Not IsDBNull(Rd("tb1_H200106")), cm.割合区分表示(Rd("tb1_H200106")), "")
        H204006.Text = IIf(Not IsDBNull(Rd("tb1_H204006")), Rd("tb1_H204006"), "")
        H204106.Text = IIf(Not IsDBNull(Rd("tb1_H204106")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204106")), "0")
        H204206.Text = IIf(Not IsDBNull(Rd("tb1_H204206")), String.Format("{0:##0.0000}", Rd("tb1_H204206")), "0")
        H204306.Text = IIf(Not IsDBNull(Rd("tb1_H204306")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204306")), "0")
        H204606.Text = IIf(Not IsDBNull(Rd("tb1_H204606")), String.Format("{0:##0.0000}", Rd("tb1_H204606")), "0")
        H204706.Text = IIf(Not IsDBNull(Rd("tb1_H204706")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204706")), "0")

        割合区分07.Text = If(Not IsDBNull(Rd("tb1_H200107")), cm.割合区分表示(Rd("tb1_H200107")), "")
        H204007.Text = IIf(Not IsDBNull(Rd("tb1_H204007")), Rd("tb1_H204007"), "")
        H204107.Text = IIf(Not IsDBNull(Rd("tb1_H204107")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204107")), "0")
        H204207.Text = IIf(Not IsDBNull(Rd("tb1_H204207")), String.Format("{0:##0.0000}", Rd("tb1_H204207")), "0")
        H204307.Text = IIf(Not IsDBNull(Rd("tb1_H204307")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204307")), "0")
        H204607.Text = IIf(Not IsDBNull(Rd("tb1_H204607")), String.Format("{0:##0.0000}", Rd("tb1_H204607")), "0")
        H204707.Text = IIf(Not IsDBNull(Rd("tb1_H204707")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204707")), "0")

        割合区分08.Text = If(Not IsDBNull(Rd("tb1_H200108")), cm.割合区分表示(Rd("tb1_H200108")), "")
        H204008.Text = IIf(Not IsDBNull(Rd("tb1_H204008")), Rd("tb1_H204008"), "")
        H204108.Text = IIf(Not IsDBNull(Rd("tb1_H204108")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204108")), "0")
        H204208.Text = IIf(Not IsDBNull(Rd("tb1_H204208")), String.Format("{0:##0.0000}", Rd("tb1_H204208")), "0")
        H204308.Text = IIf(Not IsDBNull(Rd("tb1_H204308")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204308")), "0")
        H204608.Text = IIf(Not IsDBNull(Rd("tb1_H204608")), String.Format("{0:##0.0000}", Rd("tb1_H204608")), "0")
        H204708.Text = IIf(Not IsDBNull(Rd("tb1_H204708")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204708")), "0")

        割合区分09.Text = If(Not IsDBNull(Rd("tb1_H200109")), cm.割合区分表示(Rd("tb1_H200109")), "")
        H204009.Text = IIf(Not IsDBNull(Rd("tb1_H204009")), Rd("tb1_H204009"), "")
        H204109.Text = IIf(Not IsDBNull(Rd("tb1_H204109")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204109")), "0")
        H204209.Text = IIf(Not IsDBNull(Rd("tb1_H204209")), String.Format("{0:##0.0000}", Rd("tb1_H204209")), "0")
        H204309.Text = IIf(Not IsDBNull(Rd("tb1_H204309")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204309")), "0")
        H204609.Text = IIf(Not IsDBNull(Rd("tb1_H204609")), String.Format("{0:##0.0000}", Rd("tb1_H204609")), "0")
        H204709.Text = IIf(Not IsDBNull(Rd("tb1_H204709")), String.Format("{0:###,###,###,##0}", Rd("tb1_H204709")), "0")

        ' The three totals use the same integer format as the amount columns.
        H2171.Text = IIf(Not IsDBNull(Rd("tb1_H2171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2171")), "0")
        H2173.Text = IIf(Not IsDBNull(Rd("tb1_H2173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2173")), "0")
        H2177.Text = IIf(Not IsDBNull(Rd("tb1_H2177")), String.Format("{0:###,###,###,##0}", Rd("tb1_H2177")), "0")

        '更新チェック用キー作成（Key1=空,Key2=DB値）
        gupdchk(0) = ""
        ' Slot 0 is cleared and slot 1 takes the stored UPDCHK; the next UPDATE matches the row
        ' only while it still holds this value.
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Gamen_Set = True

    End Function

    ''' <summary>
    ''' Returns False after an alert and focus on the offending box when ErrFlg is non-zero, and the
    ''' caller stops before any database work.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        Dim ErrFlg As Integer = 0       ' 1=エラー有り
        Dim errTxt As TextBox = Nothing

        Gamen_Check = False
        '入力チェック
        If ErrFlg <> 0 Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            errTxt.Focus()
            Exit Function
        End If

        Gamen_Check = True
    End Function

    ''' <summary>
    ''' Builds the UPDATE from the current control texts. Text columns pass through cm.SanitizeSQL
    ''' inside quotes; numeric ones go through Decimal.Parse, which accepts thousands separators, so
    ''' "1,234,567" is written as 1234567. Empty text throws a FormatException, which reaches the
    ''' caller and causes a rollback.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim Sql_Text As String = ""

        Sql_Text = "UPDATE HENY08011A SET "
        Sql_Text &= " H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'"
        Sql_Text &= ",H204101 =  " & Decimal.Parse(H204101.Text).ToString
        Sql_Text &= ",H204201 =  " & Decimal.Parse(H204201.Text).ToString
        Sql_Text &= ",H204301 =  " & Decimal.Parse(H204301.Text).ToString
        Sql_Text &= ",H204601 =  " & Decimal.Parse(H204601.Text).ToString
        Sql_Text &= ",H204701 =  " & Decimal.Parse(H204701.Text).ToString
        Sql_Text &= ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'"
        Sql_Text &= ",H204102 =  " & Decimal.Parse(H204102.Text).ToString
        Sql_Text &= ",H204202 =  " & Decimal.Parse(H204202.Text).ToString
        Sql_Text &= ",H204302 =  " & Decimal.Parse(H204302.Text).ToString
        Sql_Text &= ",H204602 =  " & Decimal.Parse(H204602.Text).ToString
        Sql_Text &= ",H204702 =  " & Decimal.Parse(H204702.Text).ToString
        Sql_Text &= ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'"
        Sql_Text &= ",H204103 =  " & Decimal.Parse(H204103.Text).ToString
        Sql_Text &= ",H204203 =  " & Decimal.Parse(H204203.Text).ToString
        Sql_Text &= ",H204303 =  " & Decimal.Parse(H204303.Text).ToString
        Sql_Text &= ",H204603 =  " & Decimal.Parse(H204603.Text).ToString
        Sql_Text &= ",H204703 =  " & Decimal.Parse(H204703.Text).ToString
        Sql_Text &= ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'"
        Sql_Text &= ",H204104 =  " & Decimal.Parse(H204104.Text).ToString
        Sql_Text &= ",H204204 =  " & Decimal.Parse(H204204.Text).ToString
        Sql_Text &= ",H204304 =  " & Decimal.Parse(H204304.Text).ToString
        Sql_Text &= ",H204604 =  " & Decimal.Parse(H204604.Text).ToString
        Sql_Text &= ",H204704 =  " & Decimal.Parse(H204704.Text).ToString
        Sql_Text &= ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'"
        Sql_Text &= ",H204105 =  " & Decimal.Parse(H204105.Text).ToString
        Sql_Text &= ",H204205 =  " & Decimal.Parse(H204205.Text).ToString
        Sql_Text &= ",H204305 =  " & Decimal.Parse(H204305.Text).ToString
        Sql_Text &= ",H204605 =  " & Decimal.Parse(H204605.Text).ToString
        Sql_Text &= ",H204705 =  " & Decimal.Parse(H204705.Text).ToString
        Sql_Text &= ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'"
        Sql_Text &= ",H204106 =  " & Decimal.Parse(H204106.Text).ToString
        Sql_Text &= ",H204206 =  " & Decimal.Parse(H204206.Text).ToString
        Sql_Text &= ",H204306 =  " & Decimal.Parse(H204306.Text).ToString
        Sql_Text &= ",H204606 =  " & Decimal.Parse(H204606.Text).ToString
        Sql_Text &= ",H204706 =  " & Decimal.Parse(H204706.Text).ToString
        Sql_Text &= ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'"
        Sql_Text &= ",H204107 =  " & Decimal.Parse(H204107.Text).ToString
        Sql_Text &= ",H204207 =  " & Decimal.Parse(H204207.Text).ToString
        Sql_Text &= ",H204307 =  " & Decimal.Parse(H204307.Text).ToString
        Sql_Text &= ",H204607 =  " & Decimal.Parse(H204607.Text).ToString
        Sql_Text &= ",H204707 =  " & Decimal.Parse(H204707.Text).ToString
        Sql_Text &= ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'"
        Sql_Text &= ",H204108 =  " & Decimal.Parse(H204108.Text).ToString
        Sql_Text &= ",H204208 =  " & Decimal.Parse(H204208.Text).ToString
        Sql_Text &= ",H204308 =  " & Decimal.Parse(H204308.Text).ToString
        Sql_Text &= ",H204608 =  " & Decimal.Parse(H204608.Text).ToString
        Sql_Text &= ",H204708 =  " & Decimal.Parse(H204708.Text).ToString
        Sql_Text &= ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'"
        Sql_Text &= ",H204109 =  " & Decimal.Parse(H204109.Text).ToString
        Sql_Text &= ",H204209 =  " & Decimal.Parse(H204209.Text).ToString
        Sql_Text &= ",H204309 =  " & Decimal.Parse(H204309.Text).ToString
        Sql_Text &= ",H204609 =  " & Decimal.Parse(H204609.Text).ToString
        Sql_Text &= ",H204709 =  " & Decimal.Parse(H204709.Text).ToString
        Sql_Text &= ",H2171 =  " & Decimal.Parse(H2171.Text).ToString
        Sql_Text &= ",H2173 =  " & Decimal.Parse(H2173.Text).ToString
        Sql_Text &= ",H2177 =  " & Decimal.Parse(H2177.Text).ToString

        ' The SET writes the new stamp from slot 0 while the WHERE requires the old one from slot
        ' 1, so a row changed since it was read matches nothing.
        Sql_Text &= ",UPDCHK = '" & gupdchk(0) & "'"
        Sql_Text &= "  where NENDO =  " & "'" & gﾈﾝﾄﾞ & "'"
        Sql_Text &= "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' The key and HCD range are the same as in the select, so only the row that was displayed
        ' can be updated.
        Sql_Text &= "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        Sql_Text &= " AND UPDCHK = '" & gupdchk(1) & "';"

        Return Sql_Text
    End Function

    ''' <summary>
    ''' Saves the displayed values, then runs the ClsKousin steps and rereads the row on the same
    ''' connection inside one transaction. On success it commits and clears the back button's
    ''' confirm; on failure it rolls back, restores gupdchk, logs and alerts.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' ==============================================
        ' データ更新処理
        ' データアクセスオブジェクト生成
        ' ==============================================
        Dim odbc As OdbcDbIf = New OdbcDbIf
        ' Three slots, enough for the part of gupdchk this page uses.
        Dim bupdchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim sFncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name


        '入力チェック
        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' エラーの際使用する（更新情報初期化用）
        bupdchk(0) = gupdchk(0)
        ' Copies are taken before any change so the Catch can put back the expected UPDCHK.
        bupdchk(1) = gupdchk(1)
        bupdchk(2) = gupdchk(2)


        ' Everything from the connect to the commit is in one Try so any failure rolls back all of
        ' it.
        Try
            '-------------------------------------------
            ' 更新処理実行
            '-------------------------------------------
            odbc.Connect("kokuho")
            odbc.BeginTransaction()
            ' Throws when the row's UPDCHK no longer equals gupdchk(1), so the steps below then
            ' never run.
            Data_Update(odbc)
            ' The ClsKousin object gets the open connection and the same key values; its three
            ' methods run in this order with argument 0.
            Dim new_data As New ClsKousin(odbc)
            new_data.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            new_data.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            new_data.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            new_data.H0701Z更23(0)
            new_data.H0701更23(0)
            new_data.H0701更5(0)

            ' The reread fills the controls with the saved values and sets slot 0 to "" and slot 1
            ' to the stamp just written, so a second save on this page matches.
            Data_Set(odbc)

            '----------------------
            ' COMMIT
            '----------------------
            odbc.CommitTransaction()
            戻るボタン.OnClientClick = ""
            ' OnClientClick is kept in view state, so the empty value set just before tells
            ' 戻るボタン_Click on a later postback that the data was saved.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
            ' The Finally still closes the connection after this Return.
            Return

        Catch ex As Exception
            ' The rollback undid the new stamp, so slot 1 goes back to the value still in the
            ' database and a retry can match it.
            gupdchk(0) = String.Empty
            gupdchk(1) = bupdchk(1)
            gupdchk(2) = bupdchk(2)
            Session("UpdChk") = gupdchk
            ' Rolled back before logging so the failure is recorded after the database is back to
            ' its prior state.
            odbc.RollbackTransaction()
            '20180227 START
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat,
                  System.Web.HttpContext.Current.Request.UserHostAddress,
                  Request.Browser.Browser + Request.Browser.Version,
                  guserid, "H0701Z画", sFncName, ex.Source, ex.Message))
            ' 「0195: データアクセスエラー」表示
            JMsgBox(sFncName, ex.Message)
        Finally
            'クローズ
            odbc.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the calculation sheet named by the four-digit year; a year YYYY opens
    ''' "PDF/H070100Z_YYYY.pdf".
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        Window_Open("PDF/H070100Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' A locked row has nothing to save or cancel, so the user goes back at once; the redirect
        ' ends the request, so the rest is not reached.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If

        End If

        ' An empty OnClientClick here means a save succeeded on this page, since the lock case has
        ' already left: ClsHan.HS画 then runs with the key and the 300 to 887 range, and the change
        ' is logged.
        If 戻るボタン.OnClientClick = "" Then
            Dim lhan As ClsHan = New ClsHan
            Call lhan.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－１続紙", "")
        Else
            Dim odbc As New OdbcDbIf
            Dim SQL1 As String = Nothing

            ' The non-empty case means the user confirmed leaving without saving; this delete on
            ' the same key, without the HCD range, removes the row.
            SQL1 = "Delete From HENY08011A Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' FLG60 is read from 変更有無表 for the same year, prefecture and insurer.
            Dim FLG60 = cm.Refer2("変更有無表", "FLG60", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

            ' The row is deleted only when FLG60 is 0; other values keep it.
            If FLG60 = 0 Then

                odbc.Connect("kokuho")
                ' Try with Finally closes and disposes the connection even when the delete throws,
                ' and the exception still propagates.
                Try
                    odbc.ExecuteSql5(SQL1, -1)
                Finally
                    odbc.Disconnect()
                    odbc.Dispose()
                End Try

            End If

            ' The cancel is logged whether or not the row was deleted.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－１続紙（キャンセル）", "")

        End If

        ' gmenu from the session decides the return page, with HMENU1.aspx when it is empty.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' Opens a new browser window for pName through a startup script, used for the PDF above.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional pTitle As String = "印刷画面")
        ' 同一ページを開く場合は、キーを変えなければいけない様子
        Dim rnd As New Random
        ' ClientScript ignores a second script registered with the same type and key, so a random
        ' key lets repeated opens each register; Next(99999) gives 0 to 99998, padded so 42
        ' becomes "00042".
        Dim skey As String = rnd.Next(99999).ToString("00000")

        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & skey, "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines in a browser alert registered for this response.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' pMsg2 goes inside a single-quoted JavaScript string, so backslashes are doubled and line
        ' breaks and both quote kinds are dropped; "a'b\c" becomes "ab\\c".
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first alert registered in a request is sent; later
        ' calls in the same request are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
