' Shows one HENY01 row, picked by the year, prefecture number and insurer number held in the
' session, and marks check errors beside its fields. Page_Load copies the session Param into the g
' fields. On the first load it sets up the controls and calls Data_Set, which gets its query from
' Sql_Select_Set and passes the first row to Gamen_Set. Data_Update stamps gupdchk(0), runs
' Sql_Update_Set_01 and saves gupdchk back to Session("UpdChk") only when a row changed. Data_Set
' and Data_Update each have two forms. One opens and closes its own "kokuho" connection and
' reports errors with JMsgBox; the other uses the caller's open db, logs the error and rethrows.
' Data_Check drives cf through a fixed sequence of calls and sets "ERR" labels from the results.
Imports System.Web

Partial Public Class H01画2
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' ASP.NET creates a new page object for each request, so these fields are refilled from
    ''' Session("Param") at the start of every Page_Load. The query, the check and the error log
    ''' lines all read them.
    ''' </summary>
    Dim guserid As String
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    ''' <summary>
    ''' Built from five parts: the year of gﾈﾝﾄﾞ (4 chars), gﾈﾝｹﾞﾂ as yyyyMM (6), the prefecture
    ''' number padded to 2 and the insurer number padded to 3, then gdiv padded to 2. That gives 17
    ''' characters; for example 5 and 42 become "05" and "042". A value wider than its padding is
    ''' not cut, so the key then grows longer.
    ''' </summary>
    Dim gchkkey As String

    Protected WithEvents 戻るボタン As Global.System.Web.UI.WebControls.Button
    Protected WithEvents TCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HCD As Global.System.Web.UI.WebControls.Label
    Protected WithEvents HNM As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label204 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label205 As Global.System.Web.UI.WebControls.Label

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'セッションなしの場合
        If Session("Param") Is Nothing Then
            ' Redirect with the default end-response setting stops the request here, so the code
            ' below never runs with pm unset.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' pm is read again later for gLock, and Data_Check writes it back to the session after
            ' changing gikbn1.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        'セッション情報の取り込み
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
        'ログトレース用制御キーの作成
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

        '他端末でのデータ更新チェック用
        If Not Session("UpdChk") Is Nothing Then
            ' Data_Update writes both gupdchk(0) and gupdchk(1), so the value kept under "UpdChk"
            ' is an array with at least two slots. When the session has no entry, this assignment
            ' is skipped.
            gupdchk = Session("UpdChk")
        End If

        '初期処理
        If Not IsPostBack Then
            '戻るボタンに確認ダイアログ追加
            Me.戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            'ロックチェックによる制御
            If pm.gLock = 1 Then
                ' With gLock equal to 1 nothing can be registered or checked, so the unsaved-data
                ' confirmation on the back button is removed as well.
                Me.登録ボタン.Visible = False
                Me.ﾁｪｯｸボタン.Visible = False
                Me.戻るボタン.OnClientClick = ""
            End If

            'プロパティ―セット
            Me.NENDO.ReadOnly = True
            ' NENDO and H0901 are hidden and read-only, but NENDO still gets its text below.
            Me.NENDO.Visible = False
            Me.H0901.ReadOnly = True
            Me.H0901.Visible = False

            ' Only the boxes listed from here to H0309 become read-only. Boxes that appear only in
            ' the focus list below, such as H0031 or H0160, stay editable.
            Me.H0021.ReadOnly = True
            Me.H0022.ReadOnly = True
            Me.H0044.ReadOnly = True
            Me.H0101_A.ReadOnly = True
            Me.H0111.ReadOnly = True
            Me.H0138.ReadOnly = True
            Me.H0139.ReadOnly = True

            Me.H0051.ReadOnly = True
            Me.H0052.ReadOnly = True
            Me.H0053.ReadOnly = True

            Me.H0061.ReadOnly = True
            Me.H0064.ReadOnly = True
            Me.H0065.ReadOnly = True
            Me.H0071.ReadOnly = True
            Me.H0073.ReadOnly = True
            Me.H0074.ReadOnly = True
            Me.H0075.ReadOnly = True
            Me.H0066.ReadOnly = True

            Me.H0081.ReadOnly = True
            Me.H0082.ReadOnly = True
            Me.H0083.ReadOnly = True
            Me.H0084.ReadOnly = True
            Me.H0085.ReadOnly = True
            Me.H0091.ReadOnly = True
            Me.H0094.ReadOnly = True
            Me.H0095.ReadOnly = True

            Me.H0141.ReadOnly = True
            Me.H0144.ReadOnly = True
            Me.H0145.ReadOnly = True

            Me.H0121.ReadOnly = True
            Me.H0124.ReadOnly = True
            Me.H0125.ReadOnly = True

            Me.H0171.ReadOnly = True
            Me.H0174.ReadOnly = True
            Me.H0175.ReadOnly = True

            Me.H0309.ReadOnly = True

            'テキスト全選択
            Me.NENDO.Attributes.Add("onfocus", "this.select();")
            ' Each box selects its whole text on focus, so typing replaces the value. The list
            ' covers read-only boxes too.
            Me.H0901.Attributes.Add("onfocus", "this.select();")

            Me.H0021.Attributes.Add("onfocus", "this.select();")
            Me.H0022.Attributes.Add("onfocus", "this.select();")
            Me.H0031.Attributes.Add("onfocus", "this.select();")
            Me.H0038.Attributes.Add("onfocus", "this.select();")
            Me.H0039.Attributes.Add("onfocus", "this.select();")
            Me.H0040.Attributes.Add("onfocus", "this.select();")
            Me.H0042.Attributes.Add("onfocus", "this.select();")
            Me.H0043.Attributes.Add("onfocus", "this.select();")
            Me.H0044.Attributes.Add("onfocus", "this.select();")
            Me.H0101_A.Attributes.Add("onfocus", "this.select();")
            Me.H0111.Attributes.Add("onfocus", "this.select();")
            Me.H0131.Attributes.Add("onfocus", "this.select();")
            Me.H0134.Attributes.Add("onfocus", "this.select();")
            Me.H0132.Attributes.Add("onfocus", "this.select();")
            Me.H0133.Attributes.Add("onfocus", "this.select();")
            Me.H0136.Attributes.Add("onfocus", "this.select();")
            Me.H0137.Attributes.Add("onfocus", "this.select();")
            Me.H0138.Attributes.Add("onfocus", "this.select();")
            Me.H0139.Attributes.Add("onfocus", "this.select();")

            Me.H0051.Attributes.Add("onfocus", "this.select();")
            Me.H0052.Attributes.Add("onfocus", "this.select();")
            Me.H0053.Attributes.Add("onfocus", "this.select();")
            Me.H0160.Attributes.Add("onfocus", "this.select();")

            Me.H0061.Attributes.Add("onfocus", "this.select();")
            Me.H0062.Attributes.Add("onfocus", "this.select();")
            Me.H0063.Attributes.Add("onfocus", "this.select();")
            Me.H0064.Attributes.Add("onfocus", "this.select();")
            Me.H0065.Attributes.Add("onfocus", "this.select();")
            Me.H0071.Attributes.Add("onfocus", "this.select();")
            Me.H0073.Attributes.Add("onfocus", "this.select();")
            Me.H0074.Attributes.Add("onfocus", "this.select();")
            Me.H0075.Attributes.Add("onfocus", "this.select();")
            Me.H0066.Attributes.Add("onfocus", "this.select();")

            Me.H0081.Attributes.Add("onfocus", "this.select();")
            Me.H0082.Attributes.Add("onfocus", "this.select();")
            Me.H0083.Attributes.Add("onfocus", "this.select();")
            Me.H0084.Attributes.Add("onfocus", "this.select();")
            Me.H0085.Attributes.Add("onfocus", "this.select();")
            Me.H0091.Attributes.Add("onfocus", "this.select();")
            Me.H0092.Attributes.Add("onfocus", "this.select();")
            Me.H0093.Attributes.Add("onfocus", "this.select();")
            Me.H0094.Attributes.Add("onfocus", "this.select();")
            Me.H0095.Attributes.Add("onfocus", "this.select();")

            Me.H0141.Attributes.Add("onfocus", "this.select();")
            Me.H0142.Attributes.Add("onfocus", "this.select();")
            Me.H0143.Attributes.Add("onfocus", "this.select();")
            Me.H0144.Attributes.Add("onfocus", "this.select();")
            Me.H0145.Attributes.Add("onfocus", "this.select();")

            Me.H0121.Attributes.Add("onfocus", "this.select();")
            Me.H0122.Attributes.Add("onfocus", "this.select();")
            Me.H0123.Attributes.Add("onfocus", "this.select();")
            Me.H0124.Attributes.Add("onfocus", "this.select();")
            Me.H0125.Attributes.Add("onfocus", "this.select();")

            Me.H0171.Attributes.Add("onfocus", "this.select();")
            Me.H0172.Attributes.Add("onfocus", "this.select();")
            Me.H0173.Attributes.Add("onfocus", "this.select();")
            Me.H0174.Attributes.Add("onfocus", "this.select();")
            Me.H0175.Attributes.Add("onfocus", "this.select();")

            Me.H0309.Attributes.Add("onfocus", "this.select();")

            '値セット
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            ' The "00" format turns 5 into "05", so the condition passed to cm.Refer reads "TCD =
            ' 05" with the number unquoted.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' The "000" format turns 42 into "042"; HCD.Text then goes unquoted into the condition
            ' for the HNM lookup.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Runs after the header labels are filled. Its Boolean result is ignored here because
            ' a failure has already been shown by JMsgBox inside it.
            Call Data_Set()

            'フォーカスセット
            For Each ctl As Object In Page.Controls
                For Each ctlchild As Object In ctl.Controls
                    ' An exact type-name match, so subclasses of TextBox are skipped. The
                    ' late-bound Visible, ReadOnly and Focus calls are reached only for real
                    ' TextBoxes.
                    If ctlchild.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If ctlchild.Visible = True And ctlchild.ReadOnly = False Then
                            ctlchild.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Uses its own connection and reads only the first row. When no row matches, Gamen_Set is not
    ''' called, the controls keep their markup values, and the result is still True. On any
    ''' exception it cleans up, shows the message and returns False.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As OdbcDbIf = New OdbcDbIf
        Dim ret As Boolean = False

        'SQL作成
        sql = Sql_Select_Set()

        Try
            db.Connect("kokuho")   'DB接続(オープン)
            dr = db.ExecuteSql2(sql, -1)    'SELECT実行

            If dr.HasRows = True Then
                dr.Read()       ''１行読み込み
                Call Gamen_Set(dr)
            End If

            db.Disconnect()    'DB切断(クローズ)
            dr.Dispose()
            ret = True

        Catch ex As Exception
            ' dr is still Nothing when Connect or ExecuteSql2 throws, so it is disposed only if it
            ' was created.
            If dr IsNot Nothing Then dr.Dispose()
            db.Disconnect()
            Call JMsgBox("Data_Set", ex.Message)
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' The caller owns the connection, so this form neither connects nor disconnects.
    ''' GetCurrentMethod supplies "Data_Set" for the log line. Errors are logged with host, browser,
    ''' user, page and method, then rethrown so the caller decides what happens to its connection.
    ''' </summary>
    Private Function Data_Set(db As OdbcDbIf) As Boolean
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim ret As Boolean = False
        Dim method As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'SQL作成
        sql = Sql_Select_Set()

        Try

            dr = db.ExecuteSql2(sql, -1)    'SELECT実行

            If dr.HasRows = True Then
                dr.Read()
                Call Gamen_Set(dr)
            End If

            dr.Dispose()
            ret = True

        Catch ex As Exception
            Dim userhost As String = HttpContext.Current.Request.UserHostAddress
            Dim useragent As String = Request.Browser.Browser + Request.Browser.Version

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userhost, useragent, guserid, "H01画2", method, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrowing, rather than returning False, lets the caller's own error handling run.
            Throw ex
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' A zero row count from the update is read as another user having changed the row first, and
    ''' is thrown as such. That rolls the transaction back and returns False after the message. Only
    ''' after a commit is the new stamp copied into gupdchk(1) and stored in the session, which the
    ''' next Page_Load reads back.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim sql As String = ""
        Dim db As OdbcDbIf = New OdbcDbIf
        Dim Dbconect As Boolean = False
        Dim ret As Boolean = False
        Dim nowtime As Date = Date.Now

        '他端末でのデータ更新チェック
        gupdchk(0) = nowtime.ToString("yyyy/MM/dd HH:mm:ss") & nowtime.Millisecond.ToString("000")
        ' The stamp is 19 characters of date and time followed by the milliseconds padded to
        ' three digits, so it is never shorter than 20 and Substring cannot throw. Cutting to 20
        ' keeps only the first millisecond digit: 7 ms keeps "0", 123 ms keeps "1".
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            'DB更新
            db.Connect("kokuho")    'DBオープン
            ' Set only after Connect succeeds, so the catch block tries rollback and disconnect
            ' only when a connection was opened.
            Dbconect = True
            db.BeginTransaction()   'トランザクションの開始

            'SQL作成
            sql = Sql_Update_Set_01()

            'UPDATE実行
            If db.ExecuteSql5(sql, -1) = 0 Then
                'エラーの場合
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            db.CommitTransaction()  'コミット
            db.Disconnect()     'DBクローズ

            '更新完了スナップショット保存
            gupdchk(1) = gupdchk(0)
            ' Stored after commit and disconnect, so a failed update never writes
            ' Session("UpdChk") here.
            Session("UpdChk") = gupdchk
            ret = True
        Catch ex As Exception
            If Dbconect = True Then
                db.RollbackTransaction()    'ロールバック
                db.Disconnect()     'DBクローズ
            End If
            Call JMsgBox("Data_Updatet", ex.Message)
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' Runs inside the caller's connection and transaction: it neither begins nor commits.
    ''' Session("UpdChk") is updated as soon as the statement affects a row, before the caller
    ''' commits. The zero-row case and any other error are logged, then rethrown.
    ''' </summary>
    Private Function Data_Update(db As OdbcDbIf) As Boolean
        Dim sql As String = ""
        Dim ret As Boolean = False
        Dim method As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        Dim nowtime As Date = Date.Now

        '他端末でのデータ更新チェック
        gupdchk(0) = nowtime.ToString("yyyy/MM/dd HH:mm:ss") & nowtime.Millisecond.ToString("000")
        ' Same stamp as in the other Data_Update: 19 characters plus three millisecond digits,
        ' cut to 20.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'SQL作成
            sql = Sql_Update_Set_01()

            'UPDATE実行
            If db.ExecuteSql5(sql, -1) = 0 Then
                'エラーの場合
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '更新完了スナップショット保存
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            ret = True
        Catch ex As Exception
            Dim userhost As String = HttpContext.Current.Request.UserHostAddress
            Dim useragent As String = Request.Browser.Browser + Request.Browser.Version

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userhost, useragent, guserid, "H01画2", method, ex.Source, ex.Message))
            Throw ex

        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Copies the page keys into cf and clears all 15 markers. It then calls cf in a fixed order
    ''' and sets "ERR" on one label for each error code that Exist finds. Finally it flags pm and
    ''' opens the print window. It returns True only if every step ran; any exception is shown with
    ''' JMsgBox and returns False.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False

        Dim cf As ClsCheck = New ClsCheck
        ' Open is called outside the Try, so an exception from it reaches the caller and the
        ' Finally that calls Close is not entered.
        cf.Open()

        cf.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        cf.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        cf.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        cf.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        cf.gdiv = gdiv

        Try
            'エラーラベルの初期化
            H0021MK.Text = ""
            ' Clearing before the checks means a marker from an earlier postback disappears once
            ' its error is gone.
            H0031MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0061MK.Text = ""
            H0063MK.Text = ""
            H0064MK.Text = ""
            H0065MK.Text = ""
            H0066MK.Text = ""
            H0081MK.Text = ""
            H0101MK.Text = ""
            H0111MK.Text = ""
            H0121MK.Text = ""
            H0141MK.Text = ""
            H0171MK.Text = ""

            'チェック用ワークの削除
            cf.HJERR削()
            ' The Exist lookups below name "HJERR", so they must come after this sequence of calls
            ' on cf, whose order is kept as written.
            cf.HJERRW削()

            'チェック内部作成（引数なしでﾁｪｯｸフラグを更新しない）
            cf.H01CHK2(0)

            'スーパーエラー判定処理
            cf.HJERR作(15)

            'エラーラベルの表示
            If cf.Exist(1, "EH01051", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                ' Each lookup passes 1, one error code, "HJERR", "ERRCD" and the condition 正誤 =
                ' '×'. The codes do not map to the labels in order: EH01062 marks H0064MK and
                ' EH01066 marks H0063MK. EH01056, EH01059 to EH01061 and EH01067 are not looked
                ' up.
                H0021MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01052", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0031MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01053", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0041MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01054", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0042MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01055", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0061MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01057", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0065MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01058", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0081MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01062", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0064MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01063", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0121MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01064", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0101MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01065", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0111MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01066", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0063MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01068", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0141MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01069", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0066MK.Text = "ERR"
            End If

            If cf.Exist(1, "EH01070", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0171MK.Text = "ERR"
            End If

            ' Written back to Session("Param") before the window opens, so the next request sees
            ' gikbn1 as 1.
            pm.gikbn1 = 1
            Session("Param") = pm
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True

        Catch ex As Exception
            Call JMsgBox("Data_Check", ex.Message)
        Finally
            ' Runs on success and on error alike, so cf is closed once Open has returned.
            cf.Close()
        End Try
    End Function

    ''' <summary>
    ''' Every column of HENY01 is aliased with a "tb1_" prefix, including UPDCHK. The rows are
    ''' filtered by year, prefecture and insurer.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim sql As String = ""

        'メインテーブル（帳票設計＿厚生連情報）
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.H0040 as tb1_H0040"
        sql += ",tb1.H0043 as tb1_H0043"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0137 as tb1_H0137"
        sql += ",tb1.H0022 as tb1_H0022"
        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0160 as tb1_H0160"
        sql += ",tb1.H0901 as tb1_H0901"
        sql += ",tb1.H0039 as tb1_H0039"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0093 as tb1_H0093"
        sql += ",tb1.H0038 as tb1_H0038"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0136 as tb1_H0136"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0143 as tb1_H0143"
        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0044 as tb1_H0044"
        sql += ",tb1.H0101_A as tb1_H0101_A"
        sql += ",tb1.H0138 as tb1_H0138"
        sql += ",tb1.H0139 as tb1_H0139"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0064 as tb1_H0064"
        sql += ",tb1.H0065 as tb1_H0065"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0074 as tb1_H0074"
        sql += ",tb1.H0075 as tb1_H0075"
        sql += ",tb1.H0066 as tb1_H0066"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0082 as tb1_H0082"
        sql += ",tb1.H0083 as tb1_H0083"
        sql += ",tb1.H0084 as tb1_H0084"
        sql += ",tb1.H0085 as tb1_H0085"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0094 as tb1_H0094"
        sql += ",tb1.H0095 as tb1_H0095"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0144 as tb1_H0144"
        sql += ",tb1.H0145 as tb1_H0145"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0124 as tb1_H0124"
        sql += ",tb1.H0125 as tb1_H0125"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0173 as tb1_H0173"
        sql += ",tb1.H0174 as tb1_H0174"
        sql += ",tb1.H0175 as tb1_H0175"
        sql += ",tb1.H0309 as tb1_H0309"
        sql += ",tb1.UPDCHK as tb1_UPDCHK"

        sql += " from HENY01 as tb1"
        ' NENDO is compared as a quoted string made by concatenating gﾈﾝﾄﾞ. TCD and HCD are
        ' compared as bare numbers without padding, so 5 and 42 give "TCD =  5" and "HCD =  42".
        ' BETWEEN is inclusive: insurer 300 or 887 can match, but 42 yields no row, and Data_Set
        ' then leaves the form unfilled.
        sql += "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' " & " and  tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and " & " tb1.HCD" & " between 300 and 887"
        sql += ";"

        Return sql
    End Function

End Class
