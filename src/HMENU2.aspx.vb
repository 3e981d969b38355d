Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    '   Page Load（都道府県メニュー「保険者処理」から）
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request, before any click or change handler. It restores the parameter
        ' object from Session("Param"), copies its fields into the page globals, fills the
        ' read-only header on the first request, restores or creates the menu state in
        ' Session("HMENU2"), and then refreshes presence, status and button state in that order.
        Try
            ' A missing Session("Param") is treated as a timed-out session. The client IP,
            ' browser, session id and user are logged, and the browser is sent to the login page
            ' with mode=timeout. Response.Redirect ends the request by raising
            ' ThreadAbortException, which the first Catch swallows so the timeout is not reported
            ' as an error.
            If Session("Param") Is Nothing Then
                Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim ws As String = Request.Browser.Browser + Request.Browser.Version
                ' Falls back to the current global user id when Session("USERID") is absent, so
                ' the timeout log line still carries a user when one is known.
                Dim wUserid As String = guserid
                If Session("USERID") IsNot Nothing Then
                    wUserid = Session("USERID")
                End If
                Dim ps As String = "USERIP=" & wIP & " BROWSER=" & ws & " SSID=" & Session.SessionID & " USER=" & wUserid
                cm.LogWrite(ps & " HMENU2_timeout")
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                pm = Session("Param")
            End If
            ' Every global below is overwritten from pm on each request. A value changed only in a
            ' global is lost on the next postback unless it is also written into pm and
            ' Session("Param"), as HCD_TextChanged does.
            gklpara = pm.gklpara
            guserid = pm.guserid
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
            gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
            gdiv = pm.gdiv
            gken = pm.gken
            ggap = pm.ggap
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
            ' The header text boxes are filled only on the first request; postbacks keep the
            ' control values from the previous round trip.
            If Not IsPostBack Then
                NENDO.ReadOnly = True                                               '年度
                TCD.ReadOnly = True                                                 '都道府県番号
                TNM.ReadOnly = True                                                 '都道府県名
                HNM.ReadOnly = True                                                 '保険者名
                ' For the one year date tested here, five months are added before the era
                ' conversion. For example, a January date is formatted as June of the same year;
                ' every other year date is formatted unchanged.
                If gﾈﾝﾄﾞ = CDate("2019/01/01") Then                                   '平成２９年度制度改正（附則）
                    NENDO.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
                Else
                    NENDO.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
                End If
                ' The prefecture code is zero-padded to two digits, e.g. 5 becomes "05", and that
                ' padded text is also used in the lookup condition on the next line.
                TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
                TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
                ' The insurer code is padded to three digits, e.g. 12 becomes "012", and the
                ' lookup condition becomes "HCD = 012".
                HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
                HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
                状況1.ReadOnly = True
                状況2.ReadOnly = True
                状況3.ReadOnly = True
                矢1.ReadOnly = True
                矢2.ReadOnly = True
            End If
            ' The menu state is kept across requests in Session("HMENU2"). On first entry it
            ' starts in mode 1 with multi-insurer off and every selection flag at 0.
            If Session("HMENU2") Is Nothing Then                                    'セッション無し（初期処理）
                Mn.処理F = 1                                                        '処理状態
                Mn.県計F = 0
                Mn.複保F = 0                                                        '複数保険者
                Mn.継続F = ""
                Mn.再設F = 0
                ' ReDim Preserve grows the array to index i on each pass, so afterwards indices
                ' 1..選択数 exist and hold 0; index 0 is never used.
                For i As Integer = 1 To 選択数
                    ReDim Preserve Mn.選択F(i)
                    Mn.選択F(i) = 0                                                 '選択状態
                Next
                Session("HMENU2") = Mn
            Else
                Mn = Session("HMENU2")
                ' 再設F is set to 1 only by 複数保険者設定_Click before leaving this page. On return, the
                ' mode radios, the multi-insurer box and every SEL_nnn box are restored from the
                ' saved state. The flag is then cleared so later postbacks keep the user's own
                ' changes.
                If Mn.再設F = 1 Then                                                '入力画面・複数選択から戻った時
                    処理1.Checked = (Mn.処理F = 1)
                    処理2.Checked = (Mn.処理F = 2)
                    処理3.Checked = (Mn.処理F = 3)
                    処理4.Checked = (Mn.処理F = 4)
                    処理5.Checked = (Mn.処理F = 5)
                    処理6.Checked = (Mn.処理F = 6)
                    複保.Checked = (Mn.複保F = 1)
                    For i As Integer = 1 To 選択数
                        ' The control name is built from the index, e.g. i = 7 gives "SEL_007". A
                        ' checkbox must exist for every index 1..選択数, or the cast yields Nothing
                        ' and setting Checked throws.
                        CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Checked = (Mn.選択F(i) = 1)
                    Next
                End If
                Mn.再設F = 0
                Session("HMENU2") = Mn
            End If
            ' The multi-insurer flag is taken from the posted checkbox on every request. Handlers
            ' that pass Mn.複保F therefore see the current box state.
            Mn.複保F = IIf(複保.Checked, 1, 0)
            ' The lock value is fetched only when gopt3 is "1" or "2"; otherwise gLock keeps its
            ' existing value. gLock decides whether aggregation, batch processing, the pre-step
            ' before comparison screens and the name-setting button are offered.
            If gopt3 = "1" Or gopt3 = "2" Then
                gLock = SysLock_Get()
            End If
            ' Prs_ボタンCtrl runs last because it reads g有無f1 and gLock to decide which buttons to
            ' enable.
            Prs_有無Set()
            Prs_状況Set()
            Prs_ボタンCtrl()
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            ' Any other failure is logged with the client IP, browser, user, source and message,
            ' and is also shown as a browser alert; the page still renders.
            Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ws As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(ClsCommon.ErrorLogMessageFormat, wIP, ws, guserid, "HMENU2", "Page_Load", ex.Source, ex.Message))
            JMsgBox("HMENU2_Page_Load", ex.Message)                                 'エラーメッセージ表示
        End Try
    End Sub

    '   ボタンコントロール
    Private Sub Prs_ボタンCtrl()
        ' Everything starts disabled via Prs_ボタンCtrlOff, and only what the current mode allows is
        ' switched back on below. Any button not enabled here stays off.
        Prs_ボタンCtrlOff()
        Prs_ClientCtrl()

        ' In multi-insurer mode the insurer code box is locked and emptied, and entries 1..99 of
        ' g有無f1 are forced to 1. As a result every print and CSV button becomes available
        ' regardless of per-insurer data.
        If 複保.Checked = True Then                                                 '複数保険者
            複数保険者設定.Enabled = True
            複数保険者設定.ForeColor = Color.Green
            HCD.Enabled = False
            HCD.BackColor = Color.FromArgb(255, 255, 192)
            HCD.Text = ""
            HNM.Text = "複数保険者処理"
            ﾁｪｯｸ日時.Text = ""
            印刷日時.Text = ""
            For ii As Integer = 1 To 99
                g有無f1(ii) = 1
            Next
        Else
            複数保険者設定.Enabled = False
            複数保険者設定.ForeColor = Color.Gray
            HCD.Enabled = True
            HCD.BackColor = Color.White
            ' An empty code box means multi-insurer mode was just turned off, so the code and name
            ' are restored from the saved global.
            If HCD.Text = "" Then                                                   '複数保険者から戻した時
                HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
                HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            End If
        End If

        'SEL_001～SEL_044 の順の帳票ボタン・有無ラベル・変更有無表のFLG番号
        Dim btn() As Button = {様02, 様04, 様05, 様0600, 様0601, 様0602, 様0801F, 様0801, 様0802F, 様0802FZ, 様0802,
                               様0803F, 様0803, 様0804F, 様0804, 様0901F, 様0901, 様0902F, 様0902FZ, 様0902, 様0903F, 様0903,
                               様0904F, 様0904, 様070A, 様070AZ, 様0701, 様0701Z, 様0702, 様0702Z, 様0703, 様0703Z, 様1000,
                               様1001, 様1002, 様11, 様12, 様0100, 様0102, 交0304, 交0304B, 交0305, 交0305B, 様0801FZ}
        ' btn, lbl and flg are parallel arrays: index i is checkbox SEL_(i+1), its button, its
        ' label and its g有無f1 index. For example, i = 4 is 様0601, 有無Y0601, flag 55 and SEL_005.
        ' All three must hold exactly 選択数 entries, because the loop indexes them 0..選択数-1.
        Dim lbl() As Label = {有無Y02, 有無Y04, 有無Y05, 有無Y0600, 有無Y0601, 有無Y0602, 有無Y0801F, 有無Y0801, 有無Y0802F, 有無Y0802FZ, 有無Y0802,
                              有無Y0803F, 有無Y0803, 有無Y0804F, 有無Y0804, 有無Y0901F, 有無Y0901, 有無Y0902F, 有無Y0902FZ, 有無Y0902, 有無Y0903F, 有無Y0903,
                              有無Y0904F, 有無Y0904, 有無Y070A, 有無Y070AZ, 有無Y0701, 有無Y0701Z, 有無Y0702, 有無Y0702Z, 有無Y0703, 有無Y0703Z, 有無Y1000,
                              有無Y1001, 有無Y1002, 有無Y11, 有無Y12, 有無Y0100, 有無Y0102, 有無K0304, 有無K0304B, 有無K0305, 有無K0305B, 有無Y0801FZ}
        Dim flg() As Integer = {1, 2, 3, 4, 55, 56, 6, 10, 7, 57, 37, 8, 40, 9, 43, 13, 17, 14, 58, 46, 15, 49,
                                16, 52, 20, 59, 21, 60, 22, 61, 23, 62, 24, 25, 26, 27, 28, 30, 32, 31, 34, 33, 35, 63}
        ' Only these five buttons have an aggregation step, so only they can be enabled in mode 1.
        Dim 集計() As Button = {様02, 様0600, 様0601, 様0602, 様0703}                 'データ集計のある帳票

        ' Mode 1 enables only aggregation buttons, and only for a single insurer with gLock = 0.
        ' Mode 2 enables every button for a single insurer. Modes 4 and 5 override this with the
        ' data flag, e.g. i = 7 (様0801) checks g有無f1(10). Mode 6 enables all buttons. Mode 3
        ' enables none, since it is done only through the batch button.
        For i As Integer = 0 To 選択数 - 1
            Dim wOn As Boolean = False
            If 複保.Checked = False Then                                            '集計・入力は単一保険者のみ
                If 処理1.Checked = True And gLock = 0 Then wOn = (Array.IndexOf(集計, btn(i)) >= 0)
                If 処理2.Checked = True Then wOn = True
            End If
            If 処理4.Checked = True Or 処理5.Checked = True Then wOn = (g有無f1(flg(i)) = 1)     '印刷／ＣＳＶはデータ有のみ
            If 処理6.Checked = True Then wOn = True                                 '計算式表示
            If wOn Then
                btn(i).Enabled = True
                btn(i).ForeColor = Color.Black
                ' In print mode the matching SEL checkbox is also enabled, so that form can be
                ' picked for a selective print.
                If 処理4.Checked = True Then
                    CType(Page.FindControl("SEL_" & (i + 1).ToString("000")), CheckBox).Enabled = True
                End If
            End If
            ' The presence labels are hidden in multi-insurer mode, where the flags were forced to
            ' 1 above.
            lbl(i).Visible = Not 複保.Checked
        Next
        ' Any checkbox left disabled is unchecked, so selections made in another mode do not carry
        ' into SelStatus or the print selection.
        For i As Integer = 1 To 選択数
            Dim chk As CheckBox = CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox)
            If chk.Enabled = False Then chk.Checked = False
        Next

        ' The batch button is enabled in three cases: mode 1 for a single insurer without lock,
        ' mode 3 without lock, or mode 4 in any state.
        If (処理1.Checked = True And 複保.Checked = False And gLock = 0) Or (処理3.Checked = True And gLock = 0) Or 処理4.Checked = True Then
            一括処理.Enabled = True
            一括処理.ForeColor = Color.Navy
        End If
        事業名設定.Visible = (gLock <> 1)

        ' The same SelStatus test decides, in 一括処理_Click, whether PriSelSet gets 999 or 0, so the
        ' button caption and the print behaviour stay in step.
        If SelStatus() = True Then
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
    End Sub

    ''' <summary>
    ''' Each mode radio and the multi-insurer box only recompute button state. Toggling 複保 also
    ''' clears or restores the insurer code inside Prs_ボタンCtrl.
    ''' </summary>
    Protected Sub 処理1_CheckedChanged(sender As Object, e As EventArgs) Handles 処理1.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 処理2_CheckedChanged(sender As Object, e As EventArgs) Handles 処理2.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 処理3_CheckedChanged(sender As Object, e As EventArgs) Handles 処理3.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 処理4_CheckedChanged(sender As Object, e As EventArgs) Handles 処理4.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 処理5_CheckedChanged(sender As Object, e As EventArgs) Handles 処理5.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 処理6_CheckedChanged(sender As Object, e As EventArgs) Handles 処理6.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub 複保_CheckedChanged(sender As Object, e As EventArgs) Handles 複保.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    Protected Sub HCD_TextChanged(sender As Object, e As EventArgs) Handles HCD.TextChanged

        ' Full-width digits are converted to narrow ones first, e.g. "０１２" becomes "012", which
        ' parses to 12. Non-numeric input reverts to the current global code, so the CInt below
        ' always gets digits.
        HCD.Text = StrConv(HCD.Text, VbStrConv.Narrow, 0)
        Dim hcdValue As Integer
        If Integer.TryParse(HCD.Text, hcdValue) = False Then
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        End If
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(HCD.Text)
        ' The new code is written into pm and Session("Param") too, because Page_Load reloads the
        ' globals from pm on every request.
        pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(HCD.Text)
        Session("Param") = pm

        ' The code is re-padded after parsing, e.g. "7" becomes "007", and the name is looked up
        ' with the padded value.
        HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
        HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

        ' The same refresh order as Page_Load, so the buttons reflect the newly chosen insurer.
        Prs_有無Set()
        Prs_状況Set()
        Prs_ボタンCtrl()

    End Sub

    ''' <summary>
    ''' Every form button handler dispatches on the selected mode after calling Prs_処理Ctrl.
    ''' Aggregation (mode 1) runs HEN前, then 転 and 更, then HS画, then logging and a status refresh.
    ''' Each Open is paired with a Close in Finally, so a failure still closes it.
    ''' </summary>
    Protected Sub 様02_Click(sender As Object, e As EventArgs) Handles 様02.Click

        Prs_処理Ctrl()
        '   データ作成
        If 処理1.Checked = True Then     ' 前期高齢者
            mae.Open()
            Try
                ' The last two arguments are the code range passed on; this form uses StHcd組..887,
                ' while 様0600 passes 1..EdHcd市.
                mae.HEN前("HENY02", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                mae.Close()
            End Try

            kou.Open()
            Try
                ' The year, prefecture and insurer must be set on kou before the 転/更 calls, which
                ' take only the multi-insurer flag.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                kou.H02転(Mn.複保F)
                kou.H02更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式２", "")

            ' Presence and status are recomputed after the aggregation so the status shown
            ' reflects it.
            Prs_有無Set()
            Prs_状況Set()
            JMsgBox("様式２", "データ集計処理が終了しました。")
        End If
        '   突合処理
        If 処理2.Checked = True Then
            ' The pre-step before the comparison screen runs only without lock, but the redirect
            ' happens either way. 0 is passed instead of Mn.複保F because mode 2 is offered only for
            ' a single insurer.
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY02", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H02更(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' Redirect ends the request here, so the checks for later modes are never reached in
            ' mode 2.
            Response.Redirect("H02画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then
            ' PriSelSet receives the button's 1-based position in the btn array (様02 = 1, 様04 = 2,
            ' and so on). The print window opens only once the response reaches the browser, after
            ' HS印 and the log call have run on the server.
            PriSelSet(1)
            Window_Open("HPRINT.aspx?P=H", "様式２印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式２", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            ' CSV mode only fills hidden fields. The export itself runs in Button3_Click when 処理
            ' is "出力処理" on a later postback.
            CSVFILE_NAME_SET(Mn.複保F, "HY02", "様式２", "変様2.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            ' The PDF name carries the four-digit year of gﾈﾝﾄﾞ, so each year needs its own file
            ' under PDF.
            Window_Open("PDF/H020000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' This form has no aggregation step, so mode 1 never enables its button.
    ''' </summary>
    Protected Sub 様04_Click(sender As Object, e As EventArgs) Handles 様04.Click

        Prs_処理Ctrl()

        '   突合処理
        If 処理2.Checked = True Then

            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY051", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H04更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H04画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then

            PriSelSet(2)
            Window_Open("HPRINT.aspx?P=H", "様式４印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式４", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY04", "様式４", "変様4.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            Window_Open("PDF/H040000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub
    Protected Sub 様05_Click(sender As Object, e As EventArgs) Handles 様05.Click

        Prs_処理Ctrl()

        '   突合処理
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY06", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H05更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H05画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then
            PriSelSet(3)
            Window_Open("HPRINT.aspx?P=H", "様式５印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式５", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY05", "様式５", "変様5.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            Window_Open("PDF/H050000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    Protected Sub 様0600_Click(sender As Object, e As EventArgs) Handles 様0600.Click

        Prs_処理Ctrl()

        '   データ作成
        If 処理1.Checked = True Then     ' 前期高齢者
            mae.Open()
            Try
                ' This form passes the range 1..EdHcd市 to HEN前, HS画 and HS印 instead of
                ' StHcd組..887.
                mae.HEN前("HENY071", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
            Finally
                mae.Close()
            End Try

            kou.Open()
            Try
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                kou.H06転(Mn.複保F)
                kou.H06更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式６", "")

            Prs_有無Set()
            Prs_状況Set()
            JMsgBox("様式６", "データ集計処理が終了しました。")
        End If
        '   突合処理
        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY071", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H06更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H06画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then

            PriSelSet(4)
            Window_Open("HPRINT.aspx?P=H", "様式６印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式６", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY06", "様式６", "変様6.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            Window_Open("PDF/H060000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern as 様02, with HEN前 key HENY071, the 0601 転/更 pair and position 5.
    ''' </summary>
    Protected Sub 様0601_Click(sender As Object, e As EventArgs) Handles 様0601.Click

        Prs_処理Ctrl()

        If 処理1.Checked = True Then     ' 前期高齢者
            mae.Open()
            Try
                mae.HEN前("HENY071", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                mae.Close()
            End Try

            kou.Open()
            Try
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                kou.H0601転(Mn.複保F)
                kou.H0601更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式６－１", "")

            Prs_有無Set()
            Prs_状況Set()
            JMsgBox("様式６－１", "データ集計処理が終了しました。")
        End If
        '   突合処理
        If 処理2.Checked = True Then

            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY071", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0601更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H0601画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then
            PriSelSet(5)
            Window_Open("HPRINT.aspx?P=H", "様式６－１印刷")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式６－１", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            CSVFILE_NAME_SET(Mn.複保F, "HY0601", "様式６－１", "変様6-1.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            Window_Open("PDF/H060100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as the form buttons, with no aggregation step; 42 is this button's position in
    ''' the btn array (SEL_042).
    ''' </summary>
    Protected Sub 交0305_Click(sender As Object, e As EventArgs) Handles 交0305.Click

        Call Prs_処理Ctrl()
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENK032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.HK35更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("HK35画.aspx")
        End If

        If 処理4.Checked = True Then
            Call PriSelSet(42)
            Window_Open("HPRINT.aspx?P=H", "交付３－５")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－５", "")

            Call Prs_状況Set()
        End If

        ' 20161102
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HK0305", "交付３－５", "変交3-5.csv")
        End If
        ' 20161102

        ' 20170601
        If 処理6.Checked = True Then
            Window_Open("PDF/HK30500_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
        ' 20170601

    End Sub

    ''' <summary>
    ''' The appendix variant; position 43 and HEN前 key HENK032B.
    ''' </summary>
    Protected Sub 交0305B_Click(sender As Object, e As EventArgs) Handles 交0305B.Click

        Call Prs_処理Ctrl()
        If 処理2.Checked = True Then
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENK032B", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.HK35B更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("HK35B画.aspx")
        End If

        If 処理4.Checked = True Then
            Call PriSelSet(43)
            Window_Open("HPRINT.aspx?P=H", "交付３－５別紙")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－５別紙", "")

            Call Prs_状況Set()
        End If

        ' 20161102
        If 処理5.Checked = True Then
            Call CSVFILE_NAME_SET(Mn.複保F, "HK0305B", "交付３－５別紙", "変交3-5別.csv")
        End If
        ' 20161102

        ' 20170601
        If 処理6.Checked = True Then
            Window_Open("PDF/HK30500B_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
        ' 20170601

    End Sub


    ''  ヘルプ
    '    2014(H26).01.30(木)
    Protected Sub ヘルプ_Click(sender As Object, e As EventArgs) Handles ヘルプ.Click
        ' Opens the year-specific help PDF in a new window.
        Call Window_Open("PDF/HELP_KH1_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "ヘルプ")

    End Sub

    ''  データ入出力
    '    2013(H25).11.18(月)
    Protected Sub データ入出力_Click(sender As Object, e As EventArgs) Handles データ入出力.Click
        ' pm.gmenu is set to this page and the sub-menu fields are cleared before pm is saved to
        ' Session("Param"), which is what the next page reads.
        Call Prs_処理Ctrl()
        pm.gmenu = "HMENU2.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        Response.Redirect("HFDMENU1.aspx")

    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''  転記元確認
    ''----------------------------------------------------------------------------------------------------------------------
    Protected Sub 転記元確認_Click(sender As Object, e As EventArgs) Handles 転記元確認.Click
        Call JMsgBox("転記元確認", "まだ動作しません。")

    End Sub
    ' ''----------------------------------------------------------------------------------------------------------------------
    ''  進行状況確認
    Protected Sub 進行状況確認_Click(sender As Object, e As EventArgs) Handles 進行状況確認.Click
        ' Opens the status page in a separate window; no state is changed here.
        Call Window_Open("進行状況H.aspx", "印刷画面")
    End Sub
    ' ''----------------------------------------------------------------------------------------------------------------------
    ''  事業名設定
    Protected Sub 事業名設定_Click(sender As Object, e As EventArgs) Handles 事業名設定.Click
        ' Records this page as gmenu in Session("Param") before moving on, like データ入出力.
        Call Prs_処理Ctrl()
        pm.gmenu = "HMENU2.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        Response.Redirect("附表設定H.aspx")

    End Sub



    ''複数選択
    '    2013(H25).12.14(土)
    Protected Sub 複数保険者設定_Click(sender As Object, e As EventArgs) Handles 複数保険者設定.Click

        ' Besides recording this page in pm, 再設F is set to 1 and saved, so Page_Load restores the
        ' mode and selections when the user comes back.
        Call Prs_処理Ctrl()
        pm.gmenu = "HMENU2.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        Mn.再設F = 1
        Session("HMENU2") = Mn

        Response.Redirect("複数選択.aspx")
    End Sub


    Protected Sub 一括処理_Click(sender As Object, e As EventArgs) Handles 一括処理.Click

        ' s mirrors the multi-insurer box; it equals Mn.複保F as set in Page_Load for this request.
        Dim s As Integer = 0
        If 複保.Checked Then
            s = 1
        End If

        '入力処理が終了していない場合は、メッセージを表示し終了する
        If 処理3.Checked = True Then
            ' Mode 3 is refused while g状況f(2) is 0. The message is chosen by insurer code:
            ' 1..EdHcd市 gets one text, StHcd組..887 another, anything else a generic one. The
            ' ranges are tested in that order, so the first match wins.
            If g状況f(2) = 0 Then
                If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                    Call JMsgBox("入力処理が終了していません！", "「様式第１」の入力処理を行って下さい。")
                    Exit Sub
                ElseIf gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= StHcd組 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                    Call JMsgBox("入力処理が終了していません！", "「交付要綱様式第３－５別紙」の入力処理を行って下さい。")
                    Exit Sub
                Else
                    Call JMsgBox("入力処理が終了していません！", "入力処理を行って下さい。")
                    Exit Sub
                End If
            End If
        End If


        ' Prs_処理Ctrl runs only after the mode 3 guard has passed.
        Call Prs_処理Ctrl()
        If 処理1.Checked = True Then
            ' Batch aggregation runs five HEN前 keys within one Open/Close (HENY071 with the wider
            ' 1..887 range). It then runs every 転 call before every 更 call, with form 0703 updated
            ' in five parts, and finally HS画 over 1..887.
            mae.Open()
            Try
                mae.HEN前("HENY02", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, StHcd組, 887)
                mae.HEN前("HENY071", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, 1, 887)
                mae.HEN前("HENY072", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, StHcd組, 887)
                mae.HEN前("HENY08031", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, StHcd組, 887)
                mae.HEN前("HENY08032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, StHcd組, 887)
            Finally
                mae.Close()
            End Try
            kou.Open()
            Try
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                kou.H02転(s)
                kou.H06転(s)
                kou.H0601転(s)
                kou.H0602転(s)
                kou.H0703転(s)
                kou.H02更(s)
                kou.H06更(s)
                kou.H0601更(s)
                kou.H0602更(s)
                kou.H0703更13(s)
                kou.H0703更23(s)
                kou.H0703更33(s)
                kou.H0703更43(s)
                kou.H0703更5(s)
            Finally
                kou.Close()
            End Try

            Call han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, 1, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "一括データ集計処理", "")

            Call Prs_有無Set()
            Call Prs_状況Set()
            Call JMsgBox("終了", "一括データ集計処理が終了しました。")
        End If

        If 処理3.Checked = True Then
            '処理3(チェック)は、一括処理で行う
            Dim url As String = ""
            ' For a multi-insurer batch the URL becomes "HCHECK.aspx?P=H2,1", or ",0" for a single
            ' insurer. The log entry is written before the redirect because the redirect ends the
            ' request.
            url = url & "HCHECK.aspx?P=H2"
            url = url & "," & s.ToString
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "チェック処理（一括）", "")
            Response.Redirect(url)
        End If

        If 処理4.Checked = True Then
            ' 999 asks for the ticked selections only, and 0 for everything.
            If SelStatus() = True Then
                Call PriSelSet(999)
            Else
                Call PriSelSet(0)
            End If

            Call Window_Open("HPRINT.aspx?P=H", "一括印刷")
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理（一括）", "")


            ' Batch print passes the range 1..887 with the current multi-insurer flag.
            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)
            Call Prs_状況Set()
        End If

    End Sub


    ' ''----------------------------------------------------------------------------------------------------------------------
    '  終    了
    Protected Sub 終了_Click(sender As Object, e As EventArgs) Handles 終了.Click
        ' With False, Redirect does not abort the thread, so no ThreadAbortException is raised and
        ' the page lifecycle finishes normally.
        Response.Redirect("HMENU3.aspx", False)                                     '都道府県メニューへ

    End Sub
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        ' The script key is always "", so within one request only the first window-open
        ' registration takes effect. Name and title are placed inside single quotes without
        ' escaping, so they must not contain a quote or a backslash.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "", "window.open(" & "'" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)

    End Sub

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' The body has backslashes doubled and CR, LF and both quote kinds removed so it fits a
        ' single-quoted script string, e.g. "a'b\c" becomes "ab\\c". The title is inserted as-is
        ' and is also the script key, so two alerts with the same title in one request show once.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)

    End Sub

    ''' <summary>
    ''' Only hidden fields are written here. The user, menu, year as yyyy/MM/dd, codes and insurer
    ''' name are set, and 処理 is set to "出力処理" for Button3_Click to act on.
    ''' </summary>
    Private Function CSVFILE_NAME_SET(ByVal 複数様式 As String, ByVal SET表識別 As String, ByVal 様式名 As String, ByVal ファイル名 As String) As Boolean
        Dim dbif As New OdbcDbIf
        Dim Result As Boolean
        Dim flag As Boolean = False
        Dim 出力ファイル名 As String
        Dim 出力様式 As String

        出力ファイル名 = ""
        出力様式 = ""
        Result = False

        userid.Value = guserid
        menu.Value = gmenu
        年度_SV.Value = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
        TCD_SV.Value = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        HCD_SV.Value = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ' This lookup filters by both prefecture and insurer code, unlike the header lookups,
        ' which use HCD alone.
        HNM_SV.Value = cm.Refer("保険者マスタ", "HNM", "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " AND HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

        Try
            flag = True
            出力様式 = 様式名
            出力ファイル名 = ファイル名
            様式.Value = SET表識別
            CSV.Value = 出力ファイル名
            様式名称.Value = 出力様式
            処理.Value = "出力処理"

        Catch ex As Exception
            ' On failure the message and kind "1" are left in hidden fields.
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"
            Result = False

        Finally

        End Try

        Return Result

    End Function


    ''' <summary>
    ''' Acts on the hidden 処理 field: "ダウンロード" streams a file, and "出力処理" runs the CSV export. The
    ''' field is cleared before acting so a repeated postback does not repeat the action.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        '処理でダウンロードを行う
        If 処理.Value = "ダウンロード" Then
            処理.Value = ""
            ' Name and path are read before the hidden fields are cleared.
            Dim ファイル名 As String = DWNAME.Value
            Dim ファイルパス As String = DWPATH.Value

            Try

                DWNAME.Value = ""
                DWPATH.Value = ""

                '作業フォルダ配下のファイルのみ
                If Not HFDMENU1.IsUnderWorkPath(ファイルパス) Then
                    ' A path outside the work folder, as judged by HFDMENU1.IsUnderWorkPath, goes
                    ' to the Catch block, which shows an alert instead of sending a file.
                    Throw New UnauthorizedAccessException("ファイルのパスが正しくありません。")
                End If

                ' This local Response shadows the page property and refers to the current
                ' request's response.
                Dim Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
                Response.Clear()
                Response.Buffer = True

                'レスポンスヘッダーセット
                Response.ContentType = "application/octet-stream"
                ' File names are URL-encoded in the header so non-ASCII names survive.
                ' TransmitFile sends the file from disk without loading it into page output.
                Response.ContentEncoding = System.Text.Encoding.GetEncoding("shift_jis")
                Response.AddHeader("content-disposition", "attachment; filename=" & System.Web.HttpUtility.UrlEncode(ファイル名))
                Response.TransmitFile(ファイルパス)

                ' After the flush, SuppressContent stops the page markup from being appended to
                ' the downloaded file.
                Response.Flush()
                Response.SuppressContent = True

            Catch ex As Exception
                ' Headers and content are reset to HTML so the alert script renders instead of a
                ' broken download.
                Response.ClearHeaders()
                Response.ClearContent()
                Response.ContentType = "text/html"
                Response.ContentEncoding = System.Text.Encoding.UTF8
                Call JMsgBox("ダウンロードエラー", "ファイルをダウンロードできませんでした。")

            End Try

        End If


        '処理で出力処理を行う
        If 処理.Value = "出力処理" Then
            処理.Value = ""
            ' The form name comes from the hidden field filled by CSVFILE_NAME_SET. Exit Sub skips
            ' the final clear, since 処理 is already empty.
            CSV出力処理(Mn.複保F, 様式名称.Value)
            実行中.Hide()
            Exit Sub
        End If
        処理.Value = ""

    End Sub


End Class
