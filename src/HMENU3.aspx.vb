Option Explicit On
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Menu page for the prefecture-total level. Each request restores the user and year context from
''' the session, works out which report tables hold data and how far the workflow has progressed,
''' then enables buttons for the chosen mode. The five 処理 options are: 様式第１ check, totalling,
''' re-set, print, and formula PDF. Before redirecting or opening a window, the click handlers save
''' the current mode and checkbox choices to Session("HMENU3"), so a later load can restore them.
''' </summary>
Public Class HMENU3
    Inherits System.Web.UI.Page

    '共用体定義
    Private Structure MenuF
        Dim 処理F As Integer
        Dim 県計F As Integer
        Dim 複保F As Integer
        Dim 継続F As String
        Dim 再設F As Integer
        Dim 選択F() As Integer
    End Structure

    ''キー情報他
    Private guserid As String                           ';ログインユーザーID
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                   ';県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                      ';保険者番号
    Private gﾈﾝｹﾞﾂ As Date                              ';現在処理年月
    ''' <summary>
    ''' Read back from Session("Param") on every load. It is the NENDO key in each data-existence
    ''' and status query, and its yyyy part names every formula PDF, for example 2023/04/01 gives
    ''' the suffix _2023.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date                               ';現在処理年度
    Private gdiv As Integer                             ';導入形態
    ''' <summary>
    ''' Holds the whole raw klparam cookie string as received from the top menu. 終了_Click writes it
    ''' back unchanged as the cookie, so the top menu gets the same context again.
    ''' </summary>
    Private gklpara As String = ""                      ';KLMENUからの引継ぎパラメタ
    Private gken As String = ""
    Private ggap As String = ""                         ';ｷｬｯｼｭ解決用Key
    Private gopt1 As String = ""                        '（未使用）
    Private gopt3 As String = ""                        ';オプション権
    ''' <summary>
    ''' 0 means unlocked and 1 means locked. It is set only by SysLock_Get, which runs only when
    ''' gopt3 is "1" or "2". When it is 1, modes 1 and 2 leave 一括処理 disabled, 集計保険者 is hidden, and
    ''' 交0301_Click skips its recalculation.
    ''' </summary>
    Private gLock As Integer = 0                        ';システムロックF
    Private gmenu As String                             ';現メニュー
    Private gmenu1 As String                            ';現メニュー分岐
    Private gmenu2 As String                            ';現メニュー分岐
    Private gmenu3 As String                            ';現メニュー分岐
    '>>遷移分岐区分
    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String

    Private gchkkey As String

    Private gupdchk(8) As String
    ''' <summary>
    ''' Indexes 1 to 20 are used, and each pairs with the checkbox SEL_nnn and the report button of
    ''' the same number. Prs_有無Set rebuilds the array on every load, and a 1 means the matching
    ''' table has a row for this prefecture and year.
    ''' </summary>
    Private g有無f(60) As Integer                       ';データ有無F
    ''' <summary>
    ''' Indexes 1 to 5 are cumulative stage flags filled by Prs_状況Set. For example, once the
    ''' totalling flag is set, slots 1 to 3 are 1 and slots 4 to 5 are 0. Button control and
    ''' 一括処理_Click read slots 2 and 3.
    ''' </summary>
    Private g状況f(10) As Integer                       ';ワーク状況確認F
    Dim cm As New ClsCommon                             '共通クラス
    Dim pm As New ClsCommon.Param_Struct                'パラメタクラス
    ''' <summary>
    ''' Provides the status-file steps HSK作, HSK件 and HSK更 used by Prs_状況Set, and HSK印, which every
    ''' print handler calls after opening the print window.
    ''' </summary>
    Dim han As New ClsHan                               '帳票印刷クラス
    Dim sm As New ClsSum                                '集計クラス
    ''' <summary>
    ''' Used only by 交0301_Click, which opens it, sets year and prefecture, runs HK31公集2 and closes
    ''' it.
    ''' </summary>
    Dim kou As New ClsKousin                            '様式６クラス
    ''' <summary>
    ''' Restored from Session("HMENU3") on each postback. It holds the selected mode in 処理F, the
    ''' one-shot restore flag 再設F, and the checkbox states in 選択F(1..20).
    ''' </summary>
    Dim Mn As New ClsCommon.MenuF                       '構造体クラス
    ''' <summary>
    ''' Starts at 0 and is not reassigned here. It is passed to han.HSK更, and 一括処理_Click compares it
    ''' with 2 before requiring the 様式第１ check to be finished.
    ''' </summary>
    Dim gJizen As Integer = 0                           ';事前処理区分判定 0:申請/同意 1:交付
    Dim LogHNM As String                                ';ログ用文言
    ''' <summary>
    ''' Filled by PriSelSet with one 0/1 flag per report slot and stored under Session("PriSel")
    ''' before the print window is opened.
    ''' </summary>
    Dim Psel As New ClsCommon.PriSel_Struct             ';一括選択構造体
    ''' <summary>
    ''' Must match the checkboxes SEL_001 to SEL_020, because every loop builds control names from 1
    ''' To 選択数. Index 20 also serves as the 交付３－１別紙 slot in g有無f and in PriSelSet.
    ''' </summary>
    Const 選択数 As Integer = 20                        ';帳票選択チェックボックス数

    '   Page Load 
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The empty ThreadAbortException catch absorbs the exception Response.Redirect raises when
        ' it ends the request, such as on the timeout path, so it is not logged as an error. Any
        ' other failure, such as CInt or CDate on a malformed cookie field, is logged and shown as
        ' an alert.
        Try
            ' While the klparam cookie is present with at least 9 comma-separated fields, it
            ' overwrites Session("Param") on every request, postbacks included. Fields 0 to 8 sit
            ' at fixed positions. gopt3 is taken from field 12 only when there are 13 or more
            ' fields, so a 9-field cookie leaves gopt3 as "".
            If Not (Request.Cookies("klparam") Is Nothing) Then                     'TOPMENUから
                Dim wCook As String = Request.Cookies("klparam").Value
                Dim wK() As String = wCook.Split(","c)
                If wK.Length >= 9 Then
                    Dim dkey As Integer = 0
                    ' An empty first field compares equal to Nothing, so every assignment is
                    ' skipped. The fields keep their defaults and dkey stays 0, yet pm is still
                    ' filled and stored, giving a DSN of "kl000".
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
                        If wK.Length > 12 Then gopt3 = wK(12)
                    End If
                    pm.gklpara = wCook
                    pm.guserid = guserid
                    pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    pm.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                    pm.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    pm.gdiv = gdiv
                    ' The menu fields have not been assigned yet in this request, so they carry
                    ' Nothing into pm. The branch fields are reset to 0 and "", so arriving from
                    ' the top menu always starts with empty navigation state.
                    pm.gmenu = gmenu
                    pm.gmenu1 = gmenu1
                    pm.gmenu2 = gmenu2
                    pm.gmenu3 = gmenu3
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
                    ' The connection key is padded to three digits, so dkey 7 becomes "kl007".
                    Session("DSN") = "kl" + dkey.ToString("d3")
                End If
            End If
            ' Reached with no session either when there is no cookie or when the cookie has fewer
            ' than 9 fields.
            If Session("Param") Is Nothing Then
                Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim ws As String = Request.Browser.Browser + Request.Browser.Version
                Dim wUserid As String = guserid
                If Session("USERID") IsNot Nothing Then
                    wUserid = Session("USERID")
                End If
                ' The timeout log line records client IP, browser name and version, session id,
                ' and the user id, preferring Session("USERID") when it exists.
                Dim ps As String = "USERIP=" & wIP & " BROWSER=" & ws & " SSID=" & Session.SessionID & " USER=" & wUserid
                cm.LogWrite(ps & " HMENU3_timeout")
                ' This Redirect ends the response through the ThreadAbortException caught below,
                ' so the field copy that follows never runs with an empty pm.
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                pm = Session("Param")
            End If
            ' Session("Param") is the single source of context, so the cookie path and the session
            ' path end with identical field values. Handlers later change this same pm and store
            ' it back.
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
            ' Runs only on the first GET. The header boxes are filled and made read-only, and the
            ' environment update runs once; postbacks do not reassign these texts.
            If Not IsPostBack Then
                NENDO.ReadOnly = True                                               '年度
                TCD.ReadOnly = True                                                 '都道府県番号
                TNM.ReadOnly = True                                                 '都道府県名
                ' Trace: when gﾈﾝﾄﾞ is 2019/01/01, DateAdd adds 5 months to give 2019/06/01, and
                ' "20190601" is passed to GetWareki. Any other year passes its own date unchanged.
                If gﾈﾝﾄﾞ = CDate("2019/01/01") Then                                   '平成２９年度制度改正（附則）
                    NENDO.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
                Else
                    NENDO.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
                End If
                ' The prefecture number is padded to two digits, so 3 becomes "03", and that text
                ' feeds the name lookup condition "TCD = 03".
                TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
                TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
                状況1.ReadOnly = True                                               '被保険者処理
                状況2.ReadOnly = True                                               '給付費
                状況3.ReadOnly = True                                               '同意
                状況4.ReadOnly = True                                               '保険者情報作成
                状況5.ReadOnly = True                                               '支払
                矢1.ReadOnly = True
                矢2.ReadOnly = True
                矢3.ReadOnly = True
                矢4.ReadOnly = True
                Dim db1 As New OdbcDbIf
                db1.Connect("kokuho")
                ' Opens, updates and closes its own connection on each first load, before the
                ' HMENU3 session state is touched.
                db1.ExecuteSql("UPDATE 運用環境 SET SYSTEM = 2;", -1)               ';ｶｽﾀﾑ印刷設定
                db1.Disconnect()
            End If
            ' On the first visit of the session the mode defaults to 1 and all twenty selections
            ' are cleared.
            If Session("HMENU3") Is Nothing Then                                    'セッション無し（初期処理）
                Mn.処理F = 1                                                        '処理状態
                Mn.県計F = 1                                                        '都道府県計F
                Mn.複保F = 0                                                        '複数保険者
                Mn.継続F = ""                                                       '継続F
                Mn.再設F = 0                                                        'セット
                ' ReDim Preserve grows 選択F by one slot per pass, so after the loop its bounds are
                ' 0 to 20 and slot 0 is never used.
                For i = 1 To 選択数
                    ReDim Preserve Mn.選択F(i)
                    Mn.選択F(i) = 0                                                 '選択状態
                Next
                Session("HMENU3") = Mn
            Else
                Mn = Session("HMENU3")
                ' 再設F is 1 only when Prs_処理Ctrl saved the state with 処理3 checked before leaving
                ' the page. The radio choice and checkbox states saved then are restored here
                ' once, because the flag is cleared again below.
                If Mn.再設F = 1 Then
                    Select Case Mn.処理F
                        Case 1
                            処理1.Checked = True
                            処理2.Checked = False
                            処理3.Checked = False
                            処理4.Checked = False
                            処理5.Checked = False
                        Case 2
                            処理1.Checked = False
                            処理2.Checked = True
                            処理3.Checked = False
                            処理4.Checked = False
                            処理5.Checked = False
                        Case 3
                            処理1.Checked = False
                            処理2.Checked = False
                            処理3.Checked = True
                            処理4.Checked = False
                            処理5.Checked = False
                        Case 4
                            処理1.Checked = False
                            処理2.Checked = False
                            処理3.Checked = False
                            処理4.Checked = True
                            処理5.Checked = False
                        Case 5
                            処理1.Checked = False
                            処理2.Checked = False
                            処理3.Checked = False
                            処理4.Checked = False
                            処理5.Checked = True
                    End Select
                    ' Each SEL_nnn must exist as a CheckBox. Otherwise DirectCast fails and the
                    ' outer Catch logs the error.
                    For i = 1 To 選択数
                        If Mn.選択F(i) = 1 Then
                            DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked = True
                        End If
                    Next
                End If
                ' Clearing the flag means later postbacks keep whatever the user has just chosen
                ' instead of reapplying the saved state.
                Mn.再設F = 0
                Session("HMENU3") = Mn
            End If
            ' Only these two option values trigger the lock lookup; for every other value gLock
            ' stays 0.
            If gopt3 = "1" Or gopt3 = "2" Then
                gLock = SysLock_Get()
            End If
            ' Order matters: both flag arrays must be filled before Prs_ボタンCtrl reads them to
            ' decide which buttons to enable.
            Prs_有無Set()
            Prs_状況Set()
            Prs_ボタンCtrl()
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception
            Dim wIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ws As String = Request.Browser.Browser + Request.Browser.Version
            Dim wUserid As String = guserid
            If wUserid = "" Then
                If Session("USERID") IsNot Nothing Then
                    wUserid = Session("USERID")
                End If
            End If
            cm.LogWrite("USERIP=" & wIP & " BROWSER=" & ws & " USER=" & wUserid & " HMENU3_Page_Load  " & ex.Source + ":" + ex.Message)
            Me.JMsgBox("HMENU3_Page_Load", ex.Message)                              'エラーメッセージ表示
        End Try
    End Sub

    '   概要クライアント制御
    Private Sub Prs_ClientCtrl()
        別0101.OnClientClick = ""
        別0102.OnClientClick = ""
        別0103.OnClientClick = ""
        別0104.OnClientClick = ""
        別0105.OnClientClick = ""
        別0106.OnClientClick = ""
        別0107.OnClientClick = ""
        別0108.OnClientClick = ""
        別0109.OnClientClick = ""
        様06.OnClientClick = ""
        様0801.OnClientClick = ""
        様0802.OnClientClick = ""
        様0803.OnClientClick = ""
        様0804.OnClientClick = ""
        様070B.OnClientClick = ""
        様10.OnClientClick = ""
        様11.OnClientClick = ""
        様01.OnClientClick = ""
        交0301.OnClientClick = ""
        交0301B.OnClientClick = ""
        一括処理.OnClientClick = ""
        ' Every client handler is cleared first, then only 一括処理 gets a confirm prompt, and only in
        ' modes 1, 2 and 4. A false answer to confirm cancels the postback. Modes 3 and 5 get no
        ' prompt.
        If 処理1.Checked Then
            一括処理.OnClientClick = "return confirm('様式第１のチェック処理を行いますか？');"
        End If
        If 処理2.Checked Then
            一括処理.OnClientClick = "return confirm('集計処理を行いますか？');"
        End If
        If 処理4.Checked Then
            ' The prompt wording follows whether any SEL box is checked at the moment this runs.
            If SelStatus() = True Then                                              '選択チェックあり
                一括処理.OnClientClick = "return confirm('選択印刷処理を行いますか？');"
            Else
                一括処理.OnClientClick = "return confirm('一括印刷処理を行いますか？');"
            End If
        End If
    End Sub

    '   処理選択操作
    Private Sub Prs_処理Ctrl()
        ' Re-set mode leaves the page through a redirect, so it sets the flag that makes the next
        ' load restore the saved mode and checkboxes.
        If 処理3.Checked Then
            Mn.再設F = 1
        Else
            Mn.再設F = 0
        End If
        ' If no option is checked, 処理F keeps its previous value.
        If 処理1.Checked Then Mn.処理F = 1
        If 処理2.Checked Then Mn.処理F = 2
        If 処理3.Checked Then Mn.処理F = 3
        If 処理4.Checked Then Mn.処理F = 4
        If 処理5.Checked Then Mn.処理F = 5
        ' Copies each checkbox state into 選択F as 1 or 0 so a return to the page can restore it.
        For i = 1 To 選択数
            ReDim Preserve Mn.選択F(i)
            Mn.選択F(i) = IIf(DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked, 1, 0)
        Next
        Session("HMENU3") = Mn
        ' Records this page as gmenu and clears the branch fields. A handler that changes pm after
        ' this call must store it in the session again, as the print and re-set handlers do.
        pm.gmenu = "HMENU3.aspx"
        pm.gikbn1 = 0
        pm.gikbn2 = 0
        pm.gikbn3 = 0
        pm.gskbn1 = ""
        pm.gskbn2 = ""
        pm.gskbn3 = ""
        Session("Param") = pm
    End Sub

    '   データ有無Set
    Private Sub Prs_有無Set()
        ' Clears all 61 flags before the lookups, so a table emptied since the last request turns
        ' its flag back to 0.
        Dim db1 As New OdbcDbIf
        For i = 0 To 60
            g有無f(i) = 0
        Next
        ' cm.Exist is given the prefecture number, a table, the TCD column and a condition on the
        ' year. A True result marks the flag. Slots 1 to 9 test rows with HCD03 = 0, and slots 10
        ' to 20 test rows with HCD = 999.
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03012", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－１）
            g有無f(1) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03022", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－２）
            g有無f(2) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03032", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－３）
            g有無f(3) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03042", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－４）
            g有無f(4) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03052", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－５）
            g有無f(5) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03062", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－６）
            g有無f(6) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03072", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－７）
            g有無f(7) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03082", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－８）
            g有無f(8) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HB03092", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD03 = 0") = True Then        '給付費請求書（７－９）
            g有無f(9) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY071公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then          '様式６
            g有無f(10) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY091公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then        '様式８－１
            g有無f(11) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY0912公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then       '様式８－２
            g有無f(12) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY0913公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then       '様式８－３
            g有無f(13) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY0914公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then       '様式８－４
            g有無f(14) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY08002公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then      '様式７－Ｂ
            g有無f(15) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY11公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then          '様式１０
            g有無f(16) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY12公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then          '様式１１
            g有無f(17) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENY01公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then          '様式１
            g有無f(18) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENK03公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then         '交付　ー１
            g有無f(19) = 1
        End If
        If cm.Exist(1, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "HENK03B公", "TCD", "NENDO ='" & gﾈﾝﾄﾞ & "' And HCD = 999") = True Then        '交付　ー１別紙
            ' Slot 20 is written through 選択数, so it lines up with SEL_020 and the 交0301B button.
            g有無f(選択数) = 1
        End If
    End Sub

    '   状況進行状況Set
    Private Sub Prs_状況Set()
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim sc As String = ""
        Dim db1 As New OdbcDbIf
        Dim cf1 As Boolean = False
        ' The three status-file steps run in order: create, count, update. A False from any step
        ' shows a message and returns before the reset loop, so g状況f keeps the values it already
        ' had in this request. These are all zero on the first call from Page_Load.
        If han.HSK作(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ) = False Then                    ';状況ファイル作成
            Me.JMsgBox("状況ファイル", "作成に失敗しました。")
            Exit Sub
        End If
        If han.HSK件(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ) = False Then                    ';状況ファイル件数
            Me.JMsgBox("状況ファイル", "件数更新に失敗しました。")
            Exit Sub
        End If
        If han.HSK更(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ, gJizen) = False Then                    ';状況ファイル更新
            Me.JMsgBox("状況ファイル", "更新に失敗しました。")
            Exit Sub
        End If

        ' Selects the status row for the prefecture-total line (hcd = 0, div 'H') of the current
        ' year.
        sc = "Select"
        sc &= " *"
        sc &= " From 状況県f"
        sc &= " Where nendo ='" & gﾈﾝﾄﾞ & "'"
        sc &= "   And tcd =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        sc &= "   And hcd = 0"                  ';県計
        sc &= "   And div ='H'"
        sc &= ";"

        Dim i As Integer
        ' Zeroes the stage flags, so every path below starts from no completed stage.
        For i = 0 To 10
            g状況f(i) = 0
        Next

        Try
            db1.Connect("kokuho")
            cf1 = True
            dr = db1.ExecuteSql2(sc, -1)

            ' Only the first row is read. With no row, the else branch shows the stage-one
            ' display.
            If dr.HasRows Then
                dr.Read()

                ' The date is shown as the GetWareki text of its yyyyMMdd form, then 年, then "M月d日
                ' " and the stored time. For example, 2024/04/05 gives its era text followed by
                ' 年4月5日 and the time.
                If IsDate(dr("ﾁｪｯｸ日付")) Then
                    ﾁｪｯｸ日時.Text = cm.GetWareki(Format(dr("ﾁｪｯｸ日付"), "yyyyMMdd")) & "年" & Format(dr("ﾁｪｯｸ日付"), "M月d日 ") & dr("ﾁｪｯｸ時間").ToString
                Else
                    ﾁｪｯｸ日時.Text = ""
                End If

                If IsDate(dr("印刷日付")) Then
                    印刷日時.Text = cm.GetWareki(Format(dr("印刷日付"), "yyyyMMdd")) & "年" & Format(dr("印刷日付"), "M月d日 ") & dr("印刷時間").ToString
                Else
                    印刷日時.Text = ""
                End If

                ' Flags are tested from the most advanced stage down: 完了f, ﾌﾛｯﾋﾟｨf, 集計f, ﾁｪｯｸf,
                ' 保険者f, and the first one equal to 1 wins. The box for the current stage gets its
                ' own background and foreground, and arrows before it show ▼ while those after
                ' show ▽.
                If dr("完了f") = 1 Then                                             ';完了
                    状況1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況5.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況2.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況3.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況4.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況5.ForeColor = Color.FromArgb(0, 0, &HFF)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)                    ';完了
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢2.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢3.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢4.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    矢3.Text = "▼"
                    矢4.Text = "▼"
                    ' All five stages count as done.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    g状況f(4) = 1
                    g状況f(5) = 1
                    ' Exit Sub inside Try still runs Finally. Because cf1 is still True there, the
                    ' connection is closed and the reader disposed.
                    Exit Sub
                ElseIf dr("ﾌﾛｯﾋﾟｨf") = 1 Then                                         ';２．支払データ送付済み
                    状況1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況4.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況5.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況2.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況3.ForeColor = Color.FromArgb(&H80, 0, 0)
                    状況4.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況5.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢2.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢3.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢4.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    矢3.Text = "▼"
                    矢4.Text = "▽"
                    ' Stage 5 is highlighted and slots 1 to 4 are set.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    g状況f(4) = 1
                    g状況f(5) = 0
                    Exit Sub
                ElseIf dr("集計f") = 1 Then                                     ';給付費データ更新済み
                    状況1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況5.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況2.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況3.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況4.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況5.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢2.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢3.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢4.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▼"
                    矢3.Text = "▽"
                    矢4.Text = "▽"
                    ' Slots 1 to 3 are set. Because slot 3 is now 1, mode 1 no longer enables
                    ' 一括処理.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 1
                    g状況f(4) = 0
                    g状況f(5) = 0
                    Exit Sub
                ElseIf dr("ﾁｪｯｸf") = 1 Then                                         ';レセプトチェック済み
                    状況1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況2.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況5.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況2.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況4.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況5.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(&H80, 0, 0)
                    矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢3.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢4.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "▼"
                    矢2.Text = "▽"
                    矢3.Text = "▽"
                    矢4.Text = "▽"
                    ' Slots 1 and 2 are set with slot 3 clear, which is the only state in which
                    ' mode 1 enables the check run.
                    g状況f(1) = 1
                    g状況f(2) = 1
                    g状況f(3) = 0
                    g状況f(4) = 0
                    g状況f(5) = 0
                    Exit Sub
                ElseIf dr("保険者f") = 1 Or dr("保険者f") = 0 Then                                         '申請データ更新済み
                    状況1.BackColor = Color.FromArgb(&H87, &HCE, &HEB)
                    状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況5.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    状況1.ForeColor = Color.FromArgb(0, 0, &HFF)
                    状況2.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況4.ForeColor = Color.FromArgb(0, &H80, 0)
                    状況5.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                    矢1.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢3.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢4.ForeColor = Color.FromArgb(0, &H80, 0)
                    矢1.Text = "▽"
                    矢2.Text = "▽"
                    矢3.Text = "▽"
                    矢4.Text = "▽"
                    ' Only stage 1 is set, so 一括処理_Click refuses modes 1 and 2 with the message
                    ' that the insurer processing is not complete.
                    g状況f(1) = 1
                    g状況f(2) = 0
                    g状況f(3) = 0
                    g状況f(4) = 0
                    g状況f(5) = 0
                    Exit Sub
                End If
            Else
                状況1.BackColor = Color.FromArgb(&H87, &HCE, &HEB)     '全部空
                状況2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況5.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                状況1.ForeColor = Color.FromArgb(0, 0, &HFF)
                状況2.ForeColor = Color.FromArgb(0, &H80, 0)
                状況3.ForeColor = Color.FromArgb(0, &H80, 0)
                状況4.ForeColor = Color.FromArgb(0, &H80, 0)
                状況5.ForeColor = Color.FromArgb(0, &H80, 0)
                矢1.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢2.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢3.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢4.BackColor = Color.FromArgb(&HFF, &HED, &HA9)
                矢1.ForeColor = Color.FromArgb(0, &H80, 0)
                矢2.ForeColor = Color.FromArgb(0, &H80, 0)
                矢3.ForeColor = Color.FromArgb(0, &H80, 0)
                矢4.ForeColor = Color.FromArgb(0, &H80, 0)
                矢1.Text = "▽"
                矢2.Text = "▽"
                矢3.Text = "▽"
                矢4.Text = "▽"
                ' No status row: same flags and display as the stage-one branch.
                g状況f(1) = 1
                g状況f(2) = 0
                g状況f(3) = 0
                g状況f(4) = 0
                g状況f(5) = 0
            End If
            ' On this normal path the reader and connection are closed here. cf1 goes False, so
            ' Finally only disposes db1.
            db1.Disconnect()
            cf1 = False
            dr.Dispose()
        Catch ex As Exception
            ' Exit Sub here still runs Finally, which disconnects and disposes the reader because
            ' cf1 is True.
            JMsgBox("状況Set", ex.Message)
            Exit Sub
        Finally
            If cf1 = True Then
                db1.Disconnect()
                If dr IsNot Nothing Then dr.Dispose()
            End If
            db1.Dispose()
        End Try
    End Sub

    '   ボタン制御Startup   
    Private Sub Prs_ボタンCtrlOn()
        別0101.Enabled = True
        別0101.ForeColor = Color.Black
        別0102.Enabled = True
        別0102.ForeColor = Color.Black
        別0103.Enabled = True
        別0103.ForeColor = Color.Black
        別0104.Enabled = True
        別0104.ForeColor = Color.Black
        別0105.Enabled = True
        別0105.ForeColor = Color.Black
        別0106.Enabled = True
        別0106.ForeColor = Color.Black
        別0107.Enabled = True
        別0107.ForeColor = Color.Black
        別0108.Enabled = True
        別0108.ForeColor = Color.Black
        別0109.Enabled = True
        別0109.ForeColor = Color.Black
        様06.Enabled = True
        様06.ForeColor = Color.Black
        様0801.Enabled = True
        様0801.ForeColor = Color.Black
        様0802.Enabled = True
        様0802.ForeColor = Color.Black
        様0803.Enabled = True
        様0803.ForeColor = Color.Black
        様0804.Enabled = True
        様0804.ForeColor = Color.Black
        様070B.Enabled = True
        様070B.ForeColor = Color.Black
        様10.Enabled = True
        様10.ForeColor = Color.Black
        様11.Enabled = True
        様11.ForeColor = Color.Black
        様01.Enabled = True
        様01.ForeColor = Color.Black
        交0301.Enabled = True
        交0301.ForeColor = Color.Black
        交0301B.Enabled = True
        交0301B.ForeColor = Color.Black
        集計保険者.Enabled = True
        集計保険者.ForeColor = Color.Green
        一括処理.Enabled = True
        一括処理.ForeColor = Color.Navy
        For i = 1 To 選択数
            DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Enabled = True
        Next
    End Sub

    '   ボタン制御gray  
    Private Sub Prs_ボタンCtrlOff()
        別0101.Enabled = False
        別0101.ForeColor = Color.Gray
        別0102.Enabled = False
        別0102.ForeColor = Color.Gray
        別0103.Enabled = False
        別0103.ForeColor = Color.Gray
        別0104.Enabled = False
        別0104.ForeColor = Color.Gray
        別0105.Enabled = False
        別0105.ForeColor = Color.Gray
        別0106.Enabled = False
        別0106.ForeColor = Color.Gray
        別0107.Enabled = False
        別0107.ForeColor = Color.Gray
        別0108.Enabled = False
        別0108.ForeColor = Color.Gray
        別0109.Enabled = False
        別0109.ForeColor = Color.Gray
        様06.Enabled = False
        様06.ForeColor = Color.Gray
        様0801.Enabled = False
        様0801.ForeColor = Color.Gray
        様0802.Enabled = False
        様0802.ForeColor = Color.Gray
        様0803.Enabled = False
        様0803.ForeColor = Color.Gray
        様0804.Enabled = False
        様0804.ForeColor = Color.Gray
        様070B.Enabled = False
        様070B.ForeColor = Color.Gray
        様10.Enabled = False
        様10.ForeColor = Color.Gray
        様11.Enabled = False
        様11.ForeColor = Color.Gray
        様01.Enabled = False
        様01.ForeColor = Color.Gray
        交0301.Enabled = False
        交0301.ForeColor = Color.Gray
        交0301B.Enabled = False
        交0301B.ForeColor = Color.Gray
        集計保険者.Enabled = False
        集計保険者.ForeColor = Color.Gray
        一括処理.Enabled = False
        一括処理.ForeColor = Color.Gray
        ' Every checkbox is disabled. Outside print mode each one is also unchecked, while in
        ' print mode the selections are kept so Prs_ボタンCtrl can re-enable them.
        For i = 1 To 選択数
            DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Enabled = False
            If Not 処理4.Checked Then
                DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked = False
            End If
        Next
    End Sub

    '   ボタンコントロール
    Private Sub Prs_ボタンCtrl()
        Dim i As Integer
        ' Order: everything is disabled first so each mode starts from zero, then the client
        ' prompts are set, then the steps below enable only what the mode allows.
        Prs_ボタンCtrlOff()
        Prs_ClientCtrl()

        If 処理1.Checked And gLock = 0 Then
            ' The check run is offered only when slot 2 is set and slot 3 is not. For example, the
            ' ﾁｪｯｸf state (1,1,0,0,0) enables it, while after totalling (1,1,1,0,0) it stays
            ' disabled.
            If g状況f(2) = 1 And g状況f(3) = 0 Then
                一括処理.Enabled = True
                一括処理.ForeColor = Color.Navy
            End If
        End If

        ' In totalling mode both buttons are enabled whenever unlocked, whatever the stage. The
        ' stage checks happen in 一括処理_Click instead.
        If 処理2.Checked And gLock = 0 Then
            集計保険者.Enabled = True                                                       '集計　選択ボタンEnabled 
            集計保険者.ForeColor = Color.Green
            一括処理.Enabled = True
            一括処理.ForeColor = Color.Navy
        End If

        ' Only four forms have re-set screens, and each is offered only when its data flag is set.
        If 処理3.Checked Then                                                           '再設定
            If g有無f(15) = 1 Then
                様070B.Enabled = True                                                 '様式7B
                様070B.ForeColor = Color.Black
            End If
            If g有無f(16) = 1 Then
                様10.Enabled = True                                                     '様式１０
                様10.ForeColor = Color.Black
            End If
            If g有無f(18) = 1 Then
                様01.Enabled = True                                                     '様式１
                様01.ForeColor = Color.Black
            End If
            If g有無f(19) = 1 Then
                交0301.Enabled = True                                                   '交付３－１
                交0301.ForeColor = Color.Black
            End If
        End If

        If 処理4.Checked Then                                                           '印刷選択
            ' In print mode each report button and its checkbox are enabled only when the matching
            ' data flag is 1, while 一括処理 is always enabled.
            If g有無f(1) = 1 Then                                                       '別紙１（１）
                別0101.Enabled = True
                別0101.ForeColor = Color.Black
                SEL_001.Enabled = True
            End If
            If g有無f(2) = 1 Then                                                       '別紙１（２）
                別0102.Enabled = True
                別0102.ForeColor = Color.Black
                SEL_002.Enabled = True
            End If
            If g有無f(3) = 1 Then                                                       '別紙１（３）
                別0103.Enabled = True
                別0103.ForeColor = Color.Black
                SEL_003.Enabled = True
            End If
            If g有無f(4) = 1 Then                                                       '別紙１（４）
                別0104.Enabled = True
                別0104.ForeColor = Color.Black
                SEL_004.Enabled = True
            End If
            If g有無f(5) = 1 Then                                                       '別紙１（５）
                別0105.Enabled = True
                別0105.ForeColor = Color.Black
                SEL_005.Enabled = True
            End If
            If g有無f(6) = 1 Then                                                       '別紙１（６）
                別0106.Enabled = True
                別0106.ForeColor = Color.Black
                SEL_006.Enabled = True
            End If
            If g有無f(7) = 1 Then                                                       '別紙１（７）
                別0107.Enabled = True
                別0107.ForeColor = Color.Black
                SEL_007.Enabled = True
            End If
            If g有無f(8) = 1 Then                                                       '別紙１（８）
                別0108.Enabled = True
                別0108.ForeColor = Color.Black
                SEL_008.Enabled = True
            End If
            If g有無f(9) = 1 Then                                                       '別紙１（９）
                別0109.Enabled = True
                別0109.ForeColor = Color.Black
                SEL_009.Enabled = True
            End If
            If g有無f(10) = 1 Then                                                      '様式６
                様06.Enabled = True
                様06.ForeColor = Color.Black
                SEL_010.Enabled = True
            End If
            If g有無f(11) = 1 Then                                                      '様式８－１
                様0801.Enabled = True
                様0801.ForeColor = Color.Black
                SEL_011.Enabled = True
            End If
            If g有無f(12) = 1 Then                                                      '様式８－２
                様0802.Enabled = True
                様0802.ForeColor = Color.Black
                SEL_012.Enabled = True
            End If
            If g有無f(13) = 1 Then                                                      '様式８－３
                様0803.Enabled = True
                様0803.ForeColor = Color.Black
                SEL_013.Enabled = True
            End If
            If g有無f(14) = 1 Then                                                      '様式８－４
                様0804.Enabled = True
                様0804.ForeColor = Color.Black
                SEL_014.Enabled = True
            End If
            If g有無f(15) = 1 Then                                                      '様式７Ｂ
                様070B.Enabled = True
                様070B.ForeColor = Color.Black
                SEL_015.Enabled = True
            End If
            If g有無f(16) = 1 Then                                                      '様式１０
                様10.Enabled = True
                様10.ForeColor = Color.Black
                SEL_016.Enabled = True
            End If
            If g有無f(17) = 1 Then                                                      '様式１１
                様11.Enabled = True
                様11.ForeColor = Color.Black
                SEL_017.Enabled = True
            End If
            If g有無f(18) = 1 Then                                                      '様式１
                様01.Enabled = True
                様01.ForeColor = Color.Black
                SEL_018.Enabled = True
            End If
            If g有無f(19) = 1 Then                                                      '交付3-1
                交0301.Enabled = True
                交0301.ForeColor = Color.Black
                SEL_019.Enabled = True
            End If
            If g有無f(選択数) = 1 Then                                                  '交付3-1別紙
                交0301B.Enabled = True
                交0301B.ForeColor = Color.Black
                SEL_020.Enabled = True
            End If
            一括処理.Enabled = True
            一括処理.ForeColor = Color.Navy

            ' Unchecks any box left disabled, so a restored selection for a report without data
            ' never reaches PriSelSet(999).
            For i = 1 To 選択数
                If DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Enabled = False Then
                    DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked = False
                End If
            Next

        End If
        ' Formula PDFs are offered for every form regardless of data, while the selection
        ' checkboxes stay disabled.
        If 処理5.Checked Then                                                           '計算式表示
            別0101.Enabled = True
            別0101.ForeColor = Color.Black
            別0102.Enabled = True
            別0102.ForeColor = Color.Black
            別0103.Enabled = True
            別0103.ForeColor = Color.Black
            別0104.Enabled = True
            別0104.ForeColor = Color.Black
            別0105.Enabled = True
            別0105.ForeColor = Color.Black
            別0106.Enabled = True
            別0106.ForeColor = Color.Black
            別0107.Enabled = True
            別0107.ForeColor = Color.Black
            別0108.Enabled = True
            別0108.ForeColor = Color.Black
            別0109.Enabled = True
            別0109.ForeColor = Color.Black
            様06.Enabled = True
            様06.ForeColor = Color.Black
            様0801.Enabled = True
            様0801.ForeColor = Color.Black
            様0802.Enabled = True
            様0802.ForeColor = Color.Black
            様0803.Enabled = True
            様0803.ForeColor = Color.Black
            様0804.Enabled = True
            様0804.ForeColor = Color.Black
            様070B.Enabled = True
            様070B.ForeColor = Color.Black
            様10.Enabled = True
            様10.ForeColor = Color.Black
            様11.Enabled = True
            様11.ForeColor = Color.Black
            様01.Enabled = True
            様01.ForeColor = Color.Black
            交0301.Enabled = True
            交0301.ForeColor = Color.Black
            交0301B.Enabled = True
            交0301B.ForeColor = Color.Black
        End If

        ' This runs after the unchecking step, so the label reflects the cleaned-up selection.
        If SelStatus() = True Then
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
        ' Locked users do not see the insurer-selection button at all.
        If gLock = 1 Then
            集計保険者.Visible = False
        Else
            集計保険者.Visible = True
        End If
    End Sub

    '   処理変更
    Protected Sub 処理1_CheckedChanged(sender As Object, e As EventArgs) Handles 処理1.CheckedChanged
        ' Each mode handler simply recomputes the whole button state for the newly selected
        ' option.
        Call Prs_ボタンCtrl()
    End Sub

    Protected Sub 処理2_CheckedChanged(sender As Object, e As EventArgs) Handles 処理2.CheckedChanged
        Call Prs_ボタンCtrl()
    End Sub

    Protected Sub 処理3_CheckedChanged(sender As Object, e As EventArgs) Handles 処理3.CheckedChanged
        Call Prs_ボタンCtrl()
    End Sub

    Protected Sub 処理4_CheckedChanged(sender As Object, e As EventArgs) Handles 処理4.CheckedChanged
        Call Prs_ボタンCtrl()
    End Sub

    Protected Sub 処理5_CheckedChanged(sender As Object, e As EventArgs) Handles 処理5.CheckedChanged
        Call Prs_ボタンCtrl()
    End Sub

    '　帳票処理

    '   別紙１（１）  処理別帳票起動

    Protected Sub 別0101_Click(sender As Object, e As EventArgs) Handles 別0101.Click
        ' Shared print pattern: save page state, set the insurer number to 0 (the 様式 and 交付
        ' handlers use 999), mark only slot 1 in PriSel, open the print window, record the print
        ' through HSK印 and Log_Put, then refresh the status display.
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(1)
            ' Window_Open only registers a startup script. The window opens in the browser after
            ' this response, by which time HSK印, Log_Put and the status refresh have all finished.
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（１）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（１）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            ' For example, gﾈﾝﾄﾞ 2023/04/01 opens PDF/HB30001_2023.pdf in the window named 計算式表示.
            Call Window_Open("PDF/HB30001_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（２）  処理別帳票起動
    Protected Sub 別0102_Click(sender As Object, e As EventArgs) Handles 別0102.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            ' Same flow as 別0101_Click, with slot 2 and file HB30002.
            PriSelSet(2)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（２）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（２）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30002_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（３）  処理別帳票起動
    Protected Sub 別0103_Click(sender As Object, e As EventArgs) Handles 別0103.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(3)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（３）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（３）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30003_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（４）  処理別帳票起動
    Protected Sub 別0104_Click(sender As Object, e As EventArgs) Handles 別0104.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            ' Same flow with slot 4. The slot number passed to PriSelSet must match the SEL_nnn
            ' box for the same report.
            PriSelSet(4)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（４）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（４）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30004_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（５）  処理別帳票起動
    Protected Sub 別0105_Click(sender As Object, e As EventArgs) Handles 別0105.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(5)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（５）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（５）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30005_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（６）  処理別帳票起動
    Protected Sub 別0106_Click(sender As Object, e As EventArgs) Handles 別0106.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(6)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（６）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（６）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30006_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（７）  処理別帳票起動
    Protected Sub 別0107_Click(sender As Object, e As EventArgs) Handles 別0107.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(7)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（７）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（７）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30007_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（８）  処理別帳票起動
    Protected Sub 別0108_Click(sender As Object, e As EventArgs) Handles 別0108.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(8)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（８）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（８）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30008_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   別紙１（９）  処理別帳票起動
    Protected Sub 別0109_Click(sender As Object, e As EventArgs) Handles 別0109.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            Session("Param") = pm
            PriSelSet(9)
            Call Window_Open("HPRINT.aspx?P=T", "別紙１（９）")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　別紙１（９）", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HB30009_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式６  処理別帳票起動
    Protected Sub 様06_Click(sender As Object, e As EventArgs) Handles 様06.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            ' The 様式 and 交付 reports store 999 as the insurer number, where the 別紙 reports store 0.
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(10)
            Call Window_Open("HPRINT.aspx?P=T", "様式６")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式６", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H060000T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式８－１  処理別帳票起動
    Protected Sub 様0801_Click(sender As Object, e As EventArgs) Handles 様0801.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(11)
            Call Window_Open("HPRINT.aspx?P=T", "様式８－１")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式８－１", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H080100T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式８－２  処理別帳票起動
    Protected Sub 様0802_Click(sender As Object, e As EventArgs) Handles 様0802.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(12)
            Call Window_Open("HPRINT.aspx?P=T", "様式８－２")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式８－２", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H080200T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式８－３  処理別帳票起動
    Protected Sub 様0803_Click(sender As Object, e As EventArgs) Handles 様0803.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(13)
            Call Window_Open("HPRINT.aspx?P=T", "様式８－３")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式８－３", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H080300T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式８－４  処理別帳票起動
    Protected Sub 様0804_Click(sender As Object, e As EventArgs) Handles 様0804.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(14)
            Call Window_Open("HPRINT.aspx?P=T", "様式８－４")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式８－４", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H080400T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式７Ｂ  処理別帳票起動
    Protected Sub 様070B_Click(sender As Object, e As EventArgs) Handles 様070B.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        ' In re-set mode the Redirect ends the request, so the print and PDF blocks below do not
        ' run.
        If 処理3.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            Response.Redirect("H07B公画.aspx")
        End If
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(15)
            Call Window_Open("HPRINT.aspx?P=T", "様式７－Ｂ")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式７－Ｂ", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H070B00T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式１０  処理別帳票起動
    Protected Sub 様10_Click(sender As Object, e As EventArgs) Handles 様10.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理3.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            Response.Redirect("H10公画.aspx")
        End If
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(16)
            Call Window_Open("HPRINT.aspx?P=T", "様式１０")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式１０", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H100000T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式１１  処理別帳票起動
    Protected Sub 様11_Click(sender As Object, e As EventArgs) Handles 様11.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(17)
            Call Window_Open("HPRINT.aspx?P=T", "様式１１")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式１１", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H110000T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   様式１  処理別帳票起動
    Protected Sub 様01_Click(sender As Object, e As EventArgs) Handles 様01.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理3.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            Response.Redirect("H01公画.aspx")
        End If
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(18)
            Call Window_Open("HPRINT.aspx?P=T", "様式１")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　様式１", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/H010000T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   交0301  処理別帳票起動
    Protected Sub 交0301_Click(sender As Object, e As EventArgs) Handles 交0301.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理3.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            ' The recalculation runs only when unlocked. Finally closes kou even if HK31公集2
            ' throws, and the redirect to the re-set screen happens either way.
            If gLock = 0 Then
                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.HK31公集2()
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("HK31公画.aspx")
        End If
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            PriSelSet(19)
            Call Window_Open("HPRINT.aspx?P=T", "交付３－１")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　交付３－１", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HK30100T_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub
    '   交0301B  処理別帳票起動
    Protected Sub 交0301B_Click(sender As Object, e As EventArgs) Handles 交0301B.Click
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理4.Checked Then
            pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 999
            Session("Param") = pm
            ' Passes 選択数, which is slot 20, so only the 別紙 flag is set.
            PriSelSet(選択数)
            Call Window_Open("HPRINT.aspx?P=T", "交付３－１別紙")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理　交付３－１別紙", "")
            Call Prs_状況Set()
        End If
        If 処理5.Checked Then
            Call Window_Open("PDF/HK30100BT_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    '   連絡票　処理別帳票起動   
    Protected Sub ヘルプ_Click(sender As Object, e As EventArgs) Handles ヘルプ.Click
        ' Opens the help PDF for the current year whatever the mode, without saving page state.
        Call Window_Open("PDF/HELP_KH2_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "ヘルプ")
    End Sub

    '   データ出力
    Protected Sub データ出力_Click(sender As Object, e As EventArgs) Handles データ出力.Click
        ' Saves page state, then marks this page as gmenu and blanks the three branch fields
        ' before moving to the data output menu.
        Prs_処理Ctrl()
        pm.gmenu = "HMENU3.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        Response.Redirect("HFDMENU2.aspx")
    End Sub

    '   保険者処理
    Protected Sub 保険者処理_Click(sender As Object, e As EventArgs) Handles 保険者処理.Click
        ' Prs_処理Ctrl is not called, so mode or checkbox changes since the last save are not kept
        ' for a return visit.
        Response.Redirect("HMENU2.aspx")
    End Sub

    '   集計選択
    Protected Sub 集計保険者_Click(sender As Object, e As EventArgs) Handles 集計保険者.Click
        ' Saves the mode and selections first, so the page can restore them when the user comes
        ' back.
        Prs_処理Ctrl()
        Response.Redirect("報告選択HS.aspx")
    End Sub

    '   進行状況確認
    Protected Sub 進行状況確認_Click(sender As Object, e As EventArgs) Handles 進行状況確認.Click
        ' Opens the status view in the shared window named 印刷画面, leaving session state untouched.
        Call Window_Open("進行状況H.aspx", "印刷画面")
    End Sub

    '   一括処理
    Protected Sub 一括処理_Click(sender As Object, e As EventArgs) Handles 一括処理.Click

        ' The pre-checks use the g状況f values computed by this request's Page_Load. A refusal
        ' returns before Prs_処理Ctrl, so nothing is saved to the session.
        If 処理1.Checked Then
            If g状況f(2) = 0 Then
                Me.JMsgBox("確認", "保険者処理が完了していません。")
                Exit Sub
            End If
        End If
        If 処理2.Checked Then       '集計処理
            If g状況f(2) = 0 Then
                Me.JMsgBox("確認", "保険者処理が完了していません。")
                Exit Sub
            End If
            ' The 様式第１ check requirement applies only when gJizen is 2.
            If g状況f(3) = 0 And gJizen = 2 Then
                Me.JMsgBox("確認", "様式第１のチェック処理が完了していません。")
                Exit Sub
            End If
        End If
        Prs_処理Ctrl()                                                              'セッションクリア
        If 処理1.Checked Then
            Dim rPram As String = ""
            ' Builds the target "HCHECK.aspx?P=H3,0".
            rPram = "HCHECK.aspx?P=H3"
            rPram += ",0"
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "様式１チェック処理", "")
            Response.Redirect(rPram)
        End If
        If 処理2.Checked Then       '集計処理
            Try
                Dim rPram As String = ""
                rPram = "HSUMM.aspx?P=H"
                cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "一括集計処理", "")
                ' The status display is refreshed before the redirect to the totalling page.
                Call Prs_状況Set()
                Response.Redirect(rPram)
            Catch ex As Exception
                JMsgBox("集計処理", ex.Message)
            Finally
            End Try
        End If
        If 処理4.Checked Then
            ' 999 copies the checked boxes into PriSel, and 0 marks all twenty slots.
            If SelStatus() = True Then                                              '選択チェックあり
                PriSelSet(999)
            Else
                PriSelSet(0)
            End If
            Call Window_Open("HPRINT.aspx?P=T", "一括印刷")
            Call han.HSK印(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, "都道府県計", "変更申請", "印刷処理（一括）", "")
            Call Prs_状況Set()
        End If
    End Sub


    '終了
    Protected Sub 終了_Click(sender As Object, e As EventArgs) Handles 終了.Click
        ' Reissues the original cookie string with a one-day expiry, so the top menu receives the
        ' same context. Redirect with False completes the response without the thread-abort
        ' exception.
        Response.Cookies("klparam").Value = gklpara
        Response.Cookies("klparam").Expires = DateTime.Now.AddDays(1)
        Response.Redirect("../KLKYO/KLMENU.aspx", False)                            ' メニューへ
    End Sub

    ' Window_Open処理(通常画面)
    Private Overloads Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")        '画面遷移(通常画面)
        ' Registered with an empty key and this page type, so a second call in the same response
        ' is ignored and only one window opens per postback. The title is the window name, so
        ' calls with the same title reuse the same browser window.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "", "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)
    End Sub

    '   Msg表示処理
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String) 'メッセージボックス
        ' Backslashes are doubled and quotes and line breaks removed so the text stays inside the
        ' single-quoted script literal. For example, a\b becomes a\\b.
        Dim msgtext = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' The title is also the registration key, so a second message with the same title in one
        ' response is dropped. The literal \n reaches the script and becomes a line break in the
        ' alert.
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & msgtext & "');", True)
    End Sub

    '   チェックボックス操作
    Private Sub SEL_CheckedChanged(sender As Object, e As System.EventArgs) Handles SEL_001.CheckedChanged,
                                                                                    SEL_002.CheckedChanged,
                                                                                    SEL_003.CheckedChanged,
                                                                                    SEL_004.CheckedChanged,
                                                                                    SEL_005.CheckedChanged,
                                                                                    SEL_006.CheckedChanged,
                                                                                    SEL_007.CheckedChanged,
                                                                                    SEL_008.CheckedChanged,
                                                                                    SEL_009.CheckedChanged,
                                                                                    SEL_010.CheckedChanged,
                                                                                    SEL_011.CheckedChanged,
                                                                                    SEL_012.CheckedChanged,
                                                                                    SEL_013.CheckedChanged,
                                                                                    SEL_014.CheckedChanged,
                                                                                    SEL_015.CheckedChanged,
                                                                                    SEL_016.CheckedChanged,
                                                                                    SEL_017.CheckedChanged,
                                                                                    SEL_018.CheckedChanged,
                                                                                    SEL_019.CheckedChanged,
                                                                                    SEL_020.CheckedChanged
        ' A checkbox change only relabels 一括処理 between 選択処理 and 一括処理.
        If SelStatus() = True Then                                                  '選択チェックあり
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
    End Sub

    '   チェックボックス選択状態
    Private Function SelStatus() As Boolean
        Dim rtc As Boolean = False
        Dim i As Integer

        ' Names are built from the index, so 7 becomes SEL_007, and the loop stops at the first
        ' checked box.
        For i = 1 To 選択数
            If DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked Then
                rtc = True
                Exit For
            End If
        Next
        Return rtc
    End Function

    '   一括選択設定
    Private Sub PriSelSet(ByVal wSel As Integer)
        Dim i As Integer
        ' Three modes: 0 marks every slot, 999 copies the checkbox states, and any other value
        ' marks only that slot. For example, wSel 3 gives Sel(3)=1 and all others 0.
        If wSel = 0 Then
            For i = 1 To 選択数
                ' ReDim Preserve grows the array one slot per pass, ending with bounds 0 to 20 and
                ' slot 0 unused.
                ReDim Preserve Psel.Sel(i)
                Psel.Sel(i) = 1
            Next
        ElseIf wSel = 999 Then
            For i = 1 To 選択数
                ReDim Preserve Psel.Sel(i)
                If DirectCast(Me.Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked Then
                    Psel.Sel(i) = 1
                Else
                    Psel.Sel(i) = 0
                End If
            Next
        Else
            For i = 1 To 選択数
                ReDim Preserve Psel.Sel(i)
                If i = wSel Then
                    Psel.Sel(i) = 1
                Else
                    Psel.Sel(i) = 0
                End If
            Next
        End If

        ' Stored under PriSel before Window_Open's script runs in the browser.
        Session("PriSel") = Psel
    End Sub

    'システムロック
    Protected Function SysLock_Get() As Integer
        Dim db1 As New OdbcDbIf
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim sc As String = ""
        Dim wPdt As String = ""
        ' The result starts unlocked, and every path below sets both the return value and
        ' pm.gLock.
        SysLock_Get = 0
        pm.gLock = 0
        Try
            db1.ConnectKyo("klkyo")
            sc = ""
            sc &= " select"
            sc &= " SELNETIX_YM"
            sc &= " from KLSYSLOCK"
            sc &= " where SELNETIX = 1"
            sc &= "   and TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ' Single quotes in the user id are doubled for the SQL literal. The subquery picks
            ' that user's HCD, so the lock row is matched on prefecture and that HCD.
            sc &= "   and HCD = (select HCD from KLUSER where ID = '" & Replace(guserid, "'", "''") & "')"
            sc &= ";"
            dr = db1.ExecuteSql2(sc, -1)
            If dr.HasRows = True Then
                dr.Read()
                If IsDBNull(dr("SELNETIX_YM")) = False Then
                    ' The year text gets "/01/01" appended, so "2024" becomes "2024/01/01". A null
                    ' gives "", which is not a date, so the result stays unlocked.
                    wPdt = dr("SELNETIX_YM") & "/01/01"
                Else
                    wPdt = ""
                End If
                If IsDate(wPdt) = False Then
                    SysLock_Get = 0
                    pm.gLock = 0
                Else
                    ' Locked when the lock date is on or after the processing year. For example, a
                    ' lock date of 2024/01/01 against gﾈﾝﾄﾞ 2023/04/01 gives 1, and against
                    ' 2024/04/01 gives 0.
                    If Date.Parse(wPdt) >= gﾈﾝﾄﾞ Then
                        SysLock_Get = 1
                        pm.gLock = 1
                    Else
                        SysLock_Get = 0
                        pm.gLock = 0
                    End If
                End If
            Else
                SysLock_Get = 0
                pm.gLock = 0
            End If
            ' pm is written back to the session only on this success path.
            Session("Param") = pm
        Catch ex As Exception
            ' Any error, such as a failed connection or query, returns locked. pm.gLock becomes 1
            ' but is not saved, because the session write above was skipped.
            SysLock_Get = 1
            pm.gLock = 1
        Finally
            If dr IsNot Nothing Then dr.Dispose()
            db1.Dispose()
            db1.Disconnect()
        End Try
    End Function
End Class
