' Runs the prefecture-wide aggregation as a background task and lets the page poll its progress.
' Page_Load copies the session parameters into fields on every request. On its first tick,
' Timer1_Tick starts Task_Run with the first query-string field, the DSN and a per-run status file
' path; on each tick it reads that file back through cm2.TaskRead. Sum01 runs 21 steps of ClsSum
' calls and writes an "M,n,21" record before each step; its last step is Prs_HSK集, which marks the
' status rows. A "0,...,next page" or "9,message" record ends the run, and the tick then
' redirects, otherwise showing progress.
Imports System.Threading.Tasks
Imports System.Data.Odbc
Imports System.Configuration
Imports System.Web

''' <summary>
''' 県集計
''' </summary>
Public Class HSUMM
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Every field below is reloaded from the session parameters in Page_Load on each request, so
    ''' the background task sees the values of the request whose tick started it.
    ''' </summary>
    Dim guserid As String                     'ユーザーID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer              '都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                 '保健者番号
    Dim gﾈﾝｹﾞﾂ As Date                        '年月
    Dim gﾈﾝﾄﾞ As Date                         '年度
    Dim gdiv As Integer                       '1:保険者、4:支部
    Dim gmenu As String                       '呼びもとメニュー
    Dim gikbn1 As Integer                     '医療費区分選択１ 1:状況、2：集計、3：県まとめ、4：提出、5：個人別明細、6：履歴
    Dim gikbn2 As Integer                     '医療費区分選択２
    Dim gikbn3 As Integer                     '医療費区分選択３
    Dim gskbn1 As String                      '作表種類1 0:表紙　　 1:件数管理、2:高額該当、3:高額時系列、4:費用額、5:支給決定、6:高額 、7:70歳達証明書
    Dim gskbn2 As String                      '作表種類2 00:総括表、01:様式第1-1~7、02:様式第2、03:様式第3、04:(1)第4別表～(3)第4別表
    Dim gskbn3 As String                      '作表種類3 保険者まとめ用、印刷対象
    Dim gchkkey As String                     'チェックキー
    Dim gupdchk(8) As String                   '更新ありフラグ １：あり
    ''' <summary>
    ''' cm writes the error log in Err_Rtn; cm2 reads and writes the status file shared between the
    ''' tick handler and the background task.
    ''' </summary>
    Dim cm As New ClsCommon           ' 共通クラス
    Dim cm2 As New ClsCommon2       '共通クラス2 
    ''' <summary>
    ''' Copied from Session("Param") in Page_Load; on completion its gmenu is replaced with the next
    ''' page and the struct is stored back into the session.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct
    Dim pdfpath() As String
    Dim cnt As Integer = 0
    Dim g有無f1(99) As Object

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '------------------------------------------------------------------------------------------------------------------------
        ' セッション情報を取得
        '------------------------------------------------------------------------------------------------------------------------

        If Session("Param") Is Nothing Then                          'セッション情報が切れていた場合
            ' Response.Redirect ends the response here by default, so the field copies below only
            ' run with a valid session.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")     'タイムアウト処理へ
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct) 'セッション情報からパラメータを取得
        End If

        guserid = pm.guserid                       'ユーザーID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ           '都道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ               '保健者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                          '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                           '年度
        gdiv = pm.gdiv                             '1:保険者、4:支部
        gmenu = pm.gmenu                           '呼びもとメニュー
        gikbn1 = pm.gikbn1                         '医療費区分１
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1                         '作表種類1 0:表紙　　 1:件数管理、2:高額該当、3:高額時系列、4:費用額、5:支給決定、6:高額 、7:70歳達証明書
        gskbn2 = pm.gskbn2                         '作表種類2 00:総括表、01:様式第1-1~7、02:様式第2、03:様式第3、04:(1)第4別表～(3)第4別表
        gskbn3 = pm.gskbn3                         '作表種類3 保険者まとめ作表、印刷対象 
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    ' タイマー処理（1秒後に開始、その後10秒間隔で実行）
    '------------------------------------------------------------------------------------------------------------------------
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim resultfile As String
        Dim resultText As String
        ' An interval of 1000 marks the first tick. It is switched to 10000 at once, so the start
        ' block below runs once per page load and every later tick only polls. If the markup
        ' interval is not 1000, no task is started.
        If Timer1.Interval = 1000 Then
            Timer1.Interval = 10000

            'タイマー起動
            'チェックファイル名
            Dim wfile As String = ConfigurationManager.AppSettings("WorkPath") & "\" & guserid & Date.Now.ToString("yyyyMMddhhmmssfff") & ".tmp"
            ' Later ticks arrive as new requests, so the path is kept in the session for them to
            ' poll.
            Session("ResultFile") = wfile

            'データベース名（指定がない場合は、後期高齢者広域連合）
            Dim fdsn As String = "kokuho"
            If Not Session("DSN") Is Nothing Then
                fdsn = CStr(Session("DSN"))
            End If

            'パラメータ編集
            Dim sPara As String
            sPara = Page.Request.QueryString.Get("P")
            ' A missing P also lands here, since Nothing compares equal to an empty string in
            ' Visual Basic; Err_Rtn redirects to the menu.
            If sPara = "" Then
                Err_Rtn("県集計処理,変更申請集計処理エラー", "パラメータエラー")
            End If

            'パラメータ配列化
            Dim Para As String() = {Split(sPara, ",")(0), fdsn, wfile}

            '処理実行(タスク起動)
            Task.Run(Sub() Task_Run(Para))

            ' The task is not awaited, so the tick returns at once; the first label matches the 21
            ' progress steps of Sum01.
            If Para(0) = "H" Then
                lbMess2.Text = "処理状況：1 / 21"
            Else
                lbMess2.Text = "処理状況：開始"
            End If
        End If


        'タスク状態読み込み
        '終了がない場合 ,"" の戻りあり
        '異常終了の場合 ,9,エラーメッセージ の戻りあり 
        resultfile = CStr(Session("ResultFile"))
        resultText = cm2.TaskRead(resultfile)
        If resultText <> "" Then
            ' Records are comma separated: "M,n,total" for progress, "0,name,url" for completion
            ' and "9,message" for failure.
            Dim rd As String() = resultText.Split(","c)
            If rd.Length < 2 Then                                                                  'ﾊﾟﾗﾒｰﾀが２つ以下場合エラー
                ' A one-field record such as "x" is treated as an error whose message is that
                ' field.
                Err_Rtn("県集計処理,変更申請集計処理エラー", rd(0))
            End If

            Select Case rd(0)
                Case "0"                                                                   '終了の場合
                    ' Sum01 writes "0,県集計処理,HMENU3.aspx", so rd(2) is the page to go to, and it
                    ' also becomes the menu for later error returns.
                    pm.gmenu = rd(2)
                    'セッション情報を設定する
                    Session("Param") = pm
                    'メニューに戻る
                    Response.Redirect(rd(2))
                Case "M"                                                                    '処理中メッセージ
                    ' Val turns the counters into numbers, so "M,5,21" shows 5 / 21 and a
                    ' non-numeric field shows 0.
                    lbMess2.Text = "処理状況：" & CStr(Val(rd(1))) & " / " & CStr(Val(rd(2)))
                    Exit Sub
                Case "9"                                                                    '異常終了の場合
                    ' Only the message text up to its first comma is shown, because the record was
                    ' split on commas.
                    Err_Rtn("県集計処理,変更申請集計処理エラー", rd(1))
                Case Else
                    Exit Sub
            End Select

        End If
    End Sub

    Private Sub Task_Run(ByVal pPara() As String)
        Dim scode As String = ""

        ' Wait blocks this background thread until Tenki_Main ends; the returned string goes no
        ' further, as the page learns the outcome only from the status file.
        Task.Run(Sub() scode = Tenki_Main(pPara)).Wait()

    End Sub

    ''' <summary>
    ''' Logs only when pErr is given, recording the client IP, browser, user and the message with
    ''' commas turned into double spaces. It then redirects to the calling menu with pMsg as the msg
    ''' query value.
    ''' </summary>
    Private Sub Err_Rtn(ByVal pMsg As String, Optional pErr As String = "")
        'LogWrite
        If pErr <> "" Then
            Dim IpAddress As String = HttpContext.Current.Request.UserHostAddress  'IPアドレス
            Dim BrowserCls As String = Request.Browser.Browser + Request.Browser.Version
            Dim user As String = guserid
            ' When the field is empty, the user ID stored separately in the session is logged
            ' instead.
            If user = "" Then
                If Not Session("USERID") Is Nothing Then
                    user = CStr(Session("USERID"))
                End If
            End If
            cm.LogWrite("USERIP=" & IpAddress & " BROWSER=" & BrowserCls & " USER=" & user & "  " & pMsg.Replace(",", "  ") & ":" & pErr)
        End If
        ' Chr(63) is the question mark, so the URL is the menu page followed by ?msg= and the
        ' message.
        Response.Redirect(gmenu & (Chr(63)) & "msg=" & pMsg)                                      'エラーメッセージをセットしてメニューに戻る　
    End Sub

    ''' <summary>
    ''' For "H", Sum01 writes its own completion or failure record; the returned string stays the
    ''' parameter-error text either way.
    ''' </summary>
    Private Function Tenki_Main(ByVal pPara() As String) As String
        Dim sRtn As String = "9,パラメーターエラー"

        ' Only "H" runs the aggregation. Any other code writes the parameter error record to the
        ' status file, so the next tick returns to the menu with it.
        Select Case pPara(0)
            Case "H"                                                                   '集計
                Call Sum01(pPara)
            Case Else
                cm2.TaskWrite(sRtn, pPara(2))

        End Select

        Return sRtn
    End Function
    ''' <summary>
    ''' Opens the ClsSum connection and copies the year and prefecture into it, with insurer number
    ''' and division set to zero. It then runs the aggregation in 21 steps, each first writing
    ''' "M,N,21" so the polling tick shows which step is running.
    ''' </summary>
    Private Function Sum01(ByVal pPara() As String) As String
        Dim cR As New ClsSum           ' 集計クラス
        Dim pdbn As String = pPara(1)
        Dim i As Integer           'ループカウンタ
        cR.gBack = True
        Dim Ok As String = "ok"
        Dim DbOpen As Boolean = False
        ' Local CNT shadows the class field cnt, as Visual Basic names ignore case; it must equal
        ' the number of N increments below, which is 21.
        Dim CNT As Integer = 21
        Dim N As Integer = 0

        Try

            cR.Open(pdbn)
            ' DbOpen tells the Finally block whether the ClsSum connection still needs closing.
            DbOpen = True

            cR.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            cR.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            cR.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0
            cR.gdiv = 0

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB31集0() : cR.HB31集0G() : cR.HB31集1() : cR.HB31集12() : cR.HB31集2() : cR.HB31集3() : cR.HB31集4() : cR.HB31集5()
            cR.HB31集6() : cR.HB31集7()
            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB32集0() : cR.HB32集0G() : cR.HB32集1() : cR.HB32集12() : cR.HB32集2() : cR.HB32集3() : cR.HB32集4() : cR.HB32集5()
            cR.HB32集6() : cR.HB32集7()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB33集0() : cR.HB33集0G() : cR.HB33集1() : cR.HB33集2() : cR.HB33集3() : cR.HB33集4() : cR.HB33集5()
            cR.HB33集6() : cR.HB33集7()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB34集0() : cR.HB34集0G() : cR.HB34集1() : cR.HB34集2() : cR.HB34集3() : cR.HB34集4() : cR.HB34集5()
            cR.HB34集6() : cR.HB34集7() : cR.HB34集8()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB35集0() : cR.HB35集0G() : cR.HB35集1() : cR.HB35集2() : cR.HB35集3() : cR.HB35集4() : cR.HB35集5()
            cR.HB35集6() : cR.HB35集7()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB36集0() : cR.HB36集0G() : cR.HB36集1() : cR.HB36集12() : cR.HB36集2() : cR.HB36集3() : cR.HB36集4() : cR.HB36集5()
            cR.HB36集6() : cR.HB36集7()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB37集0() : cR.HB37集0G() : cR.HB37集1() : cR.HB37集2() : cR.HB37集3() : cR.HB37集4() : cR.HB37集5()
            cR.HB37集6() : cR.HB37集7()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB38集0() : cR.HB38集0G() : cR.HB38集1() : cR.HB38集2() : cR.HB38集3() : cR.HB38集4() : cR.HB38集5()
            cR.HB38集6() : cR.HB38集7() : cR.HB38集8()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HB39集0() : cR.HB39集0G() : cR.HB39集1() : cR.HB39集2() : cR.HB39集3()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H06公集0() : cR.H06公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H81公集0() : cR.H81公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H82公集0() : cR.H82公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H83公集0() : cR.H83公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H84公集0() : cR.H84公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H07B公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H10公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H11公集0() : cR.H11公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.H01公集2()
            ' H01公集1 runs only when cR.UpdFlg is False after H01公集2.
            If cR.UpdFlg = False Then cR.H01公集1()

            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HK31公集0() : cR.HK31公集2()
            ' As with step 18, HK31公集1 runs only when UpdFlg is False after HK31公集2.
            If cR.UpdFlg = False Then cR.HK31公集1()


            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            cR.HK31B公集0() : cR.HK31B公集1()

            ' Closed before the last step, which opens its own connection; DbOpen is cleared so
            ' Finally does not close it again.
            cR.Close()
            DbOpen = False
            N = N + 1
            cm2.TaskWrite("M," & N.ToString & "," & CNT.ToString, pPara(2))
            Prs_HSK集(pPara, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)
            Dim e_msg As String = "0,県集計処理,"
            e_msg = e_msg & "HMENU3.aspx"
            ' The completion record is written only after Prs_HSK集 returns, so a failure there
            ' leaves a 9 record instead.
            cm2.Taskwrite(e_msg, pPara(2))

        Catch ex As Exception
            Ok = "ng"
            ' Any exception ends the run with "9,message" and skips the remaining steps.
            cm2.Taskwrite("9," & ex.Message, pPara(2))

        Finally
            If DbOpen = True Then
                cR.Close()
            End If
        End Try
        Return Ok

    End Function
    ''' <summary>
    ''' For every insurer with the given prefecture code and HCD 0, this sets the 状況県F row of the
    ''' year with DIV 'H' to "aggregated, not completed". If no row exists, it inserts one.
    ''' Exceptions are passed on to Sum01, so it writes a failure record instead of its completion
    ''' record after a failure in this step.
    ''' </summary>
    Private Sub Prs_HSK集(ByVal pPara() As String, ByVal gTCD As Integer, ByVal gNENDO As Date)

        Dim Wrd As OdbcDataReader = Nothing
        Dim strSQL As String = ""
        Dim Wdb As New OdbcDbIf2
        Dim wDB_NAME As String = pPara(1)
        Dim UpdCount As Integer

        '保険者取得
        strSQL = ""
        strSQL += " SELECT * FROM 保険者マスタ"
        ' Selects the insurers of the given prefecture whose HCD is 0; no rows means nothing is
        ' written.
        strSQL += "  WHERE TCD=" & gTCD & " AND HCD=0"

        Try
            '接続
            Wdb.Connect(wDB_NAME)

            '保険者ループ
            Wrd = Wdb.ExecuteSql2(strSQL, -1)
            If Wrd.HasRows Then

                While Wrd.Read

                    strSQL = ""
                    strSQL += "UPDATE 状況県F"
                    strSQL += "   SET 保険者F = 1"
                    strSQL += "      ,ﾁｪｯｸ未F = 0"
                    strSQL += "      ,集計F   = 1"
                    strSQL += "      ,印刷F   = 1"
                    strSQL += "      ,ﾌﾛｯﾋﾟｨF = 1"
                    strSQL += "      ,完了F   = 0"
                    ' Dates and times are embedded as strings in the culture format of Date.Today
                    ' and ToLongTimeString, and the year is compared as the string form of gNENDO.
                    strSQL += "      ,ﾁｪｯｸ日付 = '" & Date.Today & "'"
                    strSQL += "      ,ﾁｪｯｸ時間 = '" & Date.Now.ToLongTimeString() & "'"
                    strSQL += "      ,印刷日付 = Null"
                    strSQL += "      ,印刷時間 = Null"
                    strSQL += " WHERE NENDO = '" & gNENDO & "'"
                    strSQL += "   AND TCD  = " & Wrd("TCD")
                    strSQL += "   AND HCD  = " & Wrd("HCD")
                    strSQL += "   AND DIV  = '" & "H" & "'"

                    'UPDATE発行 
                    UpdCount = Wdb.ExecuteSql5(strSQL, -1)

                    If UpdCount = 0 Then
                        ' The inserted row gets the same flags as the update plus ﾁｪｯｸF = 1, with
                        ' TUKI left Null.
                        strSQL = ""
                        strSQL += "INSERT INTO 状況県F"
                        strSQL += "  ("
                        strSQL += "   NENDO"
                        strSQL += "  ,TUKI"
                        strSQL += "  ,TCD"
                        strSQL += "  ,HCD"
                        strSQL += "  ,DIV"
                        strSQL += "  ,保険者F"
                        strSQL += "  ,ﾁｪｯｸF"
                        strSQL += "  ,ﾁｪｯｸ未F"
                        strSQL += "  ,集計F"
                        strSQL += "  ,印刷F"
                        strSQL += "  ,ﾌﾛｯﾋﾟｨF"
                        strSQL += "  ,完了F"
                        strSQL += "  ,ﾁｪｯｸ日付"
                        strSQL += "  ,ﾁｪｯｸ時間"
                        strSQL += "  ,印刷日付"
                        strSQL += "  ,印刷時間"
                        strSQL += ") Values  ("
                        strSQL += "'" & gNENDO & "'"
                        strSQL += "," & "Null"
                        strSQL += "," & Wrd("TCD")
                        strSQL += "," & Wrd("HCD")
                        strSQL += "," & "'" & "H" & "'"
                        strSQL += "," & 1
                        strSQL += "," & 1
                        strSQL += "," & 0
                        strSQL += "," & 1
                        strSQL += "," & 1
                        strSQL += "," & 1
                        strSQL += "," & 0
                        strSQL += "," & "'" & Date.Today & "'"
                        strSQL += "," & "'" & Date.Now.ToLongTimeString() & "'"
                        strSQL += "," & "Null"
                        strSQL += "," & "Null"
                        strSQL += ")"

                        'INSERT発行 
                        Dim InsCount As Integer = Wdb.ExecuteSql5(strSQL, -1)

                    End If
                End While
            End If

        Catch ex As Exception
            ' The error is registered as a client alert and then rethrown so Sum01 records the
            ' failure.
            JMsgBox2("Prs_HSK集", ex.Message)
            Throw
        Finally
            'データベースから切断
            Wdb.Disconnect()
            ' The reader is disposed after disconnecting, also when the query fails.
            If Wrd IsNot Nothing Then Wrd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Runs SELECT pData FROM pTable, with WHERE pCond when given, against the database named by
    ''' pPara(2). With pKbn 1 it returns True when any row exists; any other pKbn inverts this, so
    ''' pKbn 0 returns True on no rows.
    ''' </summary>
    Public Function Exist(ByVal pPara() As String, ByVal pKbn As Integer, ByVal pTable As String, ByVal pData As String, Optional pCond As String = "") As Boolean
        Dim ret As Boolean = False
        Dim wDB As New OdbcDbIf2
        Dim wRD As OdbcDataReader = Nothing
        Dim wDB_NAME As String = pPara(2)

        Dim strSQL As String = ""
        strSQL = "SELECT " & pData & " FROM " & pTable
        If pCond <> "" Then
            strSQL = strSQL & " WHERE " & pCond
        End If
        strSQL = strSQL & ";"

        Try
            wDB.Connect(wDB_NAME)
            wRD = wDB.ExecuteSql2(strSQL, -1)

            If wRD.HasRows Then
                If pKbn = 1 Then
                    ret = True
                Else
                    ret = False
                End If

            Else
                If pKbn = 1 Then
                    ret = False
                Else
                    ret = True
                End If
            End If
        Catch ex As Exception
            ' Failures are rethrown with "Exist " prefixed and the original kept as the inner
            ' exception.
            Throw New Exception("Exist " & ex.Message, ex)
        Finally
            wDB.Disconnect()
            If wRD IsNot Nothing Then wRD.Dispose()
        End Try
        Return ret
    End Function

    ' 印刷用ウィンドウオープン
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        Dim gKey As String

        ' A random key from 00000 to 99998 lets several windows open in one response, since a
        ' startup script whose type and key are already registered is skipped.
        gKey = "Key" & New System.Random().Next(99999).ToString("00000")                          ' キー編集

        ' pName is the URL and pTitle the window name, so opening with the same title reuses that
        ' window.
        ClientScript.RegisterStartupScript(Me.GetType(), gKey, "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub

    ' エラーメッセージ出力
    Private Sub JMsgBox2(ByVal pMsg1 As String, ByVal pMsg2 As String)
        Dim wMsg As String

        ' Backslashes are doubled and line breaks and both quote kinds removed so the text can sit
        ' inside the single-quoted JavaScript string below.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        wMsg = "alert('" & pMsg1 & "\n" & pMsg2 & "');window.close();"

        ' With the fixed key "Error", only the first message registered in a response is emitted;
        ' the alert is followed by closing the window.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Error", wMsg, True)

    End Sub
End Class
