''' <summary>
''' Runs a long change-application import as a background task while the page polls for its
''' progress. On the first timer tick the handler builds a per-user result file path and appends the
''' DSN and that path to the comma-separated query parameter P. It then starts Task_Run, which runs
''' Check_Main and, for the I1 command, 読込処理. The batch validates the extracted files, hands them to
''' FPDCLASShH30 methods inside a transaction, and updates status and change tables. It writes
''' progress lines and one final line to the result file, which later ticks read with cm2.TaskRead
''' before showing progress or redirecting.
''' </summary>
Public Class HK実行中
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' User id copied from the session parameter on every request; it prefixes the result file name
    ''' and goes into the log lines and the Log_Put2 entry.
    ''' </summary>
    Dim guserid As String
    ''' <summary>
    ''' Prefecture number; 読込処理 formats it as two digits, so 1 becomes "01", and compares it
    ''' numerically with characters 2–3 of each HNK0010 line.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' Year text used as NENDO throughout the batch. It must have at least four characters because
    ''' 読込処理 takes Substring(2, 2), and CDate must accept it. HSFD2 and HTFD2 compare it exactly
    ''' with a year followed by "/01/01".
    ''' </summary>
    Dim gﾈﾝﾄﾞ As String = ""
    Dim gdiv As Integer
    ''' <summary>
    ''' Menu page that Err_Rtn redirects to, with the message appended as the msg query value.
    ''' </summary>
    Dim gmenu As String
    Dim gikbn1, gikbn2, gikbn3 As Integer           '-- 業務(1=変更申請,2=総括表,3=内訳書)
    Dim gskbn1, gskbn2, gskbn3 As String            '-- ファイル種別
    Dim gchkkey As String
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon
    ''' <summary>
    ''' Its TaskWrite and TaskRead carry the progress and result lines between the background batch
    ''' and the timer ticks, through the same file path.
    ''' </summary>
    Dim cm2 As New ClsCommon2
    ''' <summary>
    ''' Session parameter block, filled in Page_Load; its fields are copied into the g-prefixed
    ''' fields so the rest of the page reads those instead.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = Nothing
    Dim pdfpath() As String
    Dim cnt As Integer = 0
    ''' <summary>
    ''' Holds the 変FMENU1R session object while 読込処理 runs; the extraction paths, the list of files
    ''' to delete and its count are read from it.
    ''' </summary>
    Dim ky As New cls共有
    ''' <summary>
    ''' Runs on the first request and again on every timer postback, because each request gets a new
    ''' page object; the fields are therefore refilled from the session before Timer1_Tick runs.
    ''' When Param is missing, the one-argument Redirect ends the response, so the copies below are
    ''' never made from an empty block.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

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

    End Sub

    ''' <summary>
    ''' Acts as both starter and poller. The interval doubles as a first-tick flag: at 1000 ms the
    ''' tick raises it to 10000 ms and launches the batch, and every later tick, seeing 10000, only
    ''' reads the result file. If the starting interval is not 1000, the start branch never runs and
    ''' the page only polls.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim ResultFile As String
        Dim result As String

        If Timer1.Interval = 1000 Then
            Timer1.Interval = 10000

            ' One result file per start: WorkPath, a backslash, the user id, then the time as
            ' yyyyMMddhhmmssfff and .tmp. The hh pattern is the 12-hour clock, and fff adds
            ' milliseconds so two starts by one user differ.
            ResultFile = System.Configuration.ConfigurationManager.AppSettings.Item("WorkPath") + "\" + guserid + System.DateTime.Now.ToString("yyyyMMddhhmmssfff") + ".tmp"

            ' Kept in the session because later ticks run on new page objects and read the path
            ' back from here.
            Session("ResultFile") = ResultFile

            ' DSN falls back to kokuho unless the session names another; it reaches the batch as
            ' element 5 of the split parameter array.
            Dim DSN As String = "kokuho"
            If Session("DSN") IsNot Nothing Then
                DSN = Session("DSN")
            End If
            ' P carries the command and its arguments as comma-separated text. 読込処理 reads elements
            ' 0, 1, 3 and 4 and expects DSN at 5 and the result path at 6, so P must hold exactly
            ' five fields. Example: P = "I1,1,x,1,13" splits into I1, 1, x, 1, 13, then DSN and
            ' the result path.
            Dim para As String = Me.Page.Request.QueryString.Get("P") ' P:ﾊﾟﾗﾒｰﾀｰ

            ' A missing or empty P counts as empty here. Err_Rtn logs it and redirects, which ends
            ' the response, so no task is started.
            If para = "" Then
                Err_Rtn("実行処理,変更申請実行処理エラー", "パラメータエラー")
            End If
            para = para + "," + DSN + "," + ResultFile

            Dim para1 As String() = para.Split(","c)

            ' Only the I1 command sets a starting progress text; the 270 matches the total used by
            ' every progress line the batch writes.
            If para1(0) = "I1" Then '読込
                lbMess2.Text = "処理状況：1 / 270"
            End If

            ' The task is not awaited, so this tick returns at once and the page keeps polling
            ' while the import runs on a pool thread. The same tick still falls through to the
            ' result check below.
            Dim newTask = System.Threading.Tasks.Task.Run(Sub()
                                                              Task_Run(para1)
                                                          End Sub)
        End If

        '処理終了チェック
        Dim FileName As String = Session("ResultFile")
        Dim rtn() As String
        ' An empty string from TaskRead is treated as "still running", and the page waits for the
        ' next tick.
        result = cm2.TaskRead(FileName)

        If result <> "" Then
            ' A finished run writes code,message,page, for example "0,message,HFDMENU1.aspx".
            ' Progress lines are M,current,total, for example "M,170,270".
            rtn = result.Split(","c)

            ' A line with fewer than three fields is handled as an error, with its second field as
            ' the log text. This is how the two-field session-error line from 読込処理 reaches
            ' Err_Rtn.
            If rtn.Length < 3 Then
                Err_Rtn("実行処理,変更申請実行処理エラー", rtn(1))

            End If
            ' Codes: 0 is success, 9 is failure and M is progress. Any other first field is
            ' ignored and polling simply continues.
            Select Case rtn(0)
                Case "0"    '正常終了
                    ' The final code and message go into 変FMENU1R so the page named in the third
                    ' field can show them; the object is written back into the session after the
                    ' change.
                    If Session("変FMENU1R") IsNot Nothing Then
                        Dim fm1r As New cls共有.tag_FMENU1R
                        fm1r = CType(Session("変FMENU1R"), cls共有.tag_FMENU1R)
                        fm1r.RET = rtn(0)
                        fm1r.MES = rtn(1)
                        Session("変FMENU1R") = fm1r

                    End If

                    ' The True argument ends this response here, so nothing after the Select runs
                    ' on this tick.
                    Response.Redirect(rtn(2), True)

                Case "9"    '異常終了
                    ' Logs the failure text from the result file, keeps the code and message in
                    ' the session and sends the user to the page in field 3.
                    cm.LogWrite("USERIP=" + Request.UserHostAddress + " BROWSER=" + Request.Browser.Browser + Request.Browser.Version + " USER=" + guserid + "  実行処理  変更申請実行処理エラー" & ":" & rtn(1))

                    If Session("変FMENU1R") IsNot Nothing Then
                        Dim fm1r As New cls共有.tag_FMENU1R
                        fm1r = CType(Session("変FMENU1R"), cls共有.tag_FMENU1R)
                        fm1r.RET = rtn(0)
                        fm1r.MES = rtn(1)
                        Session("変FMENU1R") = fm1r

                    End If

                    Response.Redirect(rtn(2), True)

                ' Val turns each count into a number, so "M,170,270" shows 処理状況：170 / 270, and a
                ' non-numeric field shows 0.
                Case "M"    '途中経過表示
                    lbMess2.Text = "処理状況：" + CStr(Val(rtn(1))) + " / " + CStr(Val(rtn(2)))

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Runs Check_Main on a second pool task and blocks until it finishes, so the task started by
    ''' Timer1_Tick lives for the whole batch. The returned text is not passed on; the outcome
    ''' reaches the page only through the result file.
    ''' </summary>
    Private Sub Task_Run(ByVal pPara() As String)
        Dim Rtn As String = ""

        'ここを実行して、終わってからタイマー処理へ
        System.Threading.Tasks.Task.Run(Sub()
                                            Rtn = Check_Main(pPara)
                                        End Sub).Wait()


    End Sub

    ''' <summary>
    ''' Logs the error only when pErr is given, then sends the user to the menu with pMsg in the
    ''' query string. The redirect ends the response, so callers never continue after it. In the
    ''' log, commas in pMsg become double spaces: "実行処理,変更申請実行処理エラー" with pErr "パラメータエラー" is logged
    ''' as "実行処理  変更申請実行処理エラー:パラメータエラー".
    ''' </summary>
    Private Sub Err_Rtn(ByVal pMsg As String, Optional ByVal pErr As String = "")

        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
        '＊　エラー時処理　　　　　　＊
        '＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊

        If pErr <> "" Then
            Dim USERIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BROWSER As String = Request.Browser.Browser + Request.Browser.Version
            Dim USER = guserid
            ' guserid is empty when the session parameter lacked it. The USERID session value is
            ' used instead, and if that is absent too, USER stays empty in the log.
            If USER = "" Then
                If Session("USERID") IsNot Nothing Then
                    USER = Session("USERID")
                End If
            End If

            cm.LogWrite("USERIP=" + USERIP + " BROWSER=" + BROWSER + " USER=" + USER + "  " + pMsg.Replace(",", "  ") & ":" & pErr)
        End If

        Response.Redirect(gmenu & "?msg=" & pMsg)


    End Sub
    ''' <summary>
    ''' Dispatches on the command in element 0; only I1 runs any work, and any other value does
    ''' nothing. The returned text is the preset default in every case, because 読込処理 reports through
    ''' the result file rather than through this value.
    ''' </summary>
    Private Function Check_Main(ByVal pPara() As String) As String

        Dim Rtn As String = "9,パラメーターエラー"

        Select Case pPara(0)
            Case "I1"   '読込処理
                '--- 読込処理
                If 読込処理(pPara) Then
                End If

        End Select

        Return Rtn

    End Function
    ''' <summary>
    ''' Runs the whole import for one uploaded batch and reports through the result file named in
    ''' pPara(6). It first checks the session object, then opens the connection and transaction and
    ''' validates HNK0010. Next it records file names, runs the loaders, marks insurers and builds
    ''' status rows, then commits. After the commit it builds the change tables, resets prefecture
    ''' status, deletes the files and logs. Once inside the Try, the Finally closes an opened
    ''' connection and writes the final line unless the Catch already did.
    ''' </summary>
    Private Function 読込処理(ByVal pPara() As String) As Boolean

        Dim FD As New FPDCLASShH30

        Dim ST As Boolean = False
        Dim BT As Boolean = False
        Dim sql As String = ""
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing

        Dim gPath As String = System.Configuration.ConfigurationManager.AppSettings.Item("UpPath")
        Dim NENDO As String = gﾈﾝﾄﾞ
        ' Two-digit prefecture code: 13 gives "13" and 1 gives "01". It is used in SQL text and
        ' compared numerically with each data line.
        Dim TCD As String = Val(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ).ToString("00")
        Dim HCD As String = Val(gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ).ToString("000")
        ' Archive folder; when PGDIV is 2, each listed file is copied here from UpPath before
        ' being deleted there.
        Dim fPath As String = System.Configuration.ConfigurationManager.AppSettings.Item("CompPath") '---保存先フォルダー

        Dim KillFile As String = ""
        ' Code page 932 is Shift_JIS; HNK0010 is decoded with it before the year and prefecture
        ' check.
        Dim sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding(932)
        Dim line As String = ""
        Dim line_Array() As String
        Dim Ccnt As Integer

        Dim pFile As String
        Dim Err_MSG As String
        Dim ErrCnt As Integer   '読込エラー数
        Dim PGDIV As String
        Dim pRET As String
        Dim ErrWritten As Boolean
        Dim pKbn As String
        Dim pTcd As String
        Dim pDSN As String

        Dim i As Integer
        Dim pPath As String
        Dim pFold1 As String
        Dim fl As String()
        Dim FLLEN As Integer


        ' Without the 変FMENU1R session object there are no paths or file list, so the batch stops
        ' before opening the database. The message goes to the last array element, which is the
        ' result path whatever P contained.
        If Session("変FMENU1R") Is Nothing Then
            cm2.TaskWrite("9,セッション異常", pPara(pPara.Length - 1))
            Return False
        End If

        'オブジェクトに情報を設定
        '********************************************
        ky.FMENU1R.Initialize()
        ' pPath and pFold1 give the extraction folder pPath\pFold1. KILLBUF lists the files
        ' deleted at the end, and IN_CNT is used as the last index into KILLBUF, so -1 means no
        ' files.
        ky.FMENU1R = CType(Session("変FMENU1R"), cls共有.tag_FMENU1R)

        pPath = ky.FMENU1R.pPath
        pFold1 = ky.FMENU1R.pFold1
        fl = ky.FMENU1R.KILLBUF
        FLLEN = ky.FMENU1R.IN_CNT


        ' Element 1 selects the cleanup: "2" archives from UpPath to CompPath, and anything else
        ' deletes from pPath.
        PGDIV = pPara(1)

        FD.gBack = True

        Err_MSG = ""
        pRET = "0"
        ErrCnt = 0
        ErrWritten = False

        ' Element 3 equal to "1" triggers the DHRK/DHRY calls, and element 4 is only passed to
        ' Log_Put2. Elements 5 and 6 are the DSN and result path appended by Timer1_Tick.
        pKbn = pPara(3)
        pTcd = pPara(4)
        pDSN = pPara(5)
        pFile = pPara(6)
        読込処理 = False

        ' Open and BeginTransaction run inside the Try, so an exception from either is reported
        ' through the Catch as a code 9 result line.
        Try
            FD.Open(pDSN)

            ' ST records that Open succeeded, so the Finally closes only a connection that was
            ' opened; BT records that a transaction was started.
            ST = True
            FD.dbj.BeginTransaction()
            BT = True

            '--データ読込処理 

            If FLLEN > -1 Then

                ' HNK0010 must exist in the extraction folder, or the batch is rejected as not
                ' being change-application data. Returning inside the Try still runs the Finally,
                ' which writes code 9 with this message.
                Dim fn As String = pPath + "\" + pFold1 + "\" + "HNK0010"
                If Not System.IO.File.Exists(fn) Then
                    ''---ファイルが存在しない
                    pRET = "9"
                    Err_MSG = "「変更申請」のデータではありません。確認して下さい。"
                    Return False
                End If

                ' The file is read whole and closed before parsing. Splitting on CRLF leaves an
                ' empty last element when the file ends with a line break, and the length test
                ' below skips it.
                Dim sr As New System.IO.StreamReader(pPath + "\" + pFold1 + "\" + "HNK0010", sjis)
                line = sr.ReadToEnd
                sr.Close()

                line_Array = Split(line, vbCrLf)

                '年度/都道府県チェック
                Dim DFFY As String = NENDO.Substring(2, 2)
                Dim ERFLG As Boolean = False
                For Ccnt = 0 To line_Array.Length - 1
                    If Not line_Array(Ccnt).Length < 7 Then
                        '年度
                        If line_Array(Ccnt).Substring(0, 2) <> DFFY Then
                            ERFLG = True
                        End If
                        '都道府県
                        If Val(line_Array(Ccnt).Substring(2, 2)) <> CDbl(TCD) Then
                            ERFLG = True
                        End If
                    End If
                Next

                If ERFLG Then
                    '読込みデータの「年度」又は「都道府県番号」が違います。確認して下さい。
                    Err_MSG = "読込みデータの「年度」又は「都道府県番号」が違います。確認して下さい。"
                    pRET = "9"
                    Return False
                End If

                ' Every file under the extraction folder, subfolders included, is recorded in
                ' FILENAME; the loaders then decide which files to read by looking names up in
                ' that table.
                Dim dirs As New System.IO.DirectoryInfo(pPath + "\" + pFold1)
                Dim fis As IEnumerable(Of System.IO.FileInfo)
                fis = dirs.EnumerateFiles("*.*", System.IO.SearchOption.AllDirectories)

                ' The table is emptied first so that only this batch's names are present when the
                ' loaders look them up.
                sql = "DELETE FROM FILENAME"
                FD.dbj.ExecuteSql5(sql)

                For Each fi As System.IO.FileInfo In fis
                    sql = ""
                    sql = sql & "INSERT INTO FILENAME"
                    sql = sql & "(ファイル名"
                    sql = sql & ",NENDO"
                    sql = sql & ",TCD" & ") VALUES("
                    ' Names are stored upper-case, with single quotes doubled so they fit inside
                    ' the SQL literal.
                    sql = sql & "'" & fi.Name.ToUpper.Replace("'", "''") & "'"
                    sql = sql & ",'" & NENDO & "'"
                    sql = sql & "," & TCD
                    sql = sql & ")"
                    FD.dbj.ExecuteSql5(sql)
                Next

                FD.WORK_SET("0")

                '---CSV読込
                cm2.TaskWrite("M,10,270", pFile)
                ' The shared forms are loaded for every batch. A False result from any of the three
                ' loaders is counted in ErrCnt, and only an exception stops the batch.
                If Not ワーク読込共通(FD, NENDO, pPath + "\" + pFold1, pFile) Then ErrCnt += 1
                ' ワーク読込市町村 runs if any line of this year has a three-digit code below 300 in
                ' characters 4–6. For example, "2113250…" gives 250. Exit For stops at the first
                ' match, so the loader is called at most once.
                For Ccnt = 0 To line_Array.Length - 1
                    If Not line_Array(Ccnt).Length < 7 Then
                        If line_Array(Ccnt).Substring(0, 2) = DFFY And Val(line_Array(Ccnt).Substring(4, 3)) < 300 Then
                            If Not ワーク読込市町村(FD, NENDO, pPath + "\" + pFold1, pFile) Then ErrCnt += 1
                            Exit For
                        End If
                    End If

                Next
                ' ワーク読込組合 runs if any line of this year has a code of 300 or more. A batch holding
                ' both kinds of line runs both loaders, in this order.
                For Ccnt = 0 To line_Array.Length - 1
                    If Not line_Array(Ccnt).Length < 7 Then
                        If line_Array(Ccnt).Substring(0, 2) = DFFY And Val(line_Array(Ccnt).Substring(4, 3)) > 299 Then
                            If Not ワーク読込組合(FD, NENDO, pPath + "\" + pFold1, pFile) Then ErrCnt += 1
                            Exit For
                        End If
                    End If
                Next

                '---ソート
                FD.SORT_TBL("HENYFDW2", "様式", "REC", "", "", "", "")

                ' Runs only when element 3 of P is "1", after all loaders and the sort and before
                ' the insurer master is marked.
                If pKbn = "1" Then     'Data入力時保険者ｸﾘｱ
                    FD.DHRK0304()
                    FD.DHRK0304B()
                    FD.DHRK0305()
                    FD.DHRK0305B()
                    FD.DHRY0100()       '人数
                    FD.DHRY05001()       '手数料及び振込手数料　印刷時間取得用 2011.09.06 追加
                    FD.DHRY05002()       '手数料及び振込手数料　印刷時間取得用 2011.09.06 追加
                    FD.DHRY05003()       '手数料及び振込手数料　印刷時間取得用 2011.09.06 追加
                    FD.DHRYFDW2()       '手数料及び振込手数料　印刷時間取得用 2011.09.06 追加
                End If

                ' Marks with SEL=1 each insurer in 保険者マスタ that appears in HENY01W1 for its
                ' prefecture. HSFD2, HTFD2, HAN作成 and HAN更新 later act only on rows with SEL=1.
                sql = ""
                sql = sql & "SELECT * FROM 保険者マスタ"
                sql = sql & " ORDER BY HCD"
                dr = FD.dbj.ExecuteSql2(sql)

                If dr.HasRows Then
                    Do While dr.Read()
                        ' The lookup uses padded codes, so TCD 1 with HCD 5 is searched as "005"
                        ' under the condition "TCD=01".
                        If FD.ワーク有(Val(dr("HCD")).ToString("000"), "HENY01W1", "HCD", "TCD=" & Val(dr("TCD")).ToString("00")) Then
                            sql = ""
                            sql = sql & "UPDATE 保険者マスタ"
                            sql = sql & "  SET SEL=1"
                            sql = sql & " WHERE TCD=" & dr("TCD")
                            sql = sql & "   AND HCD=" & dr("HCD")
                            FD.dbj.ExecuteSql5(sql)
                        End If
                    Loop
                End If
                dr.Dispose()

                FD.保険者マスタ_READ()       '保険者マスターへ読込
                cm2.TaskWrite("M,170,270", pFile)
                '---状況Ｆへのセット
                Call 読込(FD, NENDO, Integer.Parse(TCD).ToString("00"), pFile)

                '状況Ｆへのセット
                Call HSFD2(FD, NENDO)
                ' HSFD2 and HTFD2 both run before CommitTransaction, after 読込 has processed the
                ' loaded data.
                Call HTFD2(FD, NENDO)

                ' The commit comes before HAN作成, HAN更新, HSKCL and the file deletion. An exception
                ' in those later steps is still reported as code 9 even though this commit has
                ' already been made.
                If BT Then
                    BT = False
                    FD.dbj.CommitTransaction()
                End If

                '変更申請へ

                Call HAN作成(FD, CDate(NENDO), CInt(TCD), 0, 1, 1, 887)
                ' HAN作成 runs before HAN更新 because HAN更新 only updates rows that already exist in
                ' 変更有無表. With gSEL 1 and the range 1 to 887, both act on insurers marked SEL=1
                ' whose HCD lies in that range.
                Call HAN更新(FD, CDate(NENDO), CInt(TCD), 0, 1, 1, 887)

                ' Resets 状況県F for the HCD 0 row of this prefecture after the change tables are
                ' built.
                Call HSKCL(FD, CInt(Val(TCD)), CDate(NENDO))
                '--当該ファイル、解凍済、状況ﾌｫﾙﾀﾞを消去
                '---ファイルは各々消去　　20110823
                For i = 0 To FLLEN
                    ' fl must hold at least FLLEN + 1 names, because the loop runs from 0 to FLLEN
                    ' inclusive.
                    KillFile = fl(i)
                    If PGDIV = "2" Then
                        ' Copy overwrites an archive file of the same name, and only then is the
                        ' upload removed.
                        System.IO.File.Copy(gPath + "\" + KillFile, fPath + "\" + KillFile, True)
                        System.IO.File.Delete(gPath + "\" + KillFile)
                    Else
                        System.IO.File.Delete(pPath + "\" + KillFile)
                    End If
                Next
                ' Removes the extraction folder and everything in it once all its files have been
                ' read.
                System.IO.Directory.Delete(pPath + "\" + pFold1, True)

                ' The outcome text depends only on ErrCnt, and both PGDIV branches pass Log_Put2
                ' the same arguments. Loaders that returned False still leave pRET at "0", so the
                ' page gets code 0 together with a warning message.
                If ErrCnt > 0 Then
                    Err_MSG = "読込に失敗した報告データがあります。" + vbCrLf + "「変更申請」データ入力処理が完了しました。"
                    If PGDIV = "1" Then
                        cm.Log_Put2(FD.dbj, guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, pTcd, "変更申請", "データ入力処理（エラー有）", "")

                    Else
                        cm.Log_Put2(FD.dbj, guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, pTcd, "変更申請", "データ入力処理（エラー有）", "")

                    End If
                Else
                    If PGDIV = "1" Then
                        cm.Log_Put2(FD.dbj, guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, pTcd, "変更申請", "データ入力処理（正常終了）", "")
                    Else
                        cm.Log_Put2(FD.dbj, guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, pTcd, "変更申請", "データ入力処理（正常終了）", "")
                    End If
                    Err_MSG = "「変更申請」データ入力処理が完了しました。"
                End If

            Else
                ' Reached when IN_CNT is below 0. ErrCnt is only raised in the other branch, so
                ' this path ends with 処理を中断しました and code 9.
                If ErrCnt > 0 Then
                    Err_MSG = "読込に失敗しました。"
                    pRET = "9"
                    Return False
                End If

                Err_MSG = "処理を中断しました。"
                pRET = "9"
            End If
            ' Written only when the Try finishes without a Return or an exception; the final line
            ' then follows in the Finally.
            cm2.TaskWrite("M,270,270", pFile)

        Catch ex As Exception
            ' On an exception the message goes out with code 9 and the menu page. ErrWritten is set so the
            ' Finally does not write a second result line after this one.
            cm2.TaskWrite("9," & ex.Message & ",HFDMENU1.aspx", pFile)
            ErrWritten = True
            Exit Try
        Finally
            If ST Then
                FD.Close()
            End If

            '***20140115
            If ErrWritten = False Then
                ' The final line always names HFDMENU1.aspx as its page, which Timer1_Tick then
                ' redirects to. A clean run writes "0,「変更申請」データ入力処理が完了しました。,HFDMENU1.aspx".
                Dim msg As String = ""
                If pRET = "0" Then
                    msg = "0," & Err_MSG & ",HFDMENU1.aspx"
                Else
                    msg = pRET & "," & Err_MSG & ",HFDMENU1.aspx"
                End If
                cm2.TaskWrite(msg, pFile)
            End If
            '***********************************************************
        End Try

    End Function

    ''' <summary>
    ''' Reads the files that any batch may contain. Each block runs only when its name is in
    ''' FILENAME, passes the full path under gPATH to one or more FD methods, and then calls DHI様式
    ''' with a 様式 code such as Y0801F. A False from any call clears R, but the remaining files are
    ''' still read, so the result says whether every present file was handled. Exceptions are
    ''' re-thrown with the method name in front.
    ''' </summary>
    Private Function ワーク読込共通(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal gPATH As String, ByVal pFile As String) As Boolean

        Dim R As Boolean = True
        ワーク読込共通 = False
        Try
            '========================================================================================
            '---様式Y0801
            '========================================================================================
            If FD.ワーク有("HNK0814", "FILENAME", "ファイル名", "") Then
                '---ｸﾘｱ
                If Not FD.DHIY081F01(gPATH + "\" + "HNK0814") Then : R = False : End If '---都道府県事業運営補助金
                If Not FD.DHIY081F02(gPATH + "\" + "HNK0814") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY081F03(gPATH + "\" + "HNK0814") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY081F04(gPATH + "\" + "HNK0814") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY08F15(gPATH + "\" + "HNK0814", "13") Then : R = False : End If '---計

                '---様式
                FD.DHI様式("Y0801F")
            End If

            '---別紙
            If FD.ワーク有("HNK0815", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY081F01(gPATH + "\" + "HNK0815") Then : R = False : End If '---
                If Not FD.DHIY081F02(gPATH + "\" + "HNK0815") Then : R = False : End If '---
                If Not FD.DHIY081F03(gPATH + "\" + "HNK0815") Then : R = False : End If '---
                If Not FD.DHIY081F04(gPATH + "\" + "HNK0815") Then : R = False : End If '---

                FD.DHI様式("Y0801FZ")
            End If
            ' Progress steps 20 to 50 are written inside this method; the caller wrote 10 just
            ' before calling it.
            cm2.TaskWrite("M,20,270", pFile)

            '---様式
            If FD.ワーク有("HNK0810", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0810") Then : R = False : End If '---市町村

                FD.DHI様式("Y0801")
            End If

            '========================================================================================
            '---様式Y0802
            '========================================================================================
            If FD.ワーク有("HNK0824", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY082F01(gPATH + "\" + "HNK0824") Then : R = False : End If '---都道府県事業運営補助金
                If Not FD.DHIY082F02(gPATH + "\" + "HNK0824") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY082F03(gPATH + "\" + "HNK0824") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY082F04(gPATH + "\" + "HNK0824") Then : R = False : End If '---都道府県事業化分

                FD.DHI様式("Y0802F")
            End If

            '---別紙
            If FD.ワーク有("HNK0825", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY082F01(gPATH + "\" + "HNK0825") Then : R = False : End If '---
                If Not FD.DHIY082F02(gPATH + "\" + "HNK0825") Then : R = False : End If '---
                If Not FD.DHIY082F03(gPATH + "\" + "HNK0825") Then : R = False : End If '---
                If Not FD.DHIY082F04(gPATH + "\" + "HNK0825") Then : R = False : End If '---
                If Not FD.DHIY08F15(gPATH + "\" + "HNK0825", "13") Then : R = False : End If '---計

                FD.DHI様式("Y0802FZ")
            End If
            cm2.TaskWrite("M,30,270", pFile)

            '---市町村
            If FD.ワーク有("HNK0820", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0820") Then : R = False : End If

                FD.DHI様式("Y0802")
            End If

            '========================================================================================
            '---様式Y0803
            '========================================================================================
            If FD.ワーク有("HNK0834", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY08F11(gPATH + "\" + "HNK0834") Then : R = False : End If '---
                If Not FD.DHIY08F12(gPATH + "\" + "HNK0834") Then : R = False : End If '---
                If Not FD.DHIY08F13(gPATH + "\" + "HNK0834") Then : R = False : End If '---
                If Not FD.DHIY08F14(gPATH + "\" + "HNK0834") Then : R = False : End If '---
                If Not FD.DHIY08F15(gPATH + "\" + "HNK0834", "09") Then : R = False : End If '---計

                FD.DHI様式("Y0803F")
            End If

            '---市町村
            If FD.ワーク有("HNK0830", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0830") Then : R = False : End If

                FD.DHI様式("Y0803")
            End If
            cm2.TaskWrite("M,40,270", pFile)

            '========================================================================================
            '---様式Y0804
            '========================================================================================
            If FD.ワーク有("HNK0844", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY08F11(gPATH + "\" + "HNK0844") Then : R = False : End If '---
                If Not FD.DHIY08F12(gPATH + "\" + "HNK0844") Then : R = False : End If '---
                If Not FD.DHIY08F13(gPATH + "\" + "HNK0844") Then : R = False : End If '---
                If Not FD.DHIY08F14(gPATH + "\" + "HNK0844") Then : R = False : End If '---
                If Not FD.DHIY08F15(gPATH + "\" + "HNK0844", "09") Then : R = False : End If '---計

                FD.DHI様式("Y0804F")
            End If

            '---都道府県
            If FD.ワーク有("HNK0840", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0840") Then : R = False : End If

                FD.DHI様式("Y0804")
            End If

            '========================================================================================
            'トレイラー
            '========================================================================================
            '---都道府県
            If FD.ワーク有("HNK0010", "FILENAME", "ファイル名", "") Then
                ' 読込処理 has already confirmed that HNK0010 exists and recorded every folder name in
                ' FILENAME before this point.
                If Not FD.DHIY0101(gPATH + "\" + "HNK0010") Then : R = False : End If
            End If
            cm2.TaskWrite("M,50,270", pFile)

            ワーク読込共通 = R

            Exit Try

        Catch ex As Exception
            ' The original exception is kept as InnerException, and the prefix names this loader
            ' in the message that 読込処理 sends to the page with code 9.
            Throw New Exception("ワーク読込共通 " & ex.Message, ex)

        Finally
        End Try

    End Function

    ''' <summary>
    ''' Reads the files that go with data lines whose code is below 300, using the same lookup, read
    ''' and DHI様式 pattern as ワーク読込共通. R starts True, and only a call returning False clears it;
    ''' progress 60 and 70 are written here.
    ''' </summary>
    Private Function ワーク読込市町村(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal gPATH As String, ByVal pFile As String) As Boolean

        Dim R As Boolean = True

        Try

            '========================================================================================
            '---様式Y06       療養給付費等負担金計算書 （保険者→（都道府県→国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK0060", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0601(gPATH + "\" + "HNK0060") Then : R = False : End If
                FD.DHI様式("Y06")
            End If

            '========================================================================================
            '---様式Y07
            '========================================================================================
            If FD.ワーク有("HNK070A", "FILENAME", "ファイル名", "") Or FD.ワーク有("HNK070a", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07A01(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A02(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A03(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A04(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A05(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A06(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A07(gPATH + "\" + "HNK070A") Then : R = False : End If
                If Not FD.DHIY07A08(gPATH + "\" + "HNK070A") Then : R = False : End If

                FD.DHI様式("Y07")
            End If
            cm2.TaskWrite("M,60,270", pFile)

            '========================================================================================
            '---様式Y07Z      一般及び退職被保険者に係る保険給付費支払額・前期高齢者に係る納付金額 （保険者→（都道府県→国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK071A", "FILENAME", "ファイル名", "") Or FD.ワーク有("HNK071a", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07AZ01(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV
                If Not FD.DHIY07AZ02(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV
                If Not FD.DHIY07AZ03(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV
                If Not FD.DHIY07AZ04(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV
                If Not FD.DHIY07AZ05(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV
                If Not FD.DHIY07AZ06(gPATH + "\" + "HNK071A") Then : R = False : End If '---CSV

                FD.DHI様式("Y07Z")
            End If

            '========================================================================================
            '---様式Y07B      一般及び退職被保険者に係る医療費給付費・前期高齢者交付金額 （（国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK070B", "FILENAME", "ファイル名", "") Or FD.ワーク有("HNK070b", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0701B(gPATH + "\" + "HNK070B") Then : R = False : End If '---CSV

                FD.DHI様式("Y07B")
            End If

            '========================================================================================
            '---様式Y10       特定健診・特定保健指導に係る負担金内訳 （保険者→（都道府県→国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK0100", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY10(gPATH + "\" + "HNK0100") Then : R = False : End If '---CSV

                FD.DHI様式("Y10")
            End If

            '========================================================================================
            '---様式Y11       療養給付費負担金交付額 （（国保中央会→）都道府県→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0110", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY1101(gPATH + "\" + "HNK0110") Then : R = False : End If '---CSV

                FD.DHI様式("Y11")
            End If

            cm2.TaskWrite("M,70,270", pFile)

            ワーク読込市町村 = R

            Exit Try

        Catch ex As Exception
            Throw New Exception("ワーク読込市町村 " & ex.Message, ex)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Reads the files that go with data lines whose code is 300 or more, using the same lookup,
    ''' read and DHI様式 pattern, and writes progress 80 to 160. Some FD methods serve several files:
    ''' DHIY089 reads HNK0910 to HNK0940, and DHIY07101 to DHIY07104 read both HNK0710 and HNK0720.
    ''' Each file is followed by its own DHI様式 code.
    ''' </summary>
    Private Function ワーク読込組合(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal gPATH As String, ByVal pFile As String) As Boolean

        Dim R As Boolean = True

        Try
            '========================================================================================
            '---様式Y02       後期高齢者交付金（広域分，出産育児一時金を除く）　納付金算定結果 （（国）→国保中央会→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0020", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0201(gPATH + "\" + "HNK0020") Then : R = False : End If '---様式Y02 
                FD.DHI様式("Y02")
            End If

            '========================================================================================
            '---様式Y04       特定健診・特定保健指導に係る 国庫負担金及び国の非保険者分に係る交付金 （（国→）国保中央会→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0040", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0401(gPATH + "\" + "HNK0040") Then : R = False : End If '---様式Y04
                FD.DHI様式("Y04")

            End If

            '========================================================================================
            '---様式Y05       療養給付費負担金交付額 （（国保中央会→）都道府県→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0050", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0501(gPATH + "\" + "HNK0050") Then : R = False : End If '---様式Y05
                If Not FD.DHIY0502(gPATH + "\" + "HNK0050") Then : R = False : End If '---様式Y05入力者
                If Not FD.DHIY0503(gPATH + "\" + "HNK0050") Then : R = False : End If '---様式Y05被用者分

            End If

            '========================================================================================
            '---様式Y06       療養給付費等負担金計算書 （保険者→（都道府県→国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK0061", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0611(gPATH + "\" + "HNK0061") Then : R = False : End If
                FD.DHI様式("Y0601")
            End If

            If FD.ワーク有("HNK0062", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0621(gPATH + "\" + "HNK0062") Then : R = False : End If
                FD.DHI様式("Y0602")
            End If
            cm2.TaskWrite("M,80,270", pFile)

            '========================================================================================
            '---様式Y09
            '========================================================================================
            If FD.ワーク有("HNK0914", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY091F01(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業運営補助金
                If Not FD.DHIY091F02(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY091F03(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY091F04(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY091F05(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY091F06(gPATH + "\" + "HNK0914") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY09F15(gPATH + "\" + "HNK0914", "09") Then : R = False : End If '---計

                FD.DHI様式("Y0901F")
            End If

            '---市町村
            If FD.ワーク有("HNK0910", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0910") Then : R = False : End If

                FD.DHI様式("Y0901")
            End If
            cm2.TaskWrite("M,90,270", pFile)

            '========================================================================================
            '---様式Y09-02
            '========================================================================================
            If FD.ワーク有("HNK0924", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY092F01(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業運営補助金
                If Not FD.DHIY092F02(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY092F03(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY092F04(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY092F05(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業化分
                If Not FD.DHIY092F06(gPATH + "\" + "HNK0924") Then : R = False : End If '---都道府県事業化分

                FD.DHI様式("Y0902F")
            End If

            If FD.ワーク有("HNK0925", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY092F01(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY092F02(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY092F03(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY092F04(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY092F05(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY092F06(gPATH + "\" + "HNK0925") Then : R = False : End If '---
                If Not FD.DHIY09F15(gPATH + "\" + "HNK0925", "09") Then : R = False : End If '---計

                FD.DHI様式("Y0902FZ")
            End If
            cm2.TaskWrite("M,100,270", pFile)

            '---市町村
            If FD.ワーク有("HNK0920", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0920") Then : R = False : End If

                FD.DHI様式("Y0902")
            End If

            '========================================================================================
            '---様式Y09-03
            '========================================================================================
            If FD.ワーク有("HNK0934", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY09F11(gPATH + "\" + "HNK0934") Then : R = False : End If '---
                If Not FD.DHIY09F12(gPATH + "\" + "HNK0934") Then : R = False : End If '---
                If Not FD.DHIY09F13(gPATH + "\" + "HNK0934") Then : R = False : End If '---
                If Not FD.DHIY09F15(gPATH + "\" + "HNK0934", "07") Then : R = False : End If '---計

                FD.DHI様式("Y0903F")
            End If

            '---市町村
            If FD.ワーク有("HNK0930", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0930") Then : R = False : End If

                FD.DHI様式("Y0903")
            End If
            cm2.TaskWrite("M,110,270", pFile)

            '========================================================================================
            '---様式Y09-04
            '========================================================================================
            If FD.ワーク有("HNK0944", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY09F11(gPATH + "\" + "HNK0944") Then : R = False : End If '---
                If Not FD.DHIY09F12(gPATH + "\" + "HNK0944") Then : R = False : End If '---
                If Not FD.DHIY09F13(gPATH + "\" + "HNK0944") Then : R = False : End If '---
                If Not FD.DHIY09F15(gPATH + "\" + "HNK0944", "07") Then : R = False : End If '---計

                FD.DHI様式("Y0904F")
            End If

            '---都道府県
            If FD.ワーク有("HNK0940", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY089(gPATH + "\" + "HNK0940") Then : R = False : End If

                FD.DHI様式("Y0904")
            End If

            '========================================================================================
            '---様式Y07-01
            '========================================================================================
            If FD.ワーク有("HNK0710", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07101(gPATH + "\" + "HNK0710") Then : R = False : End If '
                If Not FD.DHIY07102(gPATH + "\" + "HNK0710") Then : R = False : End If '
                If Not FD.DHIY07103(gPATH + "\" + "HNK0710") Then : R = False : End If '
                If Not FD.DHIY07104(gPATH + "\" + "HNK0710") Then : R = False : End If '

                FD.DHI様式("Y0701")
            End If
            cm2.TaskWrite("M,120,270", pFile)

            If FD.ワーク有("HNK0711", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY071Z01(gPATH + "\" + "HNK0711") Then : R = False : End If '

                FD.DHI様式("Y0701Z")
            End If

            '========================================================================================
            '---様式Y07-02
            '========================================================================================
            If FD.ワーク有("HNK0720", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07101(gPATH + "\" + "HNK0720") Then : R = False : End If '
                If Not FD.DHIY07102(gPATH + "\" + "HNK0720") Then : R = False : End If '
                If Not FD.DHIY07103(gPATH + "\" + "HNK0720") Then : R = False : End If '
                If Not FD.DHIY07104(gPATH + "\" + "HNK0720") Then : R = False : End If '

                FD.DHI様式("Y0702")
            End If

            If FD.ワーク有("HNK0721", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY071Z01(gPATH + "\" + "HNK0721") Then : R = False : End If '

                FD.DHI様式("Y0702Z")
            End If
            cm2.TaskWrite("M,130,270", pFile)

            '========================================================================================
            '---様式Y07-03
            '========================================================================================
            If FD.ワーク有("HNK0730", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07301(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07302(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07303(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07304(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07305(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07306(gPATH + "\" + "HNK0730") Then : R = False : End If '
                If Not FD.DHIY07307(gPATH + "\" + "HNK0730") Then : R = False : End If '

                FD.DHI様式("Y0703")
            End If

            If FD.ワーク有("HNK0731", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY073Z01(gPATH + "\" + "HNK0731") Then : R = False : End If '
                If Not FD.DHIY073Z02(gPATH + "\" + "HNK0731") Then : R = False : End If '

                FD.DHI様式("Y0703Z")
            End If
            cm2.TaskWrite("M,140,270", pFile)

            '========================================================================================
            '---様式Y07_04
            '========================================================================================
            '---市町村
            If FD.ワーク有("HNK0740", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY07401(gPATH + "\" + "HNK0740") Then : R = False : End If

                FD.DHI様式("Y0704")
            End If

            '========================================================================================
            '-----様式Y10        特定健診・特定保健指導に係る負担金内訳 （保険者→（都道府県→国保中央会→）国））
            '========================================================================================
            If FD.ワーク有("HNK0101", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY10(gPATH + "\" + "HNK0101") Then : R = False : End If '
                FD.DHI様式("Y1001")
            End If

            '---補正後
            If FD.ワーク有("HNK0102", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY10(gPATH + "\" + "HNK0102") Then : R = False : End If '
                FD.DHI様式("Y1002")
            End If

            '========================================================================================
            '---様式Y12       療養給付費負担金交付額 （（国保中央会→）都道府県→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0120", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY1201(gPATH + "\" + "HNK0120") Then : R = False : End If '---CSV
                FD.DHI様式("Y12")
            End If

            '========================================================================================
            '---様式Y01-02            療養給付費負担金内訳書 （（国保中央会→）都道府県→保険者）
            '========================================================================================
            If FD.ワーク有("HNK0012", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIY0121(gPATH + "\" + "HNK0012") Then : R = False : End If '---CSV
                FD.DHI様式("Y0102")
            End If
            cm2.TaskWrite("M,150,270", pFile)

            '========================================================================================
            '---様式K03
            '========================================================================================
            If FD.ワーク有("HNK0000", "FILENAME", "ファイル名", "") Then
                ' The K03 files are read without a DHI様式 call after them.
                If Not FD.DHIK0341(gPATH + "\" + "HNK0000") Then : R = False : End If '---CSV
            End If

            If FD.ワーク有("HNK0990", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIK034B1(gPATH + "\" + "HNK0990") Then : R = False : End If '---CSV
            End If

            If FD.ワーク有("HNK0002", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIK0351(gPATH + "\" + "HNK0002") Then : R = False : End If '---CSV
                If Not FD.DHIK0352(gPATH + "\" + "HNK0002") Then : R = False : End If '---CSV
            End If

            If FD.ワーク有("HNK0992", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIK035B1(gPATH + "\" + "HNK0992") Then : R = False : End If '---CSV
            End If

            '========================================================================================
            '---様式B02
            '========================================================================================
            If FD.ワーク有("HNK2000", "FILENAME", "ファイル名", "") Then
                ' DHIYB02 reads HNK2000 and HNK2201 to HNK2203 alike; only the code passed to
                ' DHI様式 afterwards differs.
                If Not FD.DHIYB02(gPATH + "\" + "HNK2000") Then : R = False : End If
                FD.DHI様式("B02")
            End If

            If FD.ワーク有("HNK2201", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIYB02(gPATH + "\" + "HNK2201") Then : R = False : End If
                FD.DHI様式("B02021")
            End If

            If FD.ワーク有("HNK2202", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIYB02(gPATH + "\" + "HNK2202") Then : R = False : End If
                FD.DHI様式("B02022")
            End If

            If FD.ワーク有("HNK2203", "FILENAME", "ファイル名", "") Then
                If Not FD.DHIYB02(gPATH + "\" + "HNK2203") Then : R = False : End If
                FD.DHI様式("B02023")
            End If
            cm2.TaskWrite("M,160,270", pFile)

            ワーク読込組合 = R

            Exit Try

        Catch ex As Exception
            Throw New Exception("ワーク読込組合 " & ex.Message, ex)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Runs a fixed sequence of FD methods after the loaders and the insurer marking, passing NENDO
    ''' twice and the two-digit prefecture code to each. R is never cleared, so the method returns
    ''' True unless a call throws, and the exception is then re-thrown with the 読込 prefix. Progress
    ''' 180 to 260 is written between groups.
    ''' </summary>
    Private Function 読込(ByVal FD As FPDCLASShH30, ByVal NENDO As String, ByVal gTCD As String, ByVal pFile As String) As Boolean

        Dim R As Boolean = True

        Try
            '--- 状況Ｆ更新
            '           NENDO = 年度           , TUKI = 月分           , TCD = 都道府県
            '           HCD   = 保険者コード   , DIV  = 請求区分(H/K) 
            '           O1WR  = OCR取り込み予定書, W1WR  = 総括表          , W2WR   = 内訳書
            '           T1WR  = 特定内訳書     , O2WR  = 総括表＆内訳書   , UPDMEM = 更新者
            '           Y01WR = 様式1          , Y02WR = 様式2            , Y03WR  = 様式3          , Y02BWR = 様式2別紙 

            '-------------------------------------------------
            FD.DHIY0202(NENDO, NENDO, gTCD)    '総括表      '--- 状況Ｆ更新 Y02      
            FD.DHIY0402(NENDO, NENDO, gTCD)    '様式Y04                               
            FD.DHIY0504(NENDO, NENDO, gTCD)    '様式ハ案分分    
            FD.DHIY0602(NENDO, NENDO, gTCD)    '様式Y06                               
            FD.DHIY0612(NENDO, NENDO, gTCD)    '様式Y06別紙
            FD.DHIY0622(NENDO, NENDO, gTCD)    '様式Y06-2                               
            FD.DHIY081F11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081F12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081F13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081F14(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081F15(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            cm2.TaskWrite("M,180,270", pFile)
            FD.DHIY081FZ11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081FZ12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081FZ13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081FZ14(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY081FZ15(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            ' Within each 様式 group, the numbered sub-step calls come before the group's summary
            ' call; here DHIY081F11 to DHIY081FZ15 precede DHIY0801, and the same placement
            ' repeats below.
            FD.DHIY0801(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY082F11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082F12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082F13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082F14(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082F15(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            cm2.TaskWrite("M,190,270", pFile)

            FD.DHIY082FZ11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082FZ12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082FZ13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082FZ14(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY082FZ15(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY0802(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY083F11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY083F12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY083F13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY0803(NENDO, NENDO, gTCD)     '様式Y08
            cm2.TaskWrite("M,200,270", pFile)

            FD.DHIY084F11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY084F12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY084F13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY0804(NENDO, NENDO, gTCD)    '様式Y08-04           ﾌﾛｯﾋﾟｨF

            '********** Y09不足 20110526 ************************
            FD.DHIY091F11(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY091F12(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY091F13(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY091F14(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY091F15(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY0901(NENDO, NENDO, gTCD)     '様式Y09-01

            cm2.TaskWrite("M,210,270", pFile)
            FD.DHIY092F11(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092F12(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092F13(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092F14(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092F15(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092FZ11(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092FZ12(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092FZ13(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092FZ14(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY092FZ15(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY0902(NENDO, NENDO, gTCD)     '様式Y09-02

            cm2.TaskWrite("M,220,270", pFile)
            FD.DHIY093F11(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY093F12(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY093F13(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY0903(NENDO, NENDO, gTCD)     '様式Y09-02
            FD.DHIY094F11(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY094F12(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY094F13(NENDO, NENDO, gTCD)     '様式Y091
            FD.DHIY0904(NENDO, NENDO, gTCD)     '様式Y09-02

            cm2.TaskWrite("M,230,270", pFile)
            FD.DHIY07A11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY07A12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY07A13(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY07AZ11(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY07AZ12(NENDO, NENDO, gTCD)  '様式Y08集計後都道府県事業化 
            FD.DHIY07111(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY07112(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY071Z11(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY07211(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY07212(NENDO, NENDO, gTCD)     '様式Y08

            cm2.TaskWrite("M,240,270", pFile)
            FD.DHIY072Z11(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY07311(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY07312(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY073Z11(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY10001(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY10011(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY10021(NENDO, NENDO, gTCD)     '様式Y08
            FD.DHIY1102(NENDO, NENDO, gTCD)    '様式Y05                             '---却下F
            FD.DHIY1202(NENDO, NENDO, gTCD)    '様式Y12                             '---却下F
            FD.DHIY0102(NENDO, NENDO, gTCD)   'Y0102
            FD.DHIY0122(NENDO, NENDO, gTCD)   'Y0102

            cm2.TaskWrite("M,250,270", pFile)

            FD.DHIK0342(NENDO, NENDO, gTCD)
            FD.DHIK034B2(NENDO, NENDO, gTCD)
            FD.DHIK0353(NENDO, NENDO, gTCD)
            FD.DHIK035B2(NENDO, NENDO, gTCD)

            FD.DHIYB02001(NENDO, NENDO, gTCD)
            FD.DHIYB02021(NENDO, NENDO, gTCD)
            FD.DHIYB02022(NENDO, NENDO, gTCD)
            FD.DHIYB02023(NENDO, NENDO, gTCD)
            FD.DHIYB02024(NENDO, NENDO, gTCD)
            FD.DHIYB02025(NENDO, NENDO, gTCD)

            cm2.TaskWrite("M,260,270", pFile)

            読込 = R

            Exit Try
        Catch ex As Exception
            Throw New Exception("読込 " & ex.Message, ex)
        Finally
        End Try
    End Function
    ''' <summary>
    ''' Marks 状況F rows of kind H as checked, printed and complete for the HENY01W1 entries of this
    ''' year whose insurer is marked SEL=1. Array row 0 holds a two-digit year, row 1 the prefecture
    ''' and row 2 the insurer, and each column is one entry. The row is updated first and inserted
    ''' only when the update touches none, so a missing row is created with the same values.
    ''' </summary>
    Private Function HSFD2(ByVal FD As FPDCLASShH30, ByVal NENDO As String) As Boolean
        HSFD2 = False

        Try
            ' With no entries there is nothing to mark, which counts as success.
            If FD.HENY01W1 Is Nothing Then
                HSFD2 = True
                Exit Try
            End If

            Dim Ccnt As Integer
            Dim SimeYymm As String

            For Ccnt = 0 To FD.HENY01W1.GetLength(1) - 1
                ' The two-digit year is added to 2000 and "/01/01" is appended, so 21 gives 2021
                ' followed by /01/01. Only entries whose text equals NENDO exactly go on.
                SimeYymm = (Val(FD.HENY01W1(0, Ccnt)) + 2000).ToString & "/01/01"

                ' After the year test, an entry is used only when its insurer is one that 読込処理
                ' marked SEL=1 in 保険者マスタ.
                If SimeYymm = NENDO Then
                    '---ワークへ追加　（人数等については取引分類コードより無条件で取込む）
                    If FD.ワーク有(FD.HENY01W1(2, Ccnt), "保険者マスタ", "HCD", "SEL=1") Then
                        Dim sql As String
                        sql = ""
                        sql = sql & "UPDATE 状況F "
                        sql = sql & " SET 前処理F = 1"
                        sql = sql & ",画面F = 1"
                        sql = sql & ",更新F = 1"
                        sql = sql & ",ﾁｪｯｸF = 1"
                        sql = sql & ",ﾁｪｯｸ未F = 0"
                        sql = sql & ",印刷F = 1"
                        sql = sql & ",集計F = 0"
                        sql = sql & ",ﾌﾛｯﾋﾟｨF = 1"
                        sql = sql & ",完了F = 1"
                        ' Check and print dates are stored as text from the server clock, in
                        ' yyyy/MM/dd and 24-hour HH:mm:ss form.
                        sql = sql & ",ﾁｪｯｸ日付 = '" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                        sql = sql & ",ﾁｪｯｸ時間 = '" & DateTime.Now.ToString("HH:mm:ss") & "'"
                        sql = sql & ",印刷日付 = '" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                        sql = sql & ",印刷時間 = '" & DateTime.Now.ToString("HH:mm:ss") & "'"
                        sql = sql & "WHERE NENDO = '" & SimeYymm & "'"
                        sql = sql & "  AND TCD   = " & Val(FD.HENY01W1(1, Ccnt))
                        sql = sql & "  AND HCD   = " & Val(FD.HENY01W1(2, Ccnt))
                        sql = sql & "  AND DIV   = 'H'"

                        Dim n As Integer

                        n = FD.dbj.ExecuteSql5(sql)
                        ' The ExecuteSql5 result is used as the updated-row count; zero or less
                        ' triggers the insert.
                        If n <= 0 Then
                            sql = ""
                            sql = sql & "INSERT INTO 状況F"
                            sql = sql & "  ("
                            sql = sql & "NENDO"
                            sql = sql & ",TUKI"
                            sql = sql & ",TCD"
                            sql = sql & ",HCD"
                            sql = sql & ",DIV"
                            sql = sql & ",前処理F"
                            sql = sql & ",画面F"
                            sql = sql & ",更新F"
                            sql = sql & ",ﾁｪｯｸF"
                            sql = sql & ",ﾁｪｯｸ未F"
                            sql = sql & ",印刷F"
                            sql = sql & ",集計F"
                            sql = sql & ",ﾌﾛｯﾋﾟｨF"
                            sql = sql & ",完了F"
                            sql = sql & ",ﾁｪｯｸ日付"
                            sql = sql & ",ﾁｪｯｸ時間"
                            sql = sql & ",印刷日付"
                            sql = sql & ",印刷時間"
                            sql = sql & ") Values  ("
                            sql = sql & "'" & SimeYymm & "'"
                            ' TUKI stays NULL; the flag values that follow match the update above,
                            ' in the same column order.
                            sql = sql & ",NULL"
                            sql = sql & "," & Val(FD.HENY01W1(1, Ccnt))
                            sql = sql & "," & Val(FD.HENY01W1(2, Ccnt))
                            sql = sql & ",'H'"
                            sql = sql & ",1"

                            sql = sql & ",1"
                            sql = sql & ",1"
                            sql = sql & ",1"
                            sql = sql & ",0"
                            sql = sql & ",1"
                            sql = sql & ",0"
                            sql = sql & ",1"
                            sql = sql & ",1"
                            sql = sql & ",'" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                            sql = sql & ",'" & DateTime.Now.ToString("HH:mm:ss") & "'"
                            sql = sql & ",'" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                            sql = sql & ",'" & DateTime.Now.ToString("HH:mm:ss") & "'"
                            sql = sql & ")"
                            n = FD.dbj.ExecuteSql5(sql)

                        End If

                    End If
                End If
            Next
            HSFD2 = True

        Catch ex As Exception
            Throw New Exception("HSFD2 " & ex.Message, ex)
        Finally

        End Try
    End Function
    ''' <summary>
    ''' Uses the same update-then-insert marking as HSFD2 but for HENK03W1 and kind K, with ﾌﾛｯﾋﾟｨF
    ''' set to 0 instead of 1. An entry qualifies only when its insurer code is 300 to 887, its year
    ''' matches NENDO, the insurer is marked SEL=1 and Refer2 on JISKT02 is non-zero.
    ''' </summary>
    Private Function HTFD2(ByVal FD As FPDCLASShH30, ByVal NENDO As String) As Boolean
        HTFD2 = False

        Try

            If FD.HENK03W1 Is Nothing Then
                HTFD2 = True
                Exit Try
            End If

            Dim Ccnt As Integer
            Dim SimeYymm As String
            Dim sql As String

            For Ccnt = 0 To FD.HENK03W1.GetLength(1) - 1
                ' For example, insurer 250 is skipped, 310 goes on to the year test and 900 is
                ' skipped.
                If Val(FD.HENK03W1(2, Ccnt)) >= 300 And Val(FD.HENK03W1(2, Ccnt)) <= 887 Then
                    ' The element is added to 2000 before Val runs; for a text such as "21", VB
                    ' converts it to a number for the addition, giving 2021.
                    SimeYymm = Val(FD.HENK03W1(0, Ccnt) + 2000).ToString & "/01/01"
                    If SimeYymm = NENDO Then
                        If FD.ワーク有(FD.HENK03W1(2, Ccnt), "保険者マスタ", "HCD", "SEL=1") Then
                            ' A zero from Refer2 for this year, prefecture and insurer skips the
                            ' entry, so no K row is written for it.
                            If FD.Refer2("JISKT02", "HCD", "NENDO='" & SimeYymm & "' AND TCD=" & Val(FD.HENK03W1(1, Ccnt)) & " AND HCD=" & Val(FD.HENK03W1(2, Ccnt))) <> 0 Then
                                sql = ""
                                sql = sql & "UPDATE 状況F "
                                sql = sql & " SET 前処理F = 1"
                                sql = sql & ",画面F = 1"
                                sql = sql & ",更新F = 1"
                                sql = sql & ",ﾁｪｯｸF = 1"
                                sql = sql & ",ﾁｪｯｸ未F = 0"
                                sql = sql & ",印刷F = 1"
                                sql = sql & ",集計F = 0"
                                sql = sql & ",ﾌﾛｯﾋﾟｨF = 0"
                                sql = sql & ",完了F = 1"
                                sql = sql & ",ﾁｪｯｸ日付 = '" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                                sql = sql & ",ﾁｪｯｸ時間 = '" & DateTime.Now.ToString("HH:mm:ss") & "'"
                                sql = sql & ",印刷日付 = '" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                                sql = sql & ",印刷時間 = '" & DateTime.Now.ToString("HH:mm:ss") & "'"
                                sql = sql & "WHERE NENDO = '" & SimeYymm & "'"
                                sql = sql & "  AND TCD   = " & Val(FD.HENK03W1(1, Ccnt))
                                sql = sql & "  AND HCD   = " & Val(FD.HENK03W1(2, Ccnt))
                                sql = sql & "  AND DIV   = 'K'"

                                Dim n As Integer
                                n = FD.dbj.ExecuteSql5(sql)

                                If n <= 0 Then
                                    sql = ""
                                    sql = sql & "INSERT INTO 状況F"
                                    sql = sql & "  ("
                                    sql = sql & "NENDO"
                                    sql = sql & ",TUKI"
                                    sql = sql & ",TCD"
                                    sql = sql & ",HCD"
                                    sql = sql & ",DIV"
                                    sql = sql & ",前処理F"
                                    sql = sql & ",画面F"
                                    sql = sql & ",更新F"
                                    sql = sql & ",ﾁｪｯｸF"
                                    sql = sql & ",ﾁｪｯｸ未F"
                                    sql = sql & ",印刷F"
                                    sql = sql & ",集計F"
                                    sql = sql & ",ﾌﾛｯﾋﾟｨF"
                                    sql = sql & ",完了F"
                                    sql = sql & ",ﾁｪｯｸ日付"
                                    sql = sql & ",ﾁｪｯｸ時間"
                                    sql = sql & ",印刷日付"
                                    sql = sql & ",印刷時間"
                                    sql = sql & ") Values  ("
                                    sql = sql & "'" & SimeYymm & "'"
                                    sql = sql & ",NULL"
                                    sql = sql & "," & Val(FD.HENK03W1(1, Ccnt))
                                    sql = sql & "," & Val(FD.HENK03W1(2, Ccnt))
                                    sql = sql & ",'K'"
                                    sql = sql & ",1"
                                    sql = sql & ",1"
                                    sql = sql & ",1"
                                    sql = sql & ",1"
                                    sql = sql & ",0"
                                    sql = sql & ",1"
                                    sql = sql & ",0"
                                    sql = sql & ",0"
                                    sql = sql & ",1"
                                    sql = sql & ",'" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                                    sql = sql & ",'" & DateTime.Now.ToString("HH:mm:ss") & "'"
                                    sql = sql & ",'" & DateTime.Now.ToString("yyyy/MM/dd") & "'"
                                    sql = sql & ",'" & DateTime.Now.ToString("HH:mm:ss") & "'"
                                    sql = sql & ")"
                                    n = FD.dbj.ExecuteSql5(sql)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Throw New Exception("HTFD2 " & ex.Message, ex)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Makes sure 変更有無表 has one row for each selected insurer and year before HAN更新 fills its
    ''' flags. Insurers come from 保険者マスタ for prefecture gTCD: with gSEL 0 only insurer gHCD,
    ''' otherwise every row with SEL=1. In both cases HCD must lie between gSHCD and gEHCD. Existing
    ''' rows are left alone, so repeated runs add no second row for the same key.
    ''' </summary>
    Function HAN作成(ByVal FD As FPDCLASShH30, ByVal gNENDO As Date, ByVal gTCD As Integer, ByVal gHCD As Integer, _
           ByVal gSEL As Integer, ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

        '---変更有無表作成   2014.4.9
        Dim sql As String
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim dr2 As System.Data.Odbc.OdbcDataReader = Nothing
        HAN作成 = False
        '---保険者ﾚｺｰﾄﾞを抽出
        sql = "Select"
        sql = sql & " TCD"
        sql = sql & ",HCD"
        sql = sql & " From 保険者マスタ"
        ' The call from 読込処理 for prefecture 13 builds "Select TCD,HCD From 保険者マスタ Where TCD =13
        ' And SEL =1 And HCD Between 1 And 887 Order By HCD;".
        sql = sql & " Where TCD =" & gTCD
        If gSEL = 0 Then
            sql = sql & " And HCD =" & gHCD
        Else
            sql = sql & " And SEL =1"
        End If
        sql = sql & " And HCD Between " & gSHCD & " And " & gEHCD
        sql = sql & " Order By HCD"
        sql = sql & ";"

        Try
            dr = FD.dbj.ExecuteSql2(sql)
            Do While dr.Read
                '変更有無表を取得
                sql = "Select"
                sql = sql & " NENDO"
                sql = sql & ",TCD"
                sql = sql & ",HCD"
                sql = sql & " From 変更有無表"
                ' gNENDO is a Date joined into the text by VB's default conversion, so the year
                ' key follows the server's short-date format; HAN更新 and HSKCL build their keys the
                ' same way.
                sql = sql & " Where NENDO ='" & gNENDO & "'"
                sql = sql & "   And TCD =" & dr("TCD")
                sql = sql & "   And HCD =" & dr("HCD")
                sql = sql & ";"
                ' dr2 is opened while dr is still being read, so two readers are open on the same
                ' connection at once.
                dr2 = FD.dbj.ExecuteSql2(sql)

                '---ﾚｺｰﾄﾞがない場合追加
                If Not dr2.HasRows Then
                    Dim SqlIn As String
                    SqlIn = "Insert Into 変更有無表 ("
                    SqlIn = SqlIn & " NENDO"
                    SqlIn = SqlIn & ",TCD"
                    SqlIn = SqlIn & ",HCD"
                    SqlIn = SqlIn & ")"
                    SqlIn = SqlIn & " Values("
                    SqlIn = SqlIn & " '" & gNENDO & "'"
                    SqlIn = SqlIn & ", " & dr("TCD")
                    SqlIn = SqlIn & ", " & dr("HCD")
                    SqlIn = SqlIn & ");"
                    FD.dbj.ExecuteSql(SqlIn)
                End If

                dr2.Dispose()
            Loop
            dr.Dispose()
            HAN作成 = True
        Catch ex As Exception
            Throw New Exception("HAN作成", ex)
        Finally
            ' On the normal path both readers were already disposed, so disposing them again here
            ' does nothing new; on the error path it closes whichever reader was left open.
            If dr2 IsNot Nothing Then dr2.Dispose()
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' For each selected insurer that already has a 変更有無表 row, records which result tables hold
    ''' rows for that year, prefecture and insurer. Each probe is Exist with pKbn 1, and a hit sets
    ''' one uFLG slot and adds 1 to WORK_TOTAL. The slots are then written as FLG01 to FLG99
    ''' together with TOTAL, so the table needs all 99 columns; slots without a probe are always
    ''' written as 0.
    ''' </summary>
    Function HAN更新(ByVal FD As FPDCLASShH30, ByVal gNENDO As Date, ByVal gTCD As Integer, ByVal gHCD As Integer, _
           ByVal gSEL As Integer, ByVal gSHCD As Integer, ByVal gEHCD As Integer) As Boolean

        Dim sql As String
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim dr2 As System.Data.Odbc.OdbcDataReader = Nothing
        ' Slots 1 to 99 map to FLG01 to FLG99; index 0 is never used.
        Dim uFLG(99) As Integer
        ' This local cnt hides the page field of the same name.
        Dim cnt As Integer = 0

        HAN更新 = False

        sql = "Select"
        sql = sql & " TCD"
        sql = sql & ",HCD"
        sql = sql & " From 保険者マスタ"
        sql = sql & " Where TCD =" & gTCD
        If gSEL = 0 Then
            sql = sql & " And HCD =" & gHCD
        Else
            sql = sql & " And SEL =1"
        End If
        sql = sql & " And HCD Between " & gSHCD & " And " & gEHCD
        sql = sql & " Order By HCD"
        sql = sql & ";"

        Try
            dr = FD.dbj.ExecuteSql2(sql)
            Do While dr.Read
                ' Declared with an initializer inside the loop, so it restarts at 0 for every
                ' insurer.
                Dim WORK_TOTAL As Integer = 0
                '変更有無表を取得
                sql = "Select"
                sql = sql & " NENDO"
                sql = sql & ",TCD"
                sql = sql & ",HCD"
                sql = sql & " From 変更有無表"
                sql = sql & " Where NENDO ='" & gNENDO & "'"
                sql = sql & "   And TCD =" & dr("TCD")
                sql = sql & "   And HCD =" & dr("HCD")
                sql = sql & ";"
                dr2 = FD.dbj.ExecuteSql2(sql)

                If dr2.HasRows Then
                    ' Cleared for every insurer so that flags from the previous one do not carry
                    ' over into this UPDATE.
                    For cnt = 1 To 99
                        uFLG(cnt) = 0
                    Next

                    If Exist(FD, 1, "HENY02", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y02
                        uFLG(1) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If

                    If Exist(FD, 1, "HENY051", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y05
                        uFLG(2) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY06", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y06
                        uFLG(3) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    ' HENY071 is probed twice with ranges that do not overlap: HCD 1–299 sets slot
                    ' 4 and HCD 300–887 sets slot 55, so one insurer sets at most one of them.
                    If dr2("HCD") >= 1 And dr2("HCD") <= 299 Then
                        If Exist(FD, 1, "HENY071", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y07
                            uFLG(4) = 1
                            WORK_TOTAL = WORK_TOTAL + 1
                        End If
                    End If
                    If Exist(FD, 1, "HENY09F12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(6) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY09F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(7) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY09F32", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(8) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY09F42", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(9) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY091", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(10) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If

                    If Exist(FD, 1, "HENY101F12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(13) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY101F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(14) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY101F32", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(15) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY101F42", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(16) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If


                    If Exist(FD, 1, "HENY1011", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(17) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08001", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(20) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08011", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(21) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08021", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(22) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08031", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(23) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY11", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(24) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY111", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(25) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY112", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(26) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY12", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(27) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY13", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(28) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY01", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(30) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENK03", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(31) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY012", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(32) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENK032", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(33) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENK03B", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(34) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENK032B", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then
                        uFLG(35) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY0912", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09内訳書
                        uFLG(37) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY0913", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09内訳書
                        uFLG(40) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY0914", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09内訳書
                        uFLG(43) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY10112", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y101-2内訳書
                        uFLG(46) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY10113", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y101-2内訳書
                        uFLG(49) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY10114", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y101-2内訳書
                        uFLG(52) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If dr2("HCD") >= 300 And dr2("HCD") <= 887 Then
                        If Exist(FD, 1, "HENY071", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y07
                            uFLG(55) = 1
                            WORK_TOTAL = WORK_TOTAL + 1
                        End If
                    End If
                    If Exist(FD, 1, "HENY072", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y07
                        uFLG(56) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY092F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y09
                        uFLG(57) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY102F22", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(58) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If


                    If Exist(FD, 1, "HENY08003A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(59) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08011A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(60) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08021A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(61) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If
                    If Exist(FD, 1, "HENY08031A", "HCD", "NENDO ='" & gNENDO & "' And TCD =" & dr2("TCD") & " And HCD =" & dr2("HCD")) Then '様式Y10-02
                        uFLG(62) = 1
                        WORK_TOTAL = WORK_TOTAL + 1
                    End If

                    '更新
                    sql = ""
                    sql = sql & "Update 変更有無表"
                    ' Format(cnt, "00") gives FLG01 to FLG99. For example, an insurer found only
                    ' in HENY02 and HENY06 gets FLG01=1, FLG03=1, every other FLG 0, TOTAL = 2 and
                    ' 削除後TOTAL = 0.
                    For cnt = 1 To 99
                        If cnt = 1 Then
                            sql = sql & " Set FLG" & Format(cnt, "00") & "=" & uFLG(cnt)
                        Else
                            sql = sql & ",FLG" & Format(cnt, "00") & "=" & uFLG(cnt)
                        End If
                    Next
                    sql = sql & ",TOTAL = " & WORK_TOTAL
                    sql = sql & ",削除後TOTAL = 0"
                    sql = sql & " Where NENDO ='" & gNENDO & "'"
                    sql = sql & "   And   TCD = " & dr2("TCD")
                    sql = sql & "   And   HCD = " & dr2("HCD")
                    sql = sql & ";"
                    FD.dbj.ExecuteSql(sql)
                End If
                dr2.Dispose()

            Loop
            dr.Dispose()
            HAN更新 = True
        Catch ex As Exception
            Throw New Exception("HAN更新", ex)
        Finally
            If dr2 IsNot Nothing Then dr2.Dispose()
            If dr IsNot Nothing Then dr.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Resets the 状況県F row of kind H for this prefecture and year, setting every flag to 0 and the
    ''' check and print dates to NULL. The key comes from the 保険者マスタ row with HCD 0 for gTCD, and
    ''' nothing happens when no such row exists. When the update touches no row, an insert creates
    ''' one with the same values.
    ''' </summary>
    Function HSKCL(ByVal FD As FPDCLASShH30, ByVal gTCD As Integer, ByVal gNENDO As Date) As Boolean

        Dim sql As String = ""
        Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
        Dim clsCommonE As New ClsCommon

        Try
            '--- 状況県Ｆクリア処理
            sql = ""
            sql = sql & " " & "SELECT * FROM 保険者マスタ"
            sql = sql & "  " & "WHERE TCD=" & gTCD & " AND HCD=0"

            dr = FD.dbj.ExecuteSql2(sql)

            If dr.HasRows Then
                Do While dr.Read()
                    sql = ""

                    sql = sql & "UPDATE 状況県F"
                    sql = sql & "   SET 保険者F = 0"
                    sql = sql & "      ,ﾁｪｯｸF   = 0"
                    sql = sql & "      ,ﾁｪｯｸ未F = 0"
                    sql = sql & "      ,集計F   = 0"
                    sql = sql & "      ,印刷F   = 0"
                    sql = sql & "      ,ﾌﾛｯﾋﾟｨF = 0"
                    sql = sql & "      ,完了F   = 0"
                    sql = sql & "      ,ﾁｪｯｸ日付 = Null"
                    sql = sql & "      ,ﾁｪｯｸ時間 = Null"
                    sql = sql & "      ,印刷日付 = Null"
                    sql = sql & "      ,印刷時間 = Null"
                    sql = sql & " WHERE NENDO = '" & gNENDO & "'"
                    sql = sql & "   AND TCD  = " & dr("TCD")
                    sql = sql & "   AND HCD  = " & dr("HCD")
                    sql = sql & "   AND DIV  = 'H'"

                    Dim n As Integer
                    n = FD.dbj.ExecuteSql5(sql)

                    ' Unlike HSFD2 and HTFD2, only an exact 0 from ExecuteSql5 triggers the
                    ' insert.
                    If n = 0 Then
                        sql = ""
                        sql = sql & "INSERT INTO 状況県F"
                        sql = sql & "  ("
                        sql = sql & "   NENDO"
                        sql = sql & "  ,TUKI"
                        sql = sql & "  ,TCD"
                        sql = sql & "  ,HCD"
                        sql = sql & "  ,DIV"
                        sql = sql & "  ,保険者F"
                        sql = sql & "  ,ﾁｪｯｸF"
                        sql = sql & "  ,ﾁｪｯｸ未F"
                        sql = sql & "  ,集計F"
                        sql = sql & "  ,印刷F"
                        sql = sql & "  ,ﾌﾛｯﾋﾟｨF"
                        sql = sql & "  ,完了F"
                        sql = sql & "  ,ﾁｪｯｸ日付"
                        sql = sql & "  ,ﾁｪｯｸ時間"
                        sql = sql & "  ,印刷日付"
                        sql = sql & "  ,印刷時間"
                        sql = sql & ") Values  ("
                        sql = sql & "'" & gNENDO & "'"
                        sql = sql & ",Null"
                        sql = sql & "," & dr("TCD")
                        sql = sql & "," & dr("HCD")
                        sql = sql & ",'H'"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",0"
                        sql = sql & ",Null"
                        sql = sql & ",Null"
                        sql = sql & ",Null"
                        sql = sql & ",Null"
                        sql = sql & ")"
                        n = FD.dbj.ExecuteSql5(sql)
                    End If
                Loop
            End If

            dr.Dispose()

            Exit Try
        Catch ex As Exception
            Throw New Exception("HSKCL " & ex.Message, ex)
        Finally
        End Try
        ' Reached after a normal finish; any exception leaves through the re-throw instead.
        Return True
    End Function
    ''' <summary>
    ''' Builds "SELECT pData FROM pTable", adds " WHERE pCond" when a condition is given, and
    ''' reports whether any row came back. With pKbn 1 the result is True when at least one row
    ''' exists; any other pKbn inverts this. The parts are joined as raw text, so the caller must
    ''' pass complete column, table and condition text, as HAN更新 does with its year, prefecture and
    ''' insurer condition.
    ''' </summary>
    Public Function Exist(ByVal FD As FPDCLASShH30, ByVal pKbn As Integer, ByVal pTable As String, ByVal pData As String, Optional ByVal pCond As String = "") As Boolean
        Exist = False
        Dim sql As String
        sql = ""
        sql = "SELECT " & pData & " FROM " & pTable
        If pCond <> "" Then
            sql = sql & " WHERE " & pCond
        End If
        sql = sql & ";"

        Try
            Dim dr As System.Data.Odbc.OdbcDataReader = Nothing
            dr = FD.dbj.ExecuteSql2(sql)

            If dr.HasRows Then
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
            dr.Dispose()
        Catch ex As Exception
            Throw New Exception("Exist " & ex.Message, ex)
        End Try
    End Function
End Class
