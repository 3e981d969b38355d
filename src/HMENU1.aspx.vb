Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    '   Page Load
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Cookie fields are read only on the first request of a page visit. Postbacks rely
            ' entirely on the session copy.
            If Not IsPostBack AndAlso Request.Cookies("klparam") IsNot Nothing Then     'TOPMENUから
                Dim wCook As String = Request.Cookies("klparam").Value
                ' Fields are comma-separated by position: 0 user ID, 1 prefecture number, 2
                ' insurer number, 3 processing month, 4 fiscal year, 5 deployment type, 6 and 7
                ' stored as-is, 8 DB key, and optionally 12.
                Dim wK() As String = wCook.Split(","c)
                '同じログイン(同じクッキー)なら、保険者番号の変更等を残すためセッションを使う
                If wK.Length >= 9 AndAlso (Session("Param") Is Nothing OrElse CType(Session("Param"), ClsCommon.Param_Struct).gklpara <> wCook) Then
                    ' dkey stays 0 when the first field is skipped, so the DSN then becomes
                    ' "kl000".
                    Dim dkey As Integer = 0
                    If wK(0) <> Nothing Then
                        guserid = wK(0)                                             ';ログインユーザーID
                        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = CInt(wK(1))                               ';県番号
                        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(wK(2))                                  ';保険者番号
                        gﾈﾝｹﾞﾂ = CDate(wK(3))                                       ';現在処理年月
                        gﾈﾝﾄﾞ = CDate(wK(4))                                        ';現在処理年度
                        gdiv = CInt(wK(5))                                          ';導入形態区分
                        gken = wK(6)
                        ggap = wK(7)
                        dkey = CInt(wK(8))                                          'ＤＢ接続先Key
                        ' Field 12 is read only when the cookie has at least 13 fields. Otherwise
                        ' gopt3 keeps its current value.
                        If wK.Length > 12 Then gopt3 = wK(12)
                    End If
                    ' A fresh parameter set replaces the session copy only when the cookie text
                    ' differs from the stored gklpara. The same cookie keeps earlier in-session
                    ' changes such as a switched insurer number.
                    pm = New ClsCommon.Param_Struct
                    pm.gklpara = wCook
                    pm.guserid = guserid
                    pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    pm.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                    pm.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    pm.gdiv = gdiv
                    pm.gmenu = "HMENU1.aspx"
                    pm.gmenu1 = ""
                    pm.gmenu2 = ""
                    pm.gmenu3 = ""
                    pm.gken = gken
                    pm.ggap = ggap
                    pm.gopt3 = gopt3
                    pm.gikbn1 = 0
                    pm.gikbn2 = 0
                    pm.gikbn3 = 0
                    pm.gskbn1 = ""
                    pm.gskbn2 = ""
                    pm.gskbn3 = ""
                    Session("Param") = pm
                    ' The DB key is padded to three digits. For example, 8 gives "kl008".
                    Session("DSN") = "kl" + dkey.ToString("d3")
                    ' Dropping the saved menu state forces the initial-state branch below for the
                    ' new login.
                    Session.Remove("HMENU1")
                End If
            End If
            ' No parameter set means the session expired or the page was opened without the
            ' cookie. The visit is logged with IP, browser, session ID and user, then sent to the
            ' login page.
            If Session("Param") Is Nothing Then
                Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim ws As String = Request.Browser.Browser + Request.Browser.Version
                Dim wUserid As String = guserid
                If Session("USERID") IsNot Nothing Then
                    wUserid = Session("USERID")
                End If
                Dim ps As String = "USERIP=" & wIP & " BROWSER=" & ws & " SSID=" & Session.SessionID & " USER=" & wUserid
                cm.LogWrite(ps & " HMENU1_timeout")
                ' Redirect ends the response by throwing ThreadAbortException. The empty Catch
                ' below swallows it, so the code after this does not run for a timed-out session.
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                pm = Session("Param")
            End If
            ' The session values are copied into page-level variables, which the routines below
            ' and the button logic read.
            gklpara = pm.gklpara
            guserid = pm.guserid
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
            gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
            gdiv = pm.gdiv
            gken = pm.gken
            ggap = pm.ggap
            gopt2 = pm.gopt2
            gopt3 = pm.gopt3
            gmenu = pm.gmenu
            gmenu1 = pm.gmenu1
            gmenu2 = pm.gmenu2
            gmenu3 = pm.gmenu3
            gikbn1 = pm.gikbn1
            gikbn2 = pm.gikbn2
            gikbn3 = pm.gikbn3
            gskbn1 = pm.gskbn1
            gskbn2 = pm.gskbn2
            gskbn3 = pm.gskbn3
            If Not IsPostBack Then
                NENDO.ReadOnly = True                                               '年度
                TCD.ReadOnly = True                                                 '都道府県番号
                TNM.ReadOnly = True                                                 '都道府県名
                HNM.ReadOnly = True                                                 '保険者名
                ' When the fiscal year is exactly 2019/01/01, the displayed year is taken from
                ' five months later (2019/06/01) before converting to the Japanese era.
                If gﾈﾝﾄﾞ = CDate("2019/01/01") Then                                   '平成２９年度制度改正（附則）
                    NENDO.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
                Else
                    NENDO.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
                End If
                TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
                ' The lookup filter is built from the two-digit text just written to TCD, so TCD
                ' must be set first.
                TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
                HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
                HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
                状況1.ReadOnly = True
                状況2.ReadOnly = True
                状況3.ReadOnly = True
                状況4.ReadOnly = True
                矢1.ReadOnly = True
                矢2.ReadOnly = True
                矢3.ReadOnly = True
            End If
            ' Menu state lives in session key "HMENU1" and is created once. The selection flags
            ' are indexed from 1 to 選択数, with slot 0 unused.
            If Session("HMENU1") Is Nothing Then                                    'セッション無し（初期処理）
                Mn.処理F = 1                                                        '処理状態
                Mn.県計F = 0
                Mn.複保F = 0                                                        '複数保険者
                Mn.継続F = ""
                Mn.再設F = 0
                For i As Integer = 1 To 選択数
                    ' Each ReDim Preserve grows the array by one slot and keeps the earlier flags.
                    ' After the loop the upper bound equals 選択数.
                    ReDim Preserve Mn.選択F(i)
                    Mn.選択F(i) = 0                                                 '選択状態
                Next
                Session("HMENU1") = Mn
            Else
                Mn = Session("HMENU1")
                ' The saved radio choice, multi-insurer flag and checkbox states are pushed back
                ' onto the controls only when the restore flag is 1.
                If Mn.再設F = 1 Then                                                '入力画面・複数選択から戻った時
                    処理1.Checked = (Mn.処理F = 1)
                    処理2.Checked = (Mn.処理F = 2)
                    処理3.Checked = (Mn.処理F = 3)
                    処理4.Checked = (Mn.処理F = 4)
                    処理5.Checked = (Mn.処理F = 5)
                    処理6.Checked = (Mn.処理F = 6)
                    複保.Checked = (Mn.複保F = 1)
                    For i As Integer = 1 To 選択数
                        ' Checkboxes are found by name "SEL_" plus a three-digit number. For
                        ' example, i = 7 finds SEL_007.
                        CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Checked = (Mn.選択F(i) = 1)
                    Next
                End If
                ' The restore flag is cleared at once, so later postbacks keep what the user
                ' changes on screen.
                Mn.再設F = 0
                Session("HMENU1") = Mn
            End If
            ' The multi-insurer flag always follows the checkbox as it stands on this request.
            Mn.複保F = IIf(複保.Checked, 1, 0)
            ' The lock value is fetched only for option values "1" and "2". For other values gLock
            ' keeps whatever value it already holds.
            If gopt3 = "1" Or gopt3 = "2" Then
                gLock = SysLock_Get()
            End If
            ' Button control runs last, after the presence and status routines.
            Prs_有無Set()
            Prs_状況Set()
            Prs_ボタンCtrl()
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ws As String = Request.Browser.Browser + Request.Browser.Version
            ' Unexpected errors are logged with request details and shown to the user. The page is
            ' not redirected.
            cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, wIP, ws, guserid, "HMENU1", "Page_Load", ex.Source, ex.Message))
            JMsgBox("HMENU1_Page_Load", ex.Message)                                 'エラーメッセージ表示
        End Try
    End Sub

    '   ボタンコントロール
    Private Sub Prs_ボタンCtrl()
        ' Every control is reset to disabled first, and the code below enables only what the
        ' current choice allows.
        Prs_ボタンCtrlOff()
        Prs_ClientCtrl()

        If 複保.Checked = True Then
            ' With multiple insurers checked, the per-report logic below is skipped entirely.
            Prs_ボタンCtrlFk()                                                      '複数保険者
        Else
            複数保険者設定.Enabled = False
            複数保険者設定.ForeColor = Color.Gray
            HCD.Enabled = True
            HCD.BackColor = Color.White
            ' An empty insurer box means the multi-insurer mode was just turned off. The login
            ' insurer number and name are restored.
            If HCD.Text = "" Then                                                   '複数保険者から戻した時
                HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
                HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            End If

            'SEL_001～SEL_044 の順の帳票ボタン・有無ラベル・変更有無表のFLG番号
            Dim btn() As Button = {様02, 様04, 様05, 様0600, 様0601, 様0602, 様0801F, 様0801, 様0802F, 様0802FZ, 様0802,
                                   様0803F, 様0803, 様0804F, 様0804, 様0901F, 様0901, 様0902F, 様0902FZ, 様0902, 様0903F, 様0903,
                                   様0904F, 様0904, 様070A, 様070AZ, 様0701, 様0701Z, 様0702, 様0702Z, 様0703, 様0703Z, 様1000,
                                   様1001, 様1002, 様11, 様12, 様0100, 様0102, 交0304, 交0304B, 交0305, 交0305B, 様0801FZ}
            Dim lbl() As Label = {有無Y02, 有無Y04, 有無Y05, 有無Y0600, 有無Y0601, 有無Y0602, 有無Y0801F, 有無Y0801, 有無Y0802F, 有無Y0802FZ, 有無Y0802,
                                  有無Y0803F, 有無Y0803, 有無Y0804F, 有無Y0804, 有無Y0901F, 有無Y0901, 有無Y0902F, 有無Y0902FZ, 有無Y0902, 有無Y0903F, 有無Y0903,
                                  有無Y0904F, 有無Y0904, 有無Y070A, 有無Y070AZ, 有無Y0701, 有無Y0701Z, 有無Y0702, 有無Y0702Z, 有無Y0703, 有無Y0703Z, 有無Y1000,
                                  有無Y1001, 有無Y1002, 有無Y11, 有無Y12, 有無Y0100, 有無Y0102, 有無K0304, 有無K0304B, 有無K0305, 有無K0305B, 有無Y0801FZ}
            ' btn, lbl and flg are parallel arrays: index i belongs to checkbox SEL_(i+1). For
            ' example, i = 4 pairs 様0601, 有無Y0601, flag 55 and SEL_005. Each array has 44 entries,
            ' so 選択数 must not exceed 44.
            Dim flg() As Integer = {1, 2, 3, 4, 55, 56, 6, 10, 7, 57, 37, 8, 40, 9, 43, 13, 17, 14, 58, 46, 15, 49,
                                    16, 52, 20, 59, 21, 60, 22, 61, 23, 62, 24, 25, 26, 27, 28, 30, 32, 31, 34, 33, 35, 63}
            ' These are the buttons that the collection processing (処理1) may enable.
            Dim 集計() As Button = {様02, 様0600, 様0601, 様0602, 様0703}             'データ集計のある帳票

            For i As Integer = 0 To 選択数 - 1
                Dim wOn As Boolean = False
                ' The checks run in order, and a later matching mode overwrites wOn. 処理3 sets
                ' nothing here, so every report button stays disabled.
                If 処理1.Checked = True And gLock = 0 Then wOn = (Array.IndexOf(集計, btn(i)) >= 0)
                If 処理2.Checked = True Or 処理6.Checked = True Then wOn = True     '入力／計算式表示
                ' Print and CSV enable a report only when its entry in the flag table, looked up
                ' by flg(i), is 1.
                If 処理4.Checked = True Or 処理5.Checked = True Then wOn = (g有無f1(flg(i)) = 1)     '印刷／ＣＳＶはデータ有のみ
                If wOn Then
                    btn(i).Enabled = True
                    btn(i).ForeColor = Color.Black
                    If 処理4.Checked = True Then
                        ' Checkboxes are offered for selection only in print mode (処理4).
                        CType(Page.FindControl("SEL_" & (i + 1).ToString("000")), CheckBox).Enabled = True
                    End If
                End If
                ' The presence label is shown for every row, whether or not its button is enabled.
                lbl(i).Visible = True
            Next
            For i As Integer = 1 To 選択数
                Dim chk As CheckBox = CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox)
                ' Disabled checkboxes are also unchecked, so a selection made under another mode
                ' does not carry into this one.
                If chk.Enabled = False Then chk.Checked = False
            Next

            ' The batch button is enabled for collection or 処理3 only when gLock is 0, and for
            ' print mode regardless of the lock.
            If ((処理1.Checked = True Or 処理3.Checked = True) And gLock = 0) Or 処理4.Checked = True Then
                一括処理.Enabled = True
                一括処理.ForeColor = Color.Navy
            End If
            事業名設定.Visible = (gLock <> 1)
        End If

        ' The batch button caption shows "選択処理" when SelStatus returns True and "一括処理" otherwise.
        ' This runs in both the single- and multi-insurer branches.
        If SelStatus() = True Then
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
    End Sub

End Class
