Imports System.Threading.Tasks
Imports System.Configuration
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI

''' <summary>
''' Page that runs a batch of update and check steps in the background and polls for their progress.
''' On its first tick, Timer1_Tick starts Check_Main on a thread-pool task. Every tick then reads
''' the status text that the task hands to cm2.TaskWrite back through cm2.TaskRead. Each postback
''' gets a new page instance, while the task keeps using the instance that started it. Later ticks
''' therefore find the run only through the path kept in Session("ResultFile").
''' </summary>
Public Class HCHECK
    Inherits System.Web.UI.Page

    Dim guserid As String                   'ユーザーＩＤ

    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer           '都道府県コード
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer             '保険者コード
    Dim gﾈﾝｹﾞﾂ As Date                       '年月
    Dim gﾈﾝﾄﾞ As Date                        '年度
    Dim gdiv As Integer                      '帳票

    Dim gmenu As String                     'メニュー名
    Dim gikbn1 As Integer                      '１階層区分
    Dim gikbn2 As Integer                      '２階層区分
    Dim gikbn3 As Integer                      '３階層区分
    Dim gskbn1 As String                      'よみこみすた
    Dim gskbn2 As String                      'かきだしすた
    Dim gskbn3 As String

    Dim gchkkey As String
    Dim gupdchk(8) As String
    'イベントログ書き込み
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Used by the worker to post status strings ("M,n,max", "0,...", "9,message") with the result
    ''' path, and by Timer1_Tick to read them back with the same path.
    ''' </summary>
    Dim cm2 As New ClsCommon2

    ''' <summary>
    ''' Replaced by the session copy in Page_Load. After a successful run, Timer1_Tick overwrites
    ''' its menu fields from the final status message and stores it back in Session("Param") before
    ''' redirecting.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct

    Dim pdfpath() As String
    Dim cnt As Integer = 0
    ''' <summary>
    ''' Declared without a type, so each of the 100 slots (0 to 99) holds whatever was assigned.
    ''' Slot n is compared with 1 to decide whether the steps tied to n run in Check01. Slots 1 to
    ''' 99 are set either to 1 each (pPara(1) = "1") or from columns FLG01 to FLG99 by Prs_有無Set.
    ''' </summary>
    Dim g有無f1(99)

    ''' <summary>
    ''' Copies the session parameter set into page fields on every request. The background task
    ''' started from Timer1_Tick reads these fields, not the session, so they must be filled before
    ''' the tick handler runs. Load is raised before postback events, so they are.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Session("Param") Is Nothing Then
            ' Response.Redirect with its default arguments ends the request, so the assignments
            ' below run only when a parameter set is in the session.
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

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As System.EventArgs) Handles Timer1.Tick
        Dim Para() As String
        Dim fn As String
        Dim str As String

        '初期処理
        If Timer1.Interval = 1000 Then
            ' Only a tick that still sees an interval of 1000 starts the work. Raising it to 10000
            ' here both slows the polling and sends later ticks straight to the status check
            ' below, so one page visit starts one run.
            Timer1.Interval = 10000
            ' The result path joins WorkPath, a backslash, the user id and a timestamp to the
            ' millisecond. Because "hh" is the 12-hour clock, 14 o'clock is written as 02.
            fn = ConfigurationManager.AppSettings("WorkPath") & "\" & guserid & Date.Now.ToString("yyyyMMddhhmmssfff") & ".tmp"      '処理結果格納ファイル名締め処理時用
            ' Later ticks run on new page instances, so the path must live in the session for them
            ' to find the status of this run.
            Session("ResultFile") = fn


            ' The DSN defaults to "kokuho" unless the session names another. It becomes field 2 of
            ' the task parameters, which Check01, Check02, Prs_有無Set, Prs_HSKCK and Exist pass on
            ' as the connection string.
            Dim DSN As String = "kokuho"
            If Session("DSN") IsNot Nothing Then
                DSN = CType(Session("DSN"), String)
            End If

            ' QueryString.Get returns Nothing when P is absent. In VB, Nothing = "" is True, so a
            ' missing P reaches Err_Rtn just as an empty one does.
            Dim ctl As String = Page.Request.QueryString.Get("P")
            If ctl = "" Then
                '強制エラー(パラメータエラー）
                Err_Rtn("一括チェック処理,変更申請一括チェック処理エラー", "パラメータエラー")

            End If

            If ctl IsNot Nothing Then
                Dim ctlFields() As String = ctl.Split(","c)
                ' Forces the query value into exactly two comma-separated fields so the appended
                ' DSN and path land at indexes 2 and 3. For example, "H1" becomes "H1," and
                ' "H1,0,x" becomes "H1,0".
                If ctlFields.Length <> 2 Then
                    ctl = ctlFields(0) & "," & If(ctlFields.Length > 1, ctlFields(1), "")
                End If
            End If

            ' After this step, the parameters read kind, mode, DSN, result path. For example,
            ' "H1,1" becomes "H1,1,kokuho,<path>", giving taskPara(0) = "H1", taskPara(1) = "1",
            ' taskPara(2) = "kokuho" and taskPara(3) = the path.
            ctl = ctl & "," & DSN & "," & fn

            Dim taskPara() As String = ctl.Split(",")             'パラメータ取得

            '一括処理

            Dim taskA As Task = Task.Run(Sub()
                                             Task_Run(taskPara)
                                         End Sub)
            ' The task is not awaited, so this handler returns at once and the work goes on after
            ' the response is sent. The totals shown here, 74 and 5, match loopMAX in Check01 and
            ' Check02, so the first screen already shows the scale that the "M" messages will use.
            If taskPara(0) = "H1" Or taskPara(0) = "H2" Then
                Me.lbMess2.Text = "処理状況：" & "1" & " / " & "74"
            ElseIf taskPara(0) = "H3" Then
                Me.lbMess2.Text = "処理状況：" & "1" & " / " & "5"
            Else
                Me.lbMess2.Text = "処理状況：" & "開始"
            End If

        End If

        '処理中.................
        '処理完了？
        fn = CType(Session("ResultFile"), String)
        ' Every tick, including the first, looks for status. Nothing written yet leaves an empty
        ' string, and the tick ends so the next one tries again.
        str = cm2.TaskRead(fn)

        If str = "" Then
            Exit Sub
        End If
        ' A status string with fewer than two fields is treated as an error and sent to Err_Rtn
        ' with the raw text.
        Para = str.Split(",")
        If Para.Length < 2 Then
            '強制エラー(パラメータエラー）
            Err_Rtn("一括チェック処理,変更申請一括チェック処理エラー", str)
        End If

        ' Status kinds are "0" for finished, "M" for progress and "9" for failure. Any other first
        ' field is ignored and polling continues.
        Select Case Para(0)
            Case "0"        '正常終了
                ' Field layout of a finished message from Check01: index 2 is the menu page, 3 the
                ' page to open next, 4 to 6 further pages, and 7 and 8 two flags. For example, H1
                ' with div = 1 gives Para(2) = "HMENU1.aspx", Para(3) = "HCD選択.aspx", Para(4) =
                ' "HCD選択.aspx", Para(5) = "HJERR様.aspx", Para(6) = "HSCK2.aspx", Para(7) = "H" and
                ' Para(8) = "F".
                pm.gmenu = Para(2)
                pm.gmenu1 = Para(4)
                pm.gmenu2 = Para(5)
                pm.gmenu3 = Para(6)
                pm.gskbn1 = Para(7)
                pm.gskbn2 = Para(8)
                ' The updated parameter set is stored before the redirect so that the page named
                ' in Para(3) reads the new menu values.
                Session("Param") = pm
                Response.Redirect(Para(3))
                Exit Sub
            Case "M"
                ' Val turns the counters into numbers. For example, "M,3,74" is shown as 処理状況：3 /
                ' 74.
                Me.lbMess2.Text = "処理状況：" & Val(Para(1)) & " / " & Val(Para(2))
                Exit Sub
            Case "9"
                '強制エラー(パラメータエラー）
                Err_Rtn("一括チェック処理,変更申請一括チェック処理エラー", Para(1))
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread already and blocks it until Check_Main has finished. The
    ''' outcome is reported only through the status strings that the check methods write, not
    ''' through stResult.
    ''' </summary>
    Private Sub Task_Run(pPara() As String)
        Dim stResult As String = ""

        '非同期で処理する.
        Task.Run(Sub() stResult = Check_Main(pPara)).Wait()

    End Sub
    ''' <summary>
    ''' When pErr is not empty, writes one log line with the client address, the browser name and
    ''' version, and the user id. Commas in pMsg are replaced with two spaces in the log text. In
    ''' every case, it then redirects to the menu page held in gmenu, passing pMsg as the msg query
    ''' value.
    ''' </summary>
    Private Sub Err_Rtn(ByVal pMsg As String, Optional ByVal pErr As String = "")
        '*********************************************************************************
        '処理名 エラールーチン                                                           *
        '*                                                                               *
        '*  MODEL 1.00                                                                   *
        '*      機能  : エラー処理                                                       *
        '*********************************************************************************
        If pErr <> "" Then
            Dim UserAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress()
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            Dim userid As String = guserid
            ' Falls back to Session("USERID") when the parameter set gave no user id. If neither
            ' has a value, the user id is logged empty.
            If userid = "" Then
                If Session("USERID") IsNot Nothing Then
                    userid = CType(Session("USERID"), String)
                End If
            End If
            cm.LogWrite("USERIP=" & UserAddress & " BROWSER=" & Browser & " USER=" & userid & "  " & pMsg.Replace(",", "  ") & ":" & pErr)
        End If
        Response.Redirect(gmenu & "?msg=" & pMsg)
    End Sub
    ''' <summary>
    ''' Dispatches on the kind in pPara(0): H1 and H2 go to Check01, H3 goes to Check02. Any other
    ''' kind gets the "9" status string directly, so the polling page ends on its error path instead
    ''' of waiting for progress.
    ''' </summary>
    Private Function Check_Main(pPara() As String) As String

        Dim stReturn As String = "9,パラメーターエラー"
        Select Case pPara(0)
            Case "H1", "H2"
                Check01(pPara)
            Case "H3"
                Check02(pPara)
            Case Else
                Call cm2.TaskWrite(stReturn, pPara(3))
        End Select
        Return stReturn

    End Function
    ''' <summary>
    ''' Runs the bulk job for H1 and H2 in two phases on separate connections. First the cl2 update
    ''' methods run for every form whose slot in g有無f1 is 1. Then, after cl2 is closed, the cl check
    ''' methods run. Each step first posts "M,count,74" so the page can show progress. The method
    ''' ends by posting either the "0,..." navigation message or "9," with the exception text.
    ''' </summary>
    Private Function Check01(pPara() As String) As String

        Dim cl As New ClsCheck
        Dim cl2 As New ClsKousin

        Dim v1 As Integer
        Dim div As Integer

        ' pPara(2) is the DSN chosen in Timer1_Tick, used here as the connection string for both
        ' cl2 and cl.
        Dim wCSTR As String = pPara(2)

        '前画面・次画面のパラメータ設定
        cl.gBack = True
        cl2.gBack = True
        Dim stReturn As String = "ok"
        ' div stays 0 unless the mode field is "1". The same value goes to every update and check
        ' call and also picks the set of follow-up pages at the end.
        div = 0
        Dim vIndex As Integer
        Dim ﾌｧｲﾙopen As Boolean = False
        Dim DB_CONNect As Boolean = False
        ' With every slot set to 1, the counter reaches exactly 74: 40 flagged update steps, plus
        ' the opening check step, 32 flagged check steps and the closing step. When the flags come
        ' from the table, fewer steps run, but the total shown stays 74. For example, if no row is
        ' found, the display stops at 2 / 74.
        Dim loopMAX As Integer = 74

        Dim loopCount As Integer = 0

        Try

            ' Mode "1" selects every form by setting slots 1 to 99 to 1 without reading the
            ' database. Slot 0 is never read by the steps below.
            If pPara(1) = "1" Then
                div = 1
                For vIndex = 1 To 99
                    g有無f1(vIndex) = 1
                Next
            Else

                ' Any other mode reads the per-form flags for the current year and codes. If that
                ' read fails, the wrapped exception lands in the Catch below as "9,有無Set ...".
                Call Prs_有無Set(pPara)

            End If
            '更新
            cl2.Open(wCSTR)
            ﾌｧｲﾙopen = True

            ' These values are set after Open and before any update method runs.
            cl2.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            cl2.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            cl2.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ


            '届書一覧（総括）
            If g有無f1(1) = 1 Then
                ' Each update step follows the same pattern: bump the counter, post progress, then
                ' call the update methods for that form. Flags 1 to 4, 55, 56, 31, 33, 34 and 35
                ' drive only an update step. Flags 59 and 62 drive only a check step in the second
                ' phase.
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H02更(div)
            End If

            'データチェックリスト
            If g有無f1(2) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H04更(div)
            End If
            'データ確認票(個人）   
            If g有無f1(3) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H05更(div)
            End If
            'データ確認票(機関単位）   
            If g有無f1(4) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H06更(div)
            End If
            '特例月表紙（総括）
            If g有無f1(55) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0601更(div)
            End If
            '特別な事情一覧表
            If g有無f1(56) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0602更(div)
            End If
            '世帯情報
            If g有無f1(6) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                ' Some forms take two update calls, 更1 then 更2, which count as one progress step.
                cl2.H081F更1(div)
                cl2.H081F更2(div)
            End If
            '世帯情報（総括）
            If g有無f1(63) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H081FZ更1(div)
                cl2.H081FZ更2(div)
            End If
            '特例対象者情報総括
            If g有無f1(10) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0801更(div)
            End If
            '国保特例計総括
            If g有無f1(7) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H082F更1(div)
                cl2.H082F更2(div)

            End If
            '国保特例計（総括）
            If g有無f1(57) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H082FZ更1(div)
                cl2.H082FZ更2(div)
            End If
            '特例世帯集計表（総括）
            If g有無f1(37) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0802更(div)
            End If
            '人員集計表（総括）
            If g有無f1(8) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H083F更1(div)
                cl2.H083F更2(div)
            End If
            '特例対象者数集計表（総括）
            If g有無f1(40) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0803更(div)
            End If
            '資格適用調査
            If g有無f1(9) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H084F更1(div)
                cl2.H084F更2(div)
            End If
            '資格適用調査（総括）
            If g有無f1(43) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0804更(div)
            End If
            '集計表特記事項（総括）
            If g有無f1(13) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H091F更1(div)
                cl2.H091F更2(div)
            End If
            '保険者負担集計表（総括）
            If g有無f1(17) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0901更(div)
            End If
            '食事・居住医療集計表
            If g有無f1(14) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H092F更1(div)
                cl2.H092F更2(div)
            End If
            '食事・居住医療集計表（総括）
            If g有無f1(58) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H092FZ更1(div)
                cl2.H092FZ更2(div)
            End If
            '補装具費用集計表
            If g有無f1(46) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0902更(div)
            End If
            '療養費（柔道整復・はり・きゅう・あんまマッサージを含む）集計表
            If g有無f1(15) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H093F更1(div)
                cl2.H093F更2(div)
            End If
            '療養費（柔道整復・はり・きゅう・あんまマッサージを含む）集計表（総括）
            If g有無f1(49) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0903更(div)
            End If
            '国保突合対象一覧
            If g有無f1(16) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H094F更1(div)
                cl2.H094F更2(div)
            End If
            '国保突合対象一覧（総括）
            If g有無f1(52) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0904更(div)
            End If
            '事業状況調査票
            If g有無f1(20) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                ' This block makes many calls in a fixed order but counts as a single progress
                ' step, so the display does not move while it runs.
                cl2.H07更CL1(div)
                cl2.H07更CL2(div)
                cl2.H07更CL3(div)
                cl2.H07Z更CL1(div)
                cl2.H07Z更CL2(div)
                cl2.H07更11(div)
                cl2.H07Z更11(div)
                ' H07更ST is called between groups of update calls, four times in this block. Its
                ' position relative to the neighbouring calls should be kept when the sequence is
                ' edited.
                cl2.H07更ST()
                cl2.H07更12(div)
                cl2.H07Z更12(div)
                cl2.H07更13(div)
                cl2.H07Z更13(div)
                cl2.H07Z更14(div)
                cl2.H07更21(div)
                cl2.H07Z更21(div)
                cl2.H07更ST()
                cl2.H07更22(div)
                cl2.H07Z更22(div)
                cl2.H07更23(div)
                cl2.H07Z更23(div)
                cl2.H07Z更24(div)
                cl2.H07Z更55()
                ' H07更13 and H07更23 are called a second time here, after H07Z更55. The blocks for
                ' flags 21, 22 and 23 repeat their 更23 call in the same way.
                cl2.H07更13(div)
                cl2.H07更23(div)
                cl2.H07更31(div)
                cl2.H07更ST()
                cl2.H07更32(div)
                cl2.H07更33(div)
                cl2.H07更41(div)
                cl2.H07更ST()
                cl2.H07更42(div)
                cl2.H07更43(div)
                cl2.H07更5(div)
                cl2.H07更6(div)
            End If
            '年度間推移みかた
            If g有無f1(21) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0701更CL1(div)
                cl2.H0701更CL2(div)
                cl2.H0701Z更CL1(div)
                cl2.H0701更11(div)
                cl2.H0701更ST()
                cl2.H0701更12(div)
                cl2.H0701更13(div)
                cl2.H0701更21(div)
                cl2.H0701Z更21(div)
                cl2.H0701更ST()
                cl2.H0701更22(div)
                cl2.H0701Z更22(div)
                cl2.H0701更23(div)
                cl2.H0701Z更23(div)
                cl2.H0701Z更24(div)
                cl2.H0701Z更25()
                cl2.H0701更23(div)
                cl2.H0701更31(div)
                cl2.H0701更ST()
                cl2.H0701更32(div)
                cl2.H0701更33(div)
                cl2.H0701更41(div)
                cl2.H0701更ST()
                cl2.H0701更42(div)
                cl2.H0701更43(div)
                cl2.H0701更5(div)
            End If
            '現況調査
            If g有無f1(22) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0702更CL1(div)
                cl2.H0702更CL2(div)
                cl2.H0702Z更CL1(div)
                cl2.H0702更11(div)
                cl2.H0702更ST()
                cl2.H0702更12(div)
                cl2.H0702更13(div)
                cl2.H0702更21(div)
                cl2.H0702Z更21(div)
                cl2.H0702更ST()
                cl2.H0702更22(div)
                cl2.H0702Z更22(div)
                cl2.H0702更23(div)
                cl2.H0702Z更23(div)
                cl2.H0702Z更24(div)
                cl2.H0702Z更25()
                cl2.H0702更23(div)
                cl2.H0702更31(div)
                cl2.H0702更ST()
                cl2.H0702更32(div)
                cl2.H0702更33(div)
                cl2.H0702更41(div)
                cl2.H0702更ST()
                cl2.H0702更42(div)
                cl2.H0702更43(div)
                cl2.H0702更5(div)

            End If

            '総括表
            If g有無f1(23) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl2.H0703更CL1(div)
                cl2.H0703更CL2(div)
                cl2.H0703Z更CL1(div)
                ' H0703更DEL is called before each of the four numbered batches in this block. The
                ' batches pass v1 from 1 to 9 twice and from 1 to 7 twice.
                cl2.H0703更DEL()
                For v1 = 1 To 9
                    cl2.H0703更10A(div, v1)
                    cl2.H0703更10B(div, v1)
                Next
                cl2.H0703更11(div)
                cl2.H0703更ST()
                cl2.H0703更12(div)
                cl2.H0703更13(div)
                cl2.H0703更DEL()
                For v1 = 1 To 9
                    cl2.H0703更20A(div, v1)
                    cl2.H0703更20B(div, v1)
                    cl2.H0703Z更20A(div, v1)
                    cl2.H0703Z更20B(div, v1)
                Next
                cl2.H0703更21(div)
                cl2.H0703更212(div)
                cl2.H0703Z更21(div)
                cl2.H0703Z更212(div)
                cl2.H0703更ST()
                cl2.H0703更22(div)
                cl2.H0703Z更22(div)
                cl2.H0703更23(div)
                cl2.H0703Z更23(div)
                cl2.H0703Z更24(div)
                cl2.H0703Z更25()
                cl2.H0703更23(div)
                cl2.H0703更DEL()
                For v1 = 1 To 7
                    cl2.H0703更30A(div, v1)
                    cl2.H0703更30B(div, v1)
                Next
                cl2.H0703更31(div)
                cl2.H0703更ST()
                cl2.H0703更32(div)
                cl2.H0703更33(div)
                cl2.H0703更DEL()
                For v1 = 1 To 7
                    cl2.H0703更40A(div, v1)
                    cl2.H0703更40B(div, v1)
                Next
                cl2.H0703更41(div)
                cl2.H0703更ST()
                cl2.H0703更42(div)
                cl2.H0703更43(div)
                cl2.H0703更5(div)
            End If

            '質問票
            If g有無f1(24) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H10更(div)
            End If
            '告示に規定されていない国民健康保険施策・事業を実施している場合の詳細
            If g有無f1(25) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H1001更(div)
            End If
            '国民健康保険制度関連事業を実施している場合の詳細
            If g有無f1(26) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H1002更(div)
            End If
            '特記事項
            If g有無f1(27) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H11更(div)
            End If
            '帳票訂正処理
            If g有無f1(28) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H12更(div)
            End If
            '総括票処理
            If g有無f1(30) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                If div = 0 Then       '請求取り下げなど

                    ' When div is 0, the insurer code picks one of the two updates. For example,
                    ' code 150 runs H01更1 and code 300 runs H01更2.
                    If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Then           '後期高齢の時
                        cl2.H01更1(div)
                    Else
                        cl2.H01更2(div)
                    End If


                Else

                    ' In mode 1 both updates run, one after the other.
                    cl2.H01更1(div)
                    cl2.H01更2(div)

                End If
            End If
            '世帯数
            If g有無f1(32) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.H0102更(div)
            End If
            '収容所等名
            If g有無f1(31) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.HK34更(div)
            End If
            '被保険者数
            If g有無f1(34) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.HK34B更(div)
            End If
            '総括票常駐
            If g有無f1(33) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.HK35更(div)

            End If
            '収容所等名被保険者数
            If g有無f1(35) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl2.HK35B更(div)
            End If

            ' The update object is closed before the check object opens, so the two connections
            ' never overlap. Clearing the flag keeps the Finally block from closing it a second
            ' time.
            cl2.Close()
            ﾌｧｲﾙopen = False


            'チェック

            cl.Open(wCSTR)
            DB_CONNect = True

            ' The first check step always runs and is counted even when no slot is set.
            loopCount = loopCount + 1
            Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
            ' HJERRW削 runs once before the check fields below are assigned. The per-form steps
            ' then use HJERRW削2.
            cl.HJERRW削()
            cl.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            cl.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            cl.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

            '世帯情報

            If g有無f1(6) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                ' Every check step is bracketed the same way: HJERRW削2 before the form's CHK
                ' method, then HJERR作 with a number that differs per check. A new check should
                ' keep the three calls together in this order.
                cl.HJERRW削2()

                cl.H081FCHK(div)
                cl.HJERR作(1)

            End If

            '世帯数
            If g有無f1(63) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()

                cl.H081FZCHK(div)
                cl.HJERR作(1)

            End If


            '特例世帯集計表（総括）'******
            If g有無f1(10) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()

                cl.H0801CHK(div)
                cl.HJERR作(34)

            End If

            '国保特例計
            If g有無f1(7) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()

                cl.H082FCHK(div)
                cl.HJERR作(1)
            End If
            '国保特例計
            If g有無f1(57) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()

                cl.H082FZCHK(div)
                cl.HJERR作(1)
            End If

            '特例世帯集計表'******
            If g有無f1(37) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()

                cl.H0802CHK(div)
                cl.HJERR作(32)
            End If

            '人員集計表
            If g有無f1(8) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H083FCHK(div)
                cl.HJERR作(1)

            End If
            '特例対象者数(国保一般)集計表
            If g有無f1(40) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0803CHK(div)
                cl.HJERR作(32)

            End If

            '資格適用調査
            If g有無f1(9) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H084FCHK(div)
                cl.HJERR作(1)

            End If
            '資格適用調査(国保一般)集計表
            If g有無f1(43) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0804CHK(div)
                cl.HJERR作(32)

            End If
            '集計表特記事項
            If g有無f1(13) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H091FCHK(div)
                cl.HJERR作(1)

            End If
            '保険者負担集計表
            If g有無f1(17) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0901CHK(div)
                cl.HJERR作(34)

            End If
            '食事・居住
            If g有無f1(14) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H092FCHK(div)
                cl.HJERR作(1)

            End If
            '食事・居住医療集計表（総括）
            If g有無f1(58) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H092FZCHK(div)
                cl.HJERR作(1)

            End If

            '補装具集計表
            If g有無f1(46) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0902CHK(div)
                cl.HJERR作(32)

            End If
            '療養費（柔道整復・はり・きゅう・あんまマッサージを含む）集計表
            If g有無f1(15) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H093FCHK(div)
                cl.HJERR作(1)

            End If
            '療養費（柔道整復・はり・きゅう・あんまマッサージを含む）集計表（総括）
            If g有無f1(49) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0903CHK(div)
                cl.HJERR作(32)

            End If
            '国保突合対象一覧（内訳）
            If g有無f1(16) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H094FCHK(div)
                cl.HJERR作(1)

            End If
            '国保突合対象一覧（総括）
            If g有無f1(52) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0904CHK(div)
                cl.HJERR作(32)

            End If

            '事業状況調査票
            If g有無f1(20) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H07CHK(div)
                cl.HJERR作(79)


            End If
            '年度間推移み方
            If g有無f1(59) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H07ZCHK(div)
                cl.HJERR作(30)
            End If

            '現況調査
            If g有無f1(21) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                cl.HJERRW削2()


                cl.H0701CHK(div)
                cl.HJERR作(28)

            End If
            '推移み方
            If g有無f1(22) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0702CHK(div)
                cl.HJERR作(28)
            End If

            '総括表
            If g有無f1(23) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0703CHK(div)
                cl.HJERR作(47)

            End If
            '総括表常駐
            If g有無f1(62) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0703ZCHK(div)
                cl.HJERR作(9)

            End If
            '質問表
            If g有無f1(24) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H10CHK(div)
                cl.HJERR作(18)

            End If

            '特例事業一覧表
            If g有無f1(25) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H1001CHK(div)
                cl.HJERR作(14)

            End If
            '国保制度関連事業一覧表
            If g有無f1(26) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H1002CHK(div)
                cl.HJERR作(14)

            End If
            '国保特記事項
            If g有無f1(27) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H11CHK(div)
                cl.HJERR作(7)

            End If
            '帳票訂正処理
            If g有無f1(28) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H12CHK(div)
                cl.HJERR作(10)

            End If
            '総括票処理

            If g有無f1(30) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))
                If div = 0 Then       '請求取り下げなど


                    ' Same insurer code split as in the update phase. For example, code 150 runs
                    ' H01CHK1 with 7, and code 300 runs H01CHK2 with 15.
                    If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 299 Then           '後期高齢の時
                        cl.HJERRW削2()

                        cl.H01CHK1(div)
                        cl.HJERR作(7)

                    Else

                        cl.HJERRW削2()

                        cl.H01CHK2(div)
                        cl.HJERR作(15)

                    End If

                Else

                    ' In mode 1 both checks run, each with its own HJERRW削2 and HJERR作 pair, as
                    ' one progress step.
                    cl.HJERRW削2()

                    cl.H01CHK1(div)
                    cl.HJERR作(7)

                    cl.HJERRW削2()
                    cl.H01CHK2(div)
                    cl.HJERR作(15)

                End If
            End If

            '世帯数
            If g有無f1(32) = 1 Then
                loopCount = loopCount + 1
                Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

                cl.HJERRW削2()

                cl.H0102CHK(div)
                cl.HJERR作(5)

            End If


            ' The closing step is always counted. ERRCD削 is the last database call before the
            ' navigation message.
            loopCount = loopCount + 1
            Call cm2.TaskWrite("M," & loopCount.ToString & "," & loopMAX.ToString, pPara(3))

            cl.ERRCD削()

            '次画面のパラメータ設定
            Dim stParam As String = "0,一括チェック処理,"

            ' Only "H1" gets HMENU1.aspx. Check_Main sends only H1 and H2 here, so H2 gets
            ' HMENU2.aspx.
            If pPara(0) = "H1" Then
                stParam = stParam & "HMENU1.aspx,"
            Else
                stParam = stParam & "HMENU2.aspx,"
            End If

            ' Field order after the menu page: the page to open next, then three pages for
            ' pm.gmenu1 to gmenu3, then the two flags for gskbn1 and gskbn2. With div = 0 the next
            ' page is HJERR様.aspx and the second flag is empty. With div = 1 it is HCD選択.aspx and
            ' the flag is "F".
            If div = 0 Then       '請求取り下げなど
                stParam = stParam & "HJERR様.aspx,HCD選択.aspx,HJERR様.aspx,HSCK1.aspx,H,,"

            Else

                stParam = stParam & "HCD選択.aspx,HCD選択.aspx,HJERR様.aspx,HSCK2.aspx,H,F,"

            End If

            ' Posting this "0" message is what lets Timer1_Tick redirect. It is written only if
            ' every step above completed without an exception.
            Call cm2.TaskWrite(stParam, pPara(3))

        Catch ex As Exception

            ' Any exception from an update, a check or the flag read ends the run here. The page
            ' learns of it only through the "9," status string.
            stReturn = "ng"      'エラー
            Call cm2.TaskWrite("9," & ex.Message, pPara(3))


        Finally

            ' Each object is closed only if its Open succeeded and it was not already closed in
            ' the Try block.
            If ﾌｧｲﾙopen = True Then
                cl2.Close()
            End If
            If DB_CONNect = True Then
                cl.Close()
            End If
        End Try

        Return stReturn

    End Function

    ''' <summary>
    ''' Runs the H3 job: five counted steps on one check connection. They are the opening HJERRW削,
    ''' three fixed checks each bracketed by HJERRW削2 and HJERR作, and ERRCD削. Prs_HSKCK then updates
    ''' the status rows, and the "0" message points every follow-up page at the same pages as
    ''' Check01 in mode 1, with HMENU3.aspx as the menu.
    ''' </summary>
    Private Function Check02(pPara() As String) As String

        Dim cl As New ClsCheck
        Dim cl2 As New ClsHan


        Dim wCSTR As String = pPara(2)


        '前画面・次画面のパラメータ設定
        cl.gBack = True

        Dim stReturn As String = "ok"


        ' 1 opening step + 3 checks + 1 closing step = 5, matching the 1 / 5 shown by Timer1_Tick
        ' on the first tick.
        Dim loopMAX As Integer = 5
        Dim loopCnt As Integer = 0
        Dim DB_connect As Boolean = False

        Try

            'チェック

            cl.Open(wCSTR)
            DB_connect = True
            loopCnt = loopCnt + 1
            Call cm2.TaskWrite("M," & loopCnt.ToString & "," & loopMAX.ToString, pPara(3))

            cl.HJERRW削()

            ' Only the year and the prefecture-level code are passed to cl here. No insurer code
            ' is set on it in this method.
            cl.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            cl.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ


            '修了Ｆ
            loopCnt = loopCnt + 1
            Call cm2.TaskWrite("M," & loopCnt.ToString & "," & loopMAX.ToString, pPara(3))

            cl.HJERRW削2()

            ' These checks take no div argument, unlike those in Check01.
            cl.H01CHK3()
            cl.HJERR作(10)


            loopCnt = loopCnt + 1
            Call cm2.TaskWrite("M," & loopCnt.ToString & "," & loopMAX.ToString, pPara(3))

            cl.HJERRW削2()

            cl.H01CHK4()
            cl.HJERR作(12)

            loopCnt = loopCnt + 1
            Call cm2.TaskWrite("M," & loopCnt.ToString & "," & loopMAX.ToString, pPara(3))

            cl.HJERRW削2()

            cl.H01CHK5()
            cl.HJERR作(8)

            loopCnt = loopCnt + 1
            Call cm2.TaskWrite("M," & loopCnt.ToString & "," & loopMAX.ToString, pPara(3))
            cl.ERRCD削()

            '次画面のパラメータ設定
            Dim stParam = "0,一括チェック処理,"


            ' Runs after the checks, so the HJERR rows produced above decide the 集計F value set in
            ' Prs_HSKCK. If it throws, the Catch posts "9,Prs_HSKCK ..." instead of the navigation
            ' message.
            Call Prs_HSKCK(pPara, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)

            stParam = stParam & "HMENU3.aspx,"

            ' Same layout as Check01's mode-1 message, except that the last page field is
            ' HMENU3.aspx.
            stParam = stParam & "HCD選択.aspx,HCD選択.aspx,HJERR様.aspx,HMENU3.aspx,H,F,"


            Call cm2.TaskWrite(stParam, pPara(3))

        Catch ex As Exception

            stReturn = "ng"      'エラー
            Call cm2.TaskWrite("9," & ex.Message, pPara(3))

        Finally
            ' cl is closed only when Open succeeded.
            If DB_connect Then
                cl.Close()
            End If

        End Try

        Return stReturn

    End Function

    ''' <summary>
    ''' Loads slots 1 to 99 of g有無f1 from FLG01 to FLG99 of the first matching row in 変更有無表 for the
    ''' current year and codes. Every slot is cleared first, so when no row matches, each flagged
    ''' step in Check01 is skipped.
    ''' </summary>
    Private Sub Prs_有無Set(pPara() As String)

        '有無Setする
        Dim rdrP As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim dbIFP As New OdbcDbIf2
        Dim vCnt As Integer


        Dim wCSTR As String

        wCSTR = pPara(2)

        ' The year is a Date joined into the SQL text through VB's implicit string conversion. The
        ' codes are joined as plain numbers.
        strSQL = "Select"
        strSQL = strSQL & " *"
        strSQL = strSQL & " From 変更有無表"
        strSQL = strSQL & " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
        strSQL = strSQL & "   And TCD =" & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        strSQL = strSQL & "   And HCD =" & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        strSQL = strSQL & ";"

        ' Clearing runs before the connection is opened, so the slots are already 0 even if the
        ' query fails.
        For vCnt = 0 To 99
            g有無f1(vCnt) = 0
        Next

        Try

            Call dbIFP.Connect(wCSTR)

            rdrP = dbIFP.ExecuteSql2(strSQL, -1)
            If rdrP.HasRows = True Then
                ' Only the first row is read. Further matching rows, if any, are not used.
                rdrP.Read()
                g有無f1(1) = rdrP("FLG01")
                g有無f1(2) = rdrP("FLG02")
                g有無f1(3) = rdrP("FLG03")
                g有無f1(4) = rdrP("FLG04")
                g有無f1(5) = rdrP("FLG05")
                g有無f1(6) = rdrP("FLG06")
                g有無f1(7) = rdrP("FLG07")
                g有無f1(8) = rdrP("FLG08")
                g有無f1(9) = rdrP("FLG09")
                g有無f1(10) = rdrP("FLG10")
                g有無f1(11) = rdrP("FLG11")
                g有無f1(12) = rdrP("FLG12")
                g有無f1(13) = rdrP("FLG13")
                g有無f1(14) = rdrP("FLG14")
                g有無f1(15) = rdrP("FLG15")
                g有無f1(16) = rdrP("FLG16")
                g有無f1(17) = rdrP("FLG17")
                g有無f1(18) = rdrP("FLG18")
                g有無f1(19) = rdrP("FLG19")
                g有無f1(20) = rdrP("FLG20")
                g有無f1(21) = rdrP("FLG21")
                g有無f1(22) = rdrP("FLG22")
                g有無f1(23) = rdrP("FLG23")
                g有無f1(24) = rdrP("FLG24")
                g有無f1(25) = rdrP("FLG25")
                g有無f1(26) = rdrP("FLG26")
                g有無f1(27) = rdrP("FLG27")
                g有無f1(28) = rdrP("FLG28")
                g有無f1(29) = rdrP("FLG29")
                g有無f1(30) = rdrP("FLG30")
                g有無f1(31) = rdrP("FLG31")
                g有無f1(32) = rdrP("FLG32")
                g有無f1(33) = rdrP("FLG33")
                g有無f1(34) = rdrP("FLG34")
                g有無f1(35) = rdrP("FLG35")
                g有無f1(36) = rdrP("FLG36")
                g有無f1(37) = rdrP("FLG37")
                g有無f1(38) = rdrP("FLG38")
                g有無f1(39) = rdrP("FLG39")
                g有無f1(40) = rdrP("FLG40")
                g有無f1(41) = rdrP("FLG41")
                g有無f1(42) = rdrP("FLG42")
                g有無f1(43) = rdrP("FLG43")
                g有無f1(44) = rdrP("FLG44")
                g有無f1(45) = rdrP("FLG45")
                g有無f1(46) = rdrP("FLG46")
                g有無f1(47) = rdrP("FLG47")
                g有無f1(48) = rdrP("FLG48")
                g有無f1(49) = rdrP("FLG49")
                g有無f1(50) = rdrP("FLG50")
                g有無f1(51) = rdrP("FLG51")
                g有無f1(52) = rdrP("FLG52")
                g有無f1(53) = rdrP("FLG53")
                g有無f1(54) = rdrP("FLG54")
                g有無f1(55) = rdrP("FLG55")
                g有無f1(56) = rdrP("FLG56")
                g有無f1(57) = rdrP("FLG57")
                g有無f1(58) = rdrP("FLG58")
                g有無f1(59) = rdrP("FLG59")
                g有無f1(60) = rdrP("FLG60")
                g有無f1(61) = rdrP("FLG61")
                g有無f1(62) = rdrP("FLG62")
                g有無f1(63) = rdrP("FLG63")
                g有無f1(64) = rdrP("FLG64")
                g有無f1(65) = rdrP("FLG65")
                g有無f1(66) = rdrP("FLG66")
                g有無f1(67) = rdrP("FLG67")
                g有無f1(68) = rdrP("FLG68")
                g有無f1(69) = rdrP("FLG69")
                g有無f1(70) = rdrP("FLG70")
                g有無f1(71) = rdrP("FLG71")
                g有無f1(72) = rdrP("FLG72")
                g有無f1(73) = rdrP("FLG73")
                g有無f1(74) = rdrP("FLG74")
                g有無f1(75) = rdrP("FLG75")
                g有無f1(76) = rdrP("FLG76")
                g有無f1(77) = rdrP("FLG77")
                g有無f1(78) = rdrP("FLG78")
                g有無f1(79) = rdrP("FLG79")
                g有無f1(80) = rdrP("FLG80")
                g有無f1(81) = rdrP("FLG81")
                g有無f1(82) = rdrP("FLG82")
                g有無f1(83) = rdrP("FLG83")
                g有無f1(84) = rdrP("FLG84")
                g有無f1(85) = rdrP("FLG85")
                g有無f1(86) = rdrP("FLG86")
                g有無f1(87) = rdrP("FLG87")
                g有無f1(88) = rdrP("FLG88")
                g有無f1(89) = rdrP("FLG89")
                g有無f1(90) = rdrP("FLG90")
                g有無f1(91) = rdrP("FLG91")
                g有無f1(92) = rdrP("FLG92")
                g有無f1(93) = rdrP("FLG93")
                g有無f1(94) = rdrP("FLG94")
                g有無f1(95) = rdrP("FLG95")
                g有無f1(96) = rdrP("FLG96")
                g有無f1(97) = rdrP("FLG97")
                g有無f1(98) = rdrP("FLG98")
                g有無f1(99) = rdrP("FLG99")
            End If
            ' On success, the connection is closed and the reader disposed before returning.
            dbIFP.Disconnect()
            rdrP.Dispose()
            Exit Sub

        Catch ex As Exception   '
            If rdrP IsNot Nothing Then rdrP.Dispose()
            dbIFP.Disconnect()
            ' The original exception is kept as the inner exception. Its message is prefixed with
            ' "有無Set ", and it reaches the page as a "9," status.
            Throw New Exception("有無Set " + ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Marks every 状況県F row with DIV 'H' for the given year and prefecture. 保険者F and ﾁｪｯｸF become
    ''' 1, ﾁｪｯｸ未F, 印刷F, ﾌﾛｯﾋﾟｨF and 完了F become 0, and the check and print dates and times are
    ''' cleared. 集計F becomes 0 when HJERR holds any row with 正誤 '×', and 1 otherwise.
    ''' </summary>
    Private Sub Prs_HSKCK(pPara() As String, gTCD As Integer, gNENDO As Date)

        '状況県Ｆの該当行のフラグを更新する。

        Dim rdrP As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim dbIFP As New OdbcDbIf2



        Dim wCSTR As String


        wCSTR = pPara(2)

        strSQL = ""
        strSQL = strSQL & " SELECT t1.*"
        strSQL = strSQL & "  FROM 状況県F As t1"
        strSQL = strSQL & " WHERE NENDO = '" & gNENDO & "'"
        strSQL = strSQL & "   AND TCD  = " & gTCD
        strSQL = strSQL & "   AND DIV  = 'H'"

        Try
            Call dbIFP.Connect(wCSTR)

            rdrP = dbIFP.ExecuteSql2(strSQL, -1)
            If rdrP.HasRows = True Then
                ' Each row read is updated through the same connection object before the next row
                ' is read.
                Do Until rdrP.Read = False
                    Dim Nendo As Date = CType(rdrP("NENDO"), Date)

                    strSQL = ""
                    strSQL = strSQL & "UPDATE 状況県F"
                    strSQL = strSQL & "   SET 保険者F = 1"
                    strSQL = strSQL & "      ,ﾁｪｯｸF   = 1"
                    ' Exist queries HJERR without an HCD filter, so every row updated in this loop
                    ' gets the same 集計F value. It opens its own connection for each row.
                    If Exist(pPara, 1, "HJERR", "HCD", "正誤 ='×'") = True Then
                        strSQL = strSQL & "      ,集計F   = 0"
                    Else
                        strSQL = strSQL & "      ,集計F   = 1"
                    End If
                    strSQL = strSQL & "      ,ﾁｪｯｸ未F = 0"
                    strSQL = strSQL & "      ,印刷F   = 0"
                    strSQL = strSQL & "      ,ﾌﾛｯﾋﾟｨF = 0"
                    strSQL = strSQL & "      ,完了F   = 0"

                    strSQL = strSQL & "      ,ﾁｪｯｸ日付 = Null"
                    strSQL = strSQL & "      ,ﾁｪｯｸ時間 = Null"
                    strSQL = strSQL & "      ,印刷日付 = Null"
                    strSQL = strSQL & "      ,印刷時間 = Null"

                    ' The update targets the row just read, by its own NENDO, TCD and HCD, plus
                    ' DIV 'H'.
                    strSQL = strSQL & " WHERE NENDO = '" & rdrP("NENDO") & "'"
                    strSQL = strSQL & "   AND TCD   = " & rdrP("TCD")
                    strSQL = strSQL & "   AND HCD   = " & rdrP("HCD")
                    strSQL = strSQL & "   AND DIV   = 'H'"


                    dbIFP.ExecuteSql5(strSQL, -1)
                Loop
            End If
            dbIFP.Disconnect()
            rdrP.Dispose()
            Exit Sub


        Catch ex As Exception   '
            If rdrP IsNot Nothing Then rdrP.Dispose()
            dbIFP.Disconnect()
            ' Wraps the failure with a "Prs_HSKCK " prefix. Check02 catches it and posts it as a
            ' "9," status.
            Throw New Exception("Prs_HSKCK " + ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds "SELECT pData FROM pTable [WHERE pCond];" and reports whether any row came back. For
    ''' example, Exist(pPara, 1, "HJERR", "HCD", "正誤 ='×'") runs "SELECT HCD FROM HJERR WHERE 正誤
    ''' ='×';" and returns True when such a row exists. Any pKbn other than 1 inverts the answer,
    ''' just as 2 does.
    ''' </summary>
    Public Function Exist(pPara() As String, ByVal pKbn As Integer, ByVal pTable As String, ByVal pData As String, _
                     Optional ByVal pCond As String = "") As Boolean
        '***************************************************************************************
        '機能：該当データが存在するかを返す                                                    *
        '引数：pKbn     -  1:データが存在する場合はTrue(既定値)                                *
        '               -  2:データが存在する場合はFalse                                       *
        '***************************************************************************************
        Exist = False
        Dim pOdbcDb As New OdbcDbIf2
        Dim wCSTR As String
        Dim strSQL As String
        Dim pOdbcRdr As OdbcDataReader = Nothing
        strSQL = ""
        wCSTR = pPara(2)

        strSQL = "SELECT " & pData & " FROM " & pTable
        ' An empty pCond leaves out the WHERE clause, so the whole table is tested for rows.
        If pCond <> "" Then strSQL += " WHERE " & pCond
        strSQL += ";"

        Try
            Call pOdbcDb.Connect(wCSTR)
            pOdbcRdr = pOdbcDb.ExecuteSql2(strSQL, -1)
            If pOdbcRdr.HasRows = True Then
                If pKbn = 1 Then
                    Exist = True
                Else
                    Exist = False
                End If
            Else
                If pKbn = 1 Then
                    Exist = False
                Else
                    Exist = True
                End If
            End If
            Call pOdbcDb.Disconnect()
            Call pOdbcRdr.Dispose()

        Catch ex As Exception

            If pOdbcRdr IsNot Nothing Then pOdbcRdr.Dispose()
            pOdbcDb.Disconnect()
            ' Failures are rethrown with an "Exist " prefix after the reader and connection are
            ' released, so callers see the cause as the inner exception.
            Throw New Exception("Exist " + ex.Message, ex)


        End Try

    End Function
    ''' <summary>
    ''' Emits a startup script that opens pName in a 900 by 750 window named after pTitle, with
    ''' scrollbars and resizing allowed.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        'pName = 対象のパス/ファイル名.pdf
        'ブラウザで開く場合
        Dim Key As New Random
        ' RegisterStartupScript keeps only the first script registered for a given type and key.
        ' The random five-digit key, from 00000 to 99998, lets several calls in one request each
        ' register their own script, unless two draws happen to match.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + Key.Next(99999).ToString("00000"), "<script type='text/javascript'>" & _
                                            "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

End Class
