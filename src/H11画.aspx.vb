' Loads one HENY12 row, chosen by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ from the session Param,
' and shows it as read-only formatted amounts under computed headings. From there the user can run
' a check, register, open a specification PDF or go back. Page_Load copies the session values into
' fields and, on the first request only, calls Data_Set, which builds its query with
' Sql_Select_Set and fills the boxes through Gamen_Set. Registration runs Data_Update,
' ClsKousin.H11更 and Data_Set on one shared connection and transaction. Concurrent edits are
' caught through the UPDCHK column: gupdchk(1) holds the value last read, gupdchk(0) holds the new
' stamp, and the array lives in Session("UpdChk") between requests.
Imports System.Web.UI.WebControls

Public Class H11画
    Inherits System.Web.UI.Page

    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String
    Private gchkkey As String
    ''' <summary>
    ''' Nine slots, indexes 0 to 8, of which only 0, 1 and 2 are touched here. Slot 0 is the stamp
    ''' about to be written, slot 1 is the UPDCHK value the row must still hold for an UPDATE to
    ''' match, and slot 2 is only saved and restored around registration.
    ''' </summary>
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    ''' <summary>
    ''' Replaced on every request by the session Param. Data_Check writes it back to the session
    ''' with gikbn1 changed.
    ''' </summary>
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Response.Redirect with one argument ends the request, so the field copies below run only
        ' when a Param exists.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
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
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") _
                & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                & gdiv.ToString("d2")
        '排他処理用後更新時間文字列の取得
        If Not (Session("UpdChk") Is Nothing) Then
            ' Restores the concurrency stamps kept from the previous request. Without this,
            ' gupdchk(1) would be empty on a postback and the UPDATE's UPDCHK condition would
            ' match nothing.
            gupdchk = CType(Session("UpdChk"), String())
        End If
        ' Setup runs only on the first request. On postbacks the texts and OnClientClick values
        ' set here come back from view state, and 戻るボタン_Click relies on that.
        If IsPostBack = False Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When locked, the register and check buttons are hidden and the back button loses its
            ' confirm prompt. 戻るボタン_Click then redirects straight away on the gLock test.
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            ' Every amount box is read-only, so the user cannot edit any of these values on this
            ' page; NENDO is filled but hidden.
            NENDO.ReadOnly = True                          '年度
            NENDO.Visible = False
            H0011.ReadOnly = True                         'Ｈ0011	情報変更年月日
            H0021.ReadOnly = True                         'Ｈ0021	情報変更回数
            H0031.ReadOnly = True                         'Ｈ0031	新規資格年月日前期
            H0041.ReadOnly = True                         'Ｈ0041	旧被用者保険前期 E001056
            H0042.ReadOnly = True                         'Ｈ0042	旧被用者保険前期 E001057
            H0051.ReadOnly = True                         'Ｈ0051	旧被用者保険後期 E001064
            H0052.ReadOnly = True                         'Ｈ0052	旧被用者保険後期 E001065
            H0061.ReadOnly = True                         'Ｈ0061	非自発的離職者特例前期 E001072
            H0062.ReadOnly = True                         'Ｈ0062	非自発的離職者特例前期 E001073
            H0141.ReadOnly = True                         'Ｈ0141	75歳↑旧被用者保険前期 E001150
            H0142.ReadOnly = True                         'Ｈ0142	75歳↑旧被用者保険前期 E001151
            H0171.ReadOnly = True                         'Ｈ0171	基金拠出金前期 E001171
            H0172.ReadOnly = True                         'Ｈ0172	基金拠出金前期 E001172
            H0151.ReadOnly = True                         'Ｈ0151	75歳↑旧被用者保険後期 E001178
            H0152.ReadOnly = True                         'Ｈ0152	75歳↑旧被用者保険後期 E001179
            H0091.ReadOnly = True                         'Ｈ0091	75歳↑退職者医療制度前期 E001101
            H0092.ReadOnly = True                         'Ｈ0092	75歳↑退職者医療制度前期 E001102
            H0121.ReadOnly = True                         'Ｈ0121	75歳↑退職者医療制度後期 E001136
            H0122.ReadOnly = True                         'Ｈ0122	75歳↑退職者医療制度後期 E001137
            H0131.ReadOnly = True                         'Ｈ0131	75歳↑普通経費調整後期 E001143
            H0132.ReadOnly = True                         'Ｈ0132	75歳↑普通経費調整後期 E001144
            H0301.ReadOnly = True                         'Ｈ0301	情報変更（前期分以前） E001222
            H0302.ReadOnly = True                         'Ｈ0302	情報変更（後期分以前） E001223
            ' Selecting the whole text on focus lets a typed value replace the old one instead of
            ' being appended to it.
            NENDO.Attributes.Add("onfocus", "this.select();") '年度
            H0011.Attributes.Add("onfocus", "this.select();") 'Ｈ0011	情報変更年月日
            H0021.Attributes.Add("onfocus", "this.select();") 'Ｈ0021	情報変更回数
            H0031.Attributes.Add("onfocus", "this.select();") 'Ｈ0031	新規資格年月日前期
            H0041.Attributes.Add("onfocus", "this.select();") 'Ｈ0041	旧被用者保険前期 E001056
            H0042.Attributes.Add("onfocus", "this.select();") 'Ｈ0042	旧被用者保険前期 E001057
            H0051.Attributes.Add("onfocus", "this.select();") 'Ｈ0051	旧被用者保険後期 E001064
            H0052.Attributes.Add("onfocus", "this.select();") 'Ｈ0052	旧被用者保険後期 E001065
            H0061.Attributes.Add("onfocus", "this.select();") 'Ｈ0061	非自発的離職者特例前期 E001072
            H0062.Attributes.Add("onfocus", "this.select();") 'Ｈ0062	非自発的離職者特例前期 E001073
            H0141.Attributes.Add("onfocus", "this.select();") 'Ｈ0141	75歳↑旧被用者保険前期 E001150
            H0142.Attributes.Add("onfocus", "this.select();") 'Ｈ0142	75歳↑旧被用者保険前期 E001151
            H0171.Attributes.Add("onfocus", "this.select();") 'Ｈ0171	基金拠出金前期 E001171
            H0172.Attributes.Add("onfocus", "this.select();") 'Ｈ0172	基金拠出金前期 E001172
            H0151.Attributes.Add("onfocus", "this.select();") 'Ｈ0151	75歳↑旧被用者保険後期 E001178
            H0152.Attributes.Add("onfocus", "this.select();") 'Ｈ0152	75歳↑旧被用者保険後期 E001179
            H0091.Attributes.Add("onfocus", "this.select();") 'Ｈ0091	75歳↑退職者医療制度前期 E001101
            H0092.Attributes.Add("onfocus", "this.select();") 'Ｈ0092	75歳↑退職者医療制度前期 E001102
            H0121.Attributes.Add("onfocus", "this.select();") 'Ｈ0121	75歳↑退職者医療制度後期 E001136
            H0122.Attributes.Add("onfocus", "this.select();") 'Ｈ0122	75歳↑退職者医療制度後期 E001137
            H0131.Attributes.Add("onfocus", "this.select();") 'Ｈ0131	75歳↑普通経費調整後期 E001143
            H0132.Attributes.Add("onfocus", "this.select();") 'Ｈ0132	75歳↑普通経費調整後期 E001144
            H0301.Attributes.Add("onfocus", "this.select();") 'Ｈ0301	情報変更（前期分以前） E001222
            H0302.Attributes.Add("onfocus", "this.select();") 'Ｈ0302	情報変更（後期分以前） E001223
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")        '年度
            ' VB converts the string to a Date for this comparison. For that one 年度 value, both
            ' sub-headings are built from a date five months later than gﾈﾝﾄﾞ; for every other
            ' value they use gﾈﾝﾄﾞ itself.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                Text003.Text = "(" + cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度単年度分)"  '見出し
                Text001.Text = "(" + cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度単年度分)"  '見出し
            Else
                Text003.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"  '見出し
                Text001.Text = "(" + cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度単年度分)"  '見出し
            End If
            ' The settlement headings name the year two before the base date: a base year Y gives
            ' Y−2. For this one value, five months are added before going back two years.
            If gﾈﾝﾄﾞ = "2021/01/01" Then
                Text004.Text = "(" + cm.GetWareki(DateAdd("yyyy", -2, DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd")) + "年度精算額・調整金額)" '見出し
                Text002.Text = "(" + cm.GetWareki(DateAdd("yyyy", -2, DateAdd("M", 5, gﾈﾝﾄﾞ)).ToString("yyyyMMdd")) + "年度精算額・調整金額)" '見出し
            Else
                Text004.Text = "(" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額・調整金額)" '見出し
                Text002.Text = "(" + cm.GetWareki(DateAdd("yyyy", -2, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度精算額・調整金額)" '見出し
            End If
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険　療養給付費等負担金算出表"  '見出し
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険　療養給付費等負担金算出表"  '見出し
            End If
            'ターゲット、ヘルプの設定
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TCD.Text is the number padded to two digits, so 5 becomes "05" and the condition
            ' becomes "TCD = 05". HCD is padded to three digits in the same way, so 7 becomes
            ' "007".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Fills the boxes and gupdchk from the database. If no row matches, the boxes keep
            ' their markup values and gupdchk(1) is not set from the table.
            Data_Set()

            'フォーカス設定
            For Each ctl1 In Page.Controls
                For Each ctl2 In ctl1.Controls
                    ' Access to ReadOnly is late-bound. AndAlso makes sure it is evaluated only
                    ' after the type test has confirmed a TextBox.
                    If ctl2.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (ctl2.Visible = True And ctl2.ReadOnly = False) Then
                        ctl2.Focus()
                        Exit For
                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Opens and closes its own "kokuho" connection and reports failures with an alert instead of
    ''' raising them. The overload that takes a db is the one used inside a transaction.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim Rd As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""
        Dim db As New OdbcDbIf
        Data_Set = False

        'SELECT文の設定
        sql = Sql_Select_Set()

        Try
            'ODBC接続
            db.Connect("kokuho")

            'SELECT実行
            Rd = db.ExecuteSql2(sql, -1)

            '表示設定
            If Rd.HasRows = True Then
                ' Only the first row is read; the key columns in the WHERE clause pick one record.
                Rd.Read()
                Gamen_Set(Rd)
            End If
            'ODBC切断
            db.Disconnect()

            Rd.Dispose()
            Data_Set = True

        Catch ex As Exception
            If Rd IsNot Nothing Then Rd.Dispose()
            db.Disconnect()
            ' The error ends here with an alert, so Page_Load continues to the focus loop.
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Uses the caller's open connection and leaves connecting, committing and disconnecting to the
    ''' caller. A failure is logged and thrown again, so 登録ボタン_Click can roll back the whole
    ''' transaction.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim Rd As Odbc.OdbcDataReader = Nothing
        Dim sql As String = ""
        Data_Set = False
        Dim mBase As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        'SELECT文の設定
        sql = Sql_Select_Set()

        Try
            'SELECT実行
            Rd = db.ExecuteSql2(sql, -1)

            '表示設定
            If Rd.HasRows = True Then
                Rd.Read()
                Gamen_Set(Rd)
            End If
            Rd.Dispose()
            Data_Set = True

        Catch ex As Exception
            Dim host = System.Web.HttpContext.Current.Request.UserHostAddress  'エラーログ用
            Dim brwsr As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, host, brwsr, guserid, "H11画", mBase, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Runs the UPDATE in a transaction on its own connection. A zero-row result throws before the
    ''' commit, so nothing is written and gupdchk(1) keeps its old value.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim sql As String = ""
        Dim db As New OdbcDbIf
        Dim ConFlg As Boolean = False
        Data_Update = False

        Dim dt As DateTime = Date.Now()
        ' The format gives 19 characters, then the millisecond is appended padded to three digits.
        ' Substring(0, 20) keeps only its first digit. For example, 12:34:56 and 789 ms gives
        ' "…12:34:56789", which is cut to "…12:34:567", and 7 ms gives "…12:34:560". Three digits
        ' are always appended, so the string is never shorter than 20.
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        ' Later comparisons depend on this exact 20-character stamp, because it becomes both the
        ' stored UPDCHK and the next expected value.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'ODBC接続
            db.Connect("kokuho")
            ConFlg = True

            db.BeginTransaction()

            'UPDATE実行
            sql = Sql_Update_Set_01()
            ' Zero rows changed means UPDCHK no longer equals gupdchk(1): another session wrote
            ' the row after it was read, or the row is gone.
            If db.ExecuteSql5(sql, -1) = 0 Then
                '更新がかからず(排他でかかったりして)、影響行数が0件の場合、コミットせずエラーを発生させる
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            db.CommitTransaction()

            'ODBC切断
            db.Disconnect()

            'コミットが出来た場合は、入力した更新時間をシステムが取得した更新時間にすり替える
            gupdchk(1) = gupdchk(0)
            ' After a commit the row's UPDCHK equals gupdchk(0). Moving that value into slot 1
            ' lets the next registration in this session match the row again.
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            ' ConFlg keeps the code from rolling back or disconnecting when Connect itself failed.
            If ConFlg = True Then
                'ロールバック
                db.RollbackTransaction()
                'ODBC切断
                db.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Neither commits nor disconnects. gupdchk(1) and the session take the new stamp before the
    ''' caller commits, so the caller must restore them if any later step fails.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim sql As String = ""
        Data_Update = False
        Dim mBase As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dt As DateTime = Date.Now()
        gupdchk(0) = dt.ToString("yyyy/MM/dd HH:mm:ss") & dt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'UPDATE実行
            sql = Sql_Update_Set_01()
            If db.ExecuteSql5(sql, -1) = 0 Then
                '更新がかからず(排他でかかったりして)、影響行数が0件の場合、コミットせずエラーを発生させる
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'コミットが出来た場合は、入力した更新時間をシステムが取得した更新時間にすり替える
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True

        Catch ex As Exception
            Dim host = System.Web.HttpContext.Current.Request.UserHostAddress  'エラーログ用
            Dim brwsr As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, host, brwsr, guserid, "H11画", mBase, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Clears the error marks, runs the checks through ClsCheck, then sets "ERR" beside each field
    ''' group whose error code is found with 正誤 '×'. ck.Close runs in Finally, whether the checks
    ''' succeed or fail.
    ''' </summary>
    Private Function Data_Check() As Boolean

        Dim hs As Boolean = False

        Dim ck As New ClsCheck
        ck.Open()
        ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ck.gdiv = gdiv

        Try
            ' Clearing the marks first means a field that now passes loses an "ERR" left over from
            ' an earlier check.
            H0041MK.Text = ""
            H0051MK.Text = ""
            H0091MK.Text = ""
            H0121MK.Text = ""
            H0141MK.Text = ""
            H0171MK.Text = ""
            H0301MK.Text = ""

            ck.HJERR削()
            ck.HJERRW削()

            'チェック処理
            ck.H11CHK(0)
            ck.HJERR作(7)

            ' Seven codes map one-to-one to seven mark labels. A code not listed here gets no mark
            ' on this page.
            If ck.Exist(1, "EH11001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0041MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0051MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0091MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0121MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0141MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0171MK.Text = "ERR"
            End If
            If ck.Exist(1, "EH11009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then         ' Ｅラベル有り？True:有り False:無し
                H0301MK.Text = "ERR"
            End If

            'エラー出力画面をオープン
            pm.gikbn1 = 1
            ' The changed gikbn1 is written back into the session Param, where the next page can
            ' read it.
            Session("Param") = pm
            ' The error print window opens after every check that completes, even when no mark was
            ' set.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            hs = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ck.Close()
        End Try

        Return hs

    End Function
    ''' <summary>
    ''' Builds a SELECT over all amount columns plus UPDCHK. Each column is aliased with the prefix
    ''' tb1_ because Gamen_Set reads the values by those alias names.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sql As String = ""

        'SELECT
        sql = "select "

        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0011 as tb1_H0011"
        sql += ",tb1.H0021 as tb1_H0021"
        sql += ",tb1.H0031 as tb1_H0031"
        sql += ",tb1.H0041 as tb1_H0041"
        sql += ",tb1.H0042 as tb1_H0042"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0141 as tb1_H0141"
        sql += ",tb1.H0142 as tb1_H0142"
        sql += ",tb1.H0171 as tb1_H0171"
        sql += ",tb1.H0172 as tb1_H0172"
        sql += ",tb1.H0151 as tb1_H0151"
        sql += ",tb1.H0152 as tb1_H0152"
        sql += ",tb1.H0091 as tb1_H0091"
        sql += ",tb1.H0092 as tb1_H0092"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0301 as tb1_H0301"
        sql += ",tb1.H0302 as tb1_H0302"
        sql += ",tb1.UPDCHK as tb1_UPDCHK"

        'FROM
        sql += " from HENY12 as tb1"

        'WHERE
        sql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "'"
        ' The row must match year, both codes and an HCD range of 1 to 299 (001 is the number 1).
        ' A gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside that range returns no rows.
        sql += "  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql += "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        'Fake Sec用HCD抽出条件に追加
        sql += " and  tb1.HCD between 001 and 299"
        sql += ";"

        Sql_Select_Set = sql

    End Function
    ''' <summary>
    ''' Formats each amount with group separators: 1234567 shows as "1,234,567" and 0 as "0". A NULL
    ''' column shows "0". IIf evaluates both branches, so the format call also runs on DBNull
    ''' values.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As System.Data.Odbc.OdbcDataReader) As Boolean

        '============
        '項目に取得したレコードの値を表示 
        '============
        H0011.Text = IIf(IsDBNull(Rd.Item("tb1_H0011")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0011")), "0")
        H0021.Text = IIf(IsDBNull(Rd.Item("tb1_H0021")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0021")), "0")
        H0031.Text = IIf(IsDBNull(Rd.Item("tb1_H0031")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0031")), "0")
        H0041.Text = IIf(IsDBNull(Rd.Item("tb1_H0041")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0041")), "0")
        H0042.Text = IIf(IsDBNull(Rd.Item("tb1_H0042")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0042")), "0")
        H0051.Text = IIf(IsDBNull(Rd.Item("tb1_H0051")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0051")), "0")
        H0052.Text = IIf(IsDBNull(Rd.Item("tb1_H0052")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0052")), "0")
        H0061.Text = IIf(IsDBNull(Rd.Item("tb1_H0061")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0061")), "0")
        H0062.Text = IIf(IsDBNull(Rd.Item("tb1_H0062")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0062")), "0")
        H0141.Text = IIf(IsDBNull(Rd.Item("tb1_H0141")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0141")), "0")
        H0142.Text = IIf(IsDBNull(Rd.Item("tb1_H0142")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0142")), "0")
        H0171.Text = IIf(IsDBNull(Rd.Item("tb1_H0171")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0171")), "0")
        H0172.Text = IIf(IsDBNull(Rd.Item("tb1_H0172")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0172")), "0")
        H0151.Text = IIf(IsDBNull(Rd.Item("tb1_H0151")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0151")), "0")
        H0152.Text = IIf(IsDBNull(Rd.Item("tb1_H0152")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0152")), "0")
        H0091.Text = IIf(IsDBNull(Rd.Item("tb1_H0091")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0091")), "0")
        H0092.Text = IIf(IsDBNull(Rd.Item("tb1_H0092")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0092")), "0")
        H0121.Text = IIf(IsDBNull(Rd.Item("tb1_H0121")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0121")), "0")
        H0122.Text = IIf(IsDBNull(Rd.Item("tb1_H0122")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0122")), "0")
        H0131.Text = IIf(IsDBNull(Rd.Item("tb1_H0131")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0131")), "0")
        H0132.Text = IIf(IsDBNull(Rd.Item("tb1_H0132")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0132")), "0")
        H0301.Text = IIf(IsDBNull(Rd.Item("tb1_H0301")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0301")), "0")
        H0302.Text = IIf(IsDBNull(Rd.Item("tb1_H0302")) = False, _
                        String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0302")), "0")

        ' After a read, slot 0 is empty and slot 1 holds the row's current UPDCHK. The next UPDATE
        ' must match that value.
        gupdchk(0) = ""
        gupdchk(1) = Rd.Item("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Return True

    End Function
    Private Function Gamen_Check() As Boolean

        Dim errcnt As Integer = 0
        Gamen_Check = False

        'データチェック
        Dim errOBJ As TextBox = Nothing

        '============
        'データチェック対象項目をチェックし、ｴﾗｰがあった場合その項目にﾌｫｰｶｽを当てエラーMSGを表示する。 
        '============
        If errcnt <> 0 Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            errOBJ.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes every amount box back, together with the new stamp gupdchk(0). The WHERE clause uses
    ''' the same key and HCD range as the SELECT, and adds UPDCHK = gupdchk(1) as the concurrency
    ''' guard.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        '============
        '修正処理を行うSQL文を作成する 
        '============

        Dim sql As String = ""

        sql = "UPDATE HENY12 SET "
        ' Decimal.Parse accepts the separators that Gamen_Set added, so "1,234,567" becomes
        ' 1234567. Text that is not a number throws, and the caller's error handling takes over.
        sql += " H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        sql += ",H0021 =  " & Decimal.Parse(H0021.Text).ToString()
        sql += ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        sql += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        sql += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString()
        sql += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        sql += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        sql += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        sql += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        sql += ",H0141 =  " & Decimal.Parse(H0141.Text).ToString()
        sql += ",H0142 =  " & Decimal.Parse(H0142.Text).ToString()
        sql += ",H0171 =  " & Decimal.Parse(H0171.Text).ToString()
        sql += ",H0172 =  " & Decimal.Parse(H0172.Text).ToString()
        sql += ",H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        sql += ",H0152 =  " & Decimal.Parse(H0152.Text).ToString()
        sql += ",H0091 =  " & Decimal.Parse(H0091.Text).ToString()
        sql += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        sql += ",H0121 =  " & Decimal.Parse(H0121.Text).ToString()
        sql += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString()
        sql += ",H0131 =  " & Decimal.Parse(H0131.Text).ToString()
        sql += ",H0132 =  " & Decimal.Parse(H0132.Text).ToString()
        sql += ",H0301 =  " & Decimal.Parse(H0301.Text).ToString()
        sql += ",H0302 =  " & Decimal.Parse(H0302.Text).ToString()
        sql += ",UPDCHK = '" & gupdchk(0) & "'"
        'WHERE
        sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        sql += "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        sql += "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        'Fake Sec用HCD抽出条件に追加
        sql += " and  HCD between 001 and 299"
        ' This condition makes a stale page update zero rows instead of overwriting a newer write.
        sql += " AND UPDCHK = '" & gupdchk(1) & "'"
        sql += ";"

        Sql_Update_Set_01 = sql

    End Function


    ''' <summary>
    ''' Only runs the checks and shows their marks; nothing is saved.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        'エラーチェック
        Data_Check()

    End Sub

    ''' <summary>
    ''' Gamen_Check decides whether registration goes ahead. The three stamp slots are copied first,
    ''' so they can be put back if the transaction fails.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim mBase As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        If Gamen_Check() = False Then Exit Sub

        Dim db As New OdbcDbIf

        ' The copy is needed because Data_Update(db) changes gupdchk(1) and the session before the
        ' commit.
        Dim backup_updchk() As String = {String.Empty, String.Empty, String.Empty}
        backup_updchk(0) = gupdchk(0)
        backup_updchk(1) = gupdchk(1)
        backup_updchk(2) = gupdchk(2)
        ' The row is updated, the totals are rebuilt by ClsKousin, and the row is re-read, all on
        ' one connection in one transaction. A failure at any step rolls back all three. Clearing
        ' 戻るボタン.OnClientClick after the commit marks the entry as saved; the back button reads
        ' that mark.
        Try
            ' ODBC接続
            db.Connect("kokuho")

            ' トランザクション開始
            db.BeginTransaction()

            ''オープン中のデータがあった場合にロールバックする為、タイトル部品の設定より先に行います
            Data_Update(db)

            '手引き表には「入力作成区分」の項目がないので、データの更新は行わない

            Dim cls As New ClsKousin(db)
            ' ClsKousin receives the same key fields as the page and works through the shared db
            ' opened above.
            With cls
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            End With
            cls.H11更(0)

            ' Reading the row again inside the transaction shows the committed values and leaves
            ' gupdchk(1) equal to the row's UPDCHK.
            Data_Set(db)

            ' コミット処理
            db.CommitTransaction()
            戻るボタン.OnClientClick = ""
            ' Only one alert per response is registered, because JMsgBox always uses the key
            ' "Mess1".
            JMsgBox("データ登録", "入力したデータを登録しました。")

            戻るボタン.Focus()

        Catch ex As Exception
            ' After a rollback the row keeps its old UPDCHK. Putting slot 1 back to that old value
            ' lets a retry match it; keeping the new stamp would make every retry update zero
            ' rows.
            gupdchk(0) = String.Empty
            gupdchk(1) = backup_updchk(1)
            gupdchk(2) = backup_updchk(2)
            Session("UpdChk") = gupdchk
            ' ロールバック
            db.RollbackTransaction()
            Dim host = System.Web.HttpContext.Current.Request.UserHostAddress  'エラーログ用
            Dim brwsr As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, host, brwsr, guserid, "H11画", mBase, ex.Source, ex.Message))
            JMsgBox(mBase, ex.Message)
        Finally
            ' ODBC切断
            db.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' The file name carries the four-digit year of gﾈﾝﾄﾞ. A base year Y opens "PDF/H110000_Y.pdf".
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        Window_Open("PDF/H110000_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' Three outcomes: locked pages just return, registered entries run ClsHan.HS画 and log, and
    ''' unregistered entries may delete the row before logging a cancel. All of them end with the
    ''' same redirect to gmenu, or to HMENU1.aspx when gmenu is empty.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' An empty OnClientClick marks either a successful registration in this page's life or a
        ' lock; the lock case has already redirected above.
        If 戻るボタン.OnClientClick = "" Then
            Dim cls As New ClsHan
            ' Passes the key fields plus the fixed values 0, 0, 1 and 299. The last two match the
            ' HCD range used by the queries here.
            cls.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１１", "")
        Else
            Dim db As New OdbcDbIf

            Dim sql As String
            ' Deletes the HENY12 row for this key, without the HCD range or UPDCHK conditions used
            ' elsewhere.
            sql = "Delete From HENY12 Where NENDO ='" & gﾈﾝﾄﾞ & "' " &
                  "And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " " &
                  "And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The delete runs only when FLG27 for the same key is 0; any other value keeps the
            ' row.
            Dim flg27 As Decimal = cm.Refer2("変更有無表", "FLG27", "NENDO ='" & gﾈﾝﾄﾞ & "' " &
                                                            "And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " " &
                                                            "And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

            If flg27 = 0 Then
                db.Connect("kokuho")
                Try
                    db.ExecuteSql5(sql, -1)
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１１（キャンセル）", "")
        End If
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' Registers a startup script that opens pName in a 900×750 window named pTitle when the page
    ''' loads in the browser.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim rnd As New Random
        ' The key is a random number from 0 to 99998, e.g. 42 gives "Key00042".
        ' RegisterStartupScript skips a second registration that has the same type and key.
        Dim key As Integer = rnd.Next(99999)
        Dim stbuf As String = "<script type='text/javascript'>" &
                              "window.open('" & pName & "','" & pTitle & "'," &
                              "'scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" &
                              "</script>"
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & key.ToString("00000"), stbuf)
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 as two lines of one browser alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Doubles backslashes and removes line breaks and both kinds of quote, so pMsg2 fits
        ' inside a single-quoted JavaScript string. For example, a'b\c becomes ab\\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first message registered in a response is shown;
        ' later calls in the same request are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", _
                                               "<script type='text/javascript'>" & _
                                               "alert('" & pMsg1 & "\n" & pMsg2 & "'); " & _
                                               "</script>")
    End Sub

End Class
