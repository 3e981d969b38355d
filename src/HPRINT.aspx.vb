' Prints the forms that a caller picks, merges the resulting PDF files, and then either redirects
' to the merged file or shows an error alert. The first GET stores the "P" query parameter in the
' session and registers a script that posts the page back to itself. The postback then runs
' Print_Main once, which dispatches on that parameter to one Print method. Each Print method opens
' pr1 (and in PrintH also pt), collects one gPdfFile path per form that printed, and calls
' Pdf_Add. It returns a "code,text" string that Page_Load splits to choose between redirect and
' JMsgBox2.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class HPRINT
    Inherits Page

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

    Dim gchkkey As String
    ''' <summary>
    ''' Declared with upper bound 8, so it holds nine elements, indexes 0 through 8.
    ''' </summary>
    Dim gupdchk(8) As String

    Dim cm As New ClsCommon
    ''' <summary>
    ''' Filled from Session("Param") at the top of every Page_Load; each g field below is copied
    ''' from it before any printing starts.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = Nothing

    Dim pdfpath() As String
    Dim cnt As Integer = 0

    ''' <summary>
    ''' A new instance is created per request. Print_Main loads its settings, and each Print method
    ''' opens it at the start and closes it in Finally.
    ''' </summary>
    Dim pr1 As New ClsPrintH

    ''' <summary>
    ''' Used only by PrintH, which opens, configures and closes it around each group of H08/H09
    ''' steps, and closes it again in Finally.
    ''' </summary>
    Dim pt As New ClsPrtput

    Dim gdsn As String
    ''' <summary>
    ''' Loaded from Session("PriSel") by PrintH and PrintT. A form prints only when its Sel(n) is 1,
    ''' and the same index selects different forms in the two methods.
    ''' </summary>
    Dim Psel As ClsCommon.PriSel_Struct = Nothing

    ''' <summary>
    ''' Runs in two phases. The first request saves P and makes the browser post back at once; the
    ''' postback consumes Session("Para"), prints, and acts on the result string.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '共通初期値取得処理
        If Session("Param") Is Nothing Then
            ' 異常終了
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Response.Redirect ends the response by default, so the copies below run only when a
            ' Param object exists in the session.
            pm = Session("Param")
        End If

        ' Snapshot of the session parameters; Print_Main later passes these values to pr1, and
        ' PrintH passes them to pt.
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

        If Not IsPostBack Then
            '初回表示
            Param.Style.Add("visibility", "hidden")
            ' Param and ExeBtn stay on the form but are invisible to the user.
            ExeBtn.Style.Add("visibility", "hidden")

            ' 起動用パラメータセット
            Dim para As String = Me.Page.Request.QueryString.Get("P")
            ' Saved in the session because the automatic post below carries no P parameter; the
            ' postback reads it from Session("Para").
            Param.Text = para
            Session("Para") = para

            ' Only the ERR1 path shows this in-progress text while the automatic postback is
            ' pending.
            If para = "ERR1" Then
                lbMess.Text = "ﾁｪｯｸ処理実行中"
            End If

            ' When P is absent, QueryString.Get returns Nothing, and VB compares Nothing as equal
            ' to "", so no print is started.
            If para <> "" Then
                ' Clears any result left by an earlier run so the postback branch does not act on
                ' it again.
                Session.Remove("Result")

                ' Builds a client script that sets the form's method to post, sets its action to
                ' this page with subdisp=true, and submits it as soon as the page loads.
                Dim objB As String = Form.ClientID
                Dim iconcmd As String
                iconcmd = "" & objB & ".method = ""post"";"
                iconcmd = iconcmd + "" & objB & ".action = ""HPRINT.aspx?subdisp=true"";"
                iconcmd = iconcmd + "" & objB & ".submit();"
                ' The "startup" key and addScriptTags True mean the script is wrapped in script
                ' tags and registered once per request.
                ClientScript.RegisterStartupScript(Me.GetType(), "startup", iconcmd, True)
                '一定時間後に画面更新
                ClientScript.RegisterStartupScript(Me.GetType(), "timer", "exec_timer();", True)
            End If
        Else
            '作業中メッセージ後は初期処理
            Dim objARG As String = ""
            ' A result saved by an earlier print run is handled here first. It is reset to "" so
            ' it is acted on only once.
            If Not Session("Result") Is Nothing Then
                objARG = CType(Session("Result"), String)
                Session("Result") = ""
            End If

            If objARG <> "" Then
                Dim uplist() As String
                ' The expected layout is "label,code,text", for example "様式第１,0," followed by the
                ' URL. The split gives uplist(0) as the label, uplist(1) as the code, and
                ' uplist(2) as the URL or message.
                uplist = objARG.Split(",")
                ' Fewer than three parts means the inner Print method returned "" (for example
                ' "label," splits into 2 parts), so only the fixed failure text is shown.
                If uplist.Length < 3 Then
                    '失敗
                    JMsgBox2(uplist(0), "印刷処理に失敗しました。")
                Else
                    ' Code "0" is success and uplist(2) is the merged PDF URL. Code "1" (no data)
                    ' and code "9" (exception) fall to the alert with their message.
                    If uplist(1) = "0" Then
                        '成功
                        '画面終了
                        Response.Redirect(uplist(2))
                    Else
                        '失敗
                        JMsgBox2(uplist(0), uplist(2))
                    End If
                End If
            End If

            ' 起動用パラメータセット
            Dim para As String = ""
            ' Consumed and reset to "" so a later postback, such as one from the timer, does not
            ' start the same print job again.
            If Not Session("Para") Is Nothing Then
                para = CType(Session("Para"), String)
                Session("Para") = ""
            End If

            If para <> "" Then
                '処理実行中
                gdsn = "kokuho"
                ' Falls back to the data source name "kokuho" when the session has none;
                ' Print_Main passes this to both pr1 and pt.
                If Not Session("DSN") Is Nothing Then
                    gdsn = CType(Session("DSN"), String)
                End If
                ' Gives pr1 the physical path of the application root, with a trailing slash.
                pr1.gCurrentDir = HttpContext.Current.Server.MapPath(Request.ApplicationPath + "/")

                Dim result As String = ""
                ' Waits for Print_Main to finish, so the request blocks until all printing and
                ' merging is done and result is set before the next line.
                Task.Run(Sub() result = Print_Main(para)).Wait()
                ' Also kept in the session, where the Result branch above reads it at the start of
                ' a later postback.
                Session("Result") = result

                Dim uplist() As String
                ' Same "label,code,text" handling as the Result branch. An unknown P makes
                ' Print_Main return "", which splits into one empty part and shows the fixed
                ' failure text.
                uplist = result.Split(",")
                If uplist.Length < 3 Then
                    '失敗
                    JMsgBox2(uplist(0), "印刷処理に失敗しました。")
                Else
                    ' A message that itself contains a comma is cut at that comma, because only
                    ' uplist(2) is shown.
                    If uplist(1) = "0" Then
                        '成功
                        '画面終了
                        Response.Redirect(uplist(2))
                    Else
                        '失敗
                        JMsgBox2(uplist(0), uplist(2))
                    End If
                End If

            End If
            '一定時間後に画面更新
            ClientScript.RegisterStartupScript(Me.GetType(), "timer", "exec_timer();", True)

        End If
    End Sub

    ''' <summary>
    ''' Copies the page's settings into pr1, sets the data source on pt, and runs the Print method
    ''' chosen by pPara. It prefixes that method's "code,text" result with a label that JMsgBox2
    ''' later shows as the alert title.
    ''' </summary>
    Private Function Print_Main(ByVal pPara As String) As String
        Dim fileurl As String
        fileurl = ""

        pr1.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        pr1.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        pr1.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        pr1.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        pr1.gdiv = gdiv
        pr1.gikbn1 = gikbn1
        pr1.gikbn2 = gikbn2
        pr1.gikbn3 = gikbn3
        pr1.gskbn1 = gskbn1
        pr1.gskbn2 = gskbn2
        pr1.gskbn3 = gskbn3
        pr1.gdsn = gdsn
        pt.gdsn = gdsn
        ' Any other value matches no Case, so fileurl stays "" and Page_Load reports the fixed
        ' failure message.
        Select Case pPara
            Case "H"
                fileurl = "変更申請一括印刷," & PrintH()
            Case "H7AB"
                fileurl = "様式第７－Ａ／７－Ｂ," & PrintH7AB()
            Case "H734"
                fileurl = "様式第７－３／７－４," & PrintH734()
            Case "H1"
                fileurl = "様式第１," & PrintH1()
            Case "T"
                fileurl = "都道府県様式," & PrintT()

            Case "ERR1"
                fileurl = "エラー印刷," & PrintER1()
            Case "ERR2"
                fileurl = "エラー印刷," & PrintER2()
        End Select

        Return fileurl
    End Function

    ''' <summary>
    ''' Prints each form selected in Psel in a fixed order, appending each produced PDF path to
    ''' pdfarray, and then merges them. The append order here is the order the paths are passed to
    ''' Pdf_Add.
    ''' </summary>
    Private Function PrintH()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ' Starts with one empty slot. Each hit runs ReDim Preserve pdfarray(i), so after two forms
        ' print, i is 2 and the array holds exactly those two paths.
        ReDim pdfarray(0)

        Try
            pr1.Open()

            ' Read from the session on each call, so the selection must be stored there before the
            ' postback that prints.
            Psel = CType(Session("PriSel"), ClsCommon.PriSel_Struct)

            If Psel.Sel(1) = 1 Then
                If pr1.H02印_Print = True Then
                    ' A print method that returns False, meaning nothing was produced, adds no
                    ' slot and leaves i unchanged.
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(2) = 1 Then
                If pr1.H04印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(3) = 1 Then
                If pr1.H05印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(4) = 1 Then
                If pr1.H06印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(5) = 1 Then
                If pr1.H0601印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(6) = 1 Then
                If pr1.H0602印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(7) = 1 Then
                ' For this form, pt is opened, given the page's key values, and run through its
                ' eight steps (the first four with gikbn1), then closed. All of this happens
                ' before pr1.H081F印_Print is called.
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H081FS1(gikbn1)
                pt.H081FS2(gikbn1)
                pt.H081FS3(gikbn1)
                pt.H081FS4(gikbn1)
                pt.H081FS5()
                pt.H081FS6()
                pt.H081FS7()
                pt.H081FS8()

                pt.Close()

                If pr1.H081F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            ' Flag 44 is checked here, between flags 7 and 8, so its PDF falls between those two
            ' forms in the merged output.
            If Psel.Sel(44) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H081FZS1(gikbn1)
                pt.H081FZS2(gikbn1)
                pt.H081FZS3(gikbn1)
                pt.H081FZS4(gikbn1)
                pt.H081FZS5()
                pt.H081FZS6()
                pt.H081FZS7()
                pt.H081FZS8()

                pt.Close()

                If pr1.H081FZ印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(8) = 1 Then
                If pr1.H0801印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(9) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H082FS1(gikbn1)
                pt.H082FS2(gikbn1)
                pt.H082FS3(gikbn1)
                pt.H082FS4(gikbn1)
                pt.H082FS5()
                pt.H082FS6()
                pt.H082FS7()
                pt.H082FS8()

                pt.Close()

                If pr1.H082F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(10) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H082FZS1(gikbn1)
                pt.H082FZS2(gikbn1)
                pt.H082FZS3(gikbn1)
                pt.H082FZS4(gikbn1)
                pt.H082FZS5()
                pt.H082FZS6()
                pt.H082FZS7()
                pt.H082FZS8()

                pt.Close()

                If pr1.H082FZ印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(11) = 1 Then
                If pr1.H0802印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(12) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                ' This group runs only four pt steps instead of eight; the same pattern applies to
                ' the later groups under flags 14, 16, 18, 19, 21 and 23.
                pt.H083FS1(gikbn1)
                pt.H083FS2(gikbn1)
                pt.H083FS3()
                pt.H083FS4()

                pt.Close()

                If pr1.H083F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(13) = 1 Then
                If pr1.H0803印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(14) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H084FS1(gikbn1)
                pt.H084FS2(gikbn1)
                pt.H084FS3()
                pt.H084FS4()

                pt.Close()

                If pr1.H084F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(15) = 1 Then
                If pr1.H0804印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(16) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H091FS1(gikbn1)
                pt.H091FS2(gikbn1)
                pt.H091FS3()
                pt.H091FS4()

                pt.Close()

                If pr1.H091F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(17) = 1 Then
                If pr1.H0901印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(18) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H092FS1(gikbn1)
                pt.H092FS2(gikbn1)
                pt.H092FS3()
                pt.H092FS4()

                pt.Close()

                If pr1.H092F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(19) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H092FZS1(gikbn1)
                pt.H092FZS2(gikbn1)
                pt.H092FZS3()
                pt.H092FZS4()

                pt.Close()

                If pr1.H092FZ印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(20) = 1 Then
                If pr1.H0902印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(21) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H093FS1(gikbn1)
                pt.H093FS2(gikbn1)
                pt.H093FS3()
                pt.H093FS4()

                pt.Close()

                If pr1.H093F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(22) = 1 Then
                If pr1.H0903印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(23) = 1 Then
                pt.Open()

                pt.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                pt.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                pt.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
                pt.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                pt.gdiv = gdiv

                pt.H094FS1(gikbn1)
                pt.H094FS2(gikbn1)
                pt.H094FS3()
                pt.H094FS4()

                pt.Close()

                If pr1.H094F印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(24) = 1 Then
                If pr1.H0904印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(25) = 1 Then
                If pr1.H07A印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(26) = 1 Then
                If pr1.H07AZ印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            ' Reuses flag 25, so selecting it prints both H07A and H07B, with H07AZ placed between
            ' them.
            If Psel.Sel(25) = 1 Then
                If pr1.H07B印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(27) = 1 Then
                If pr1.H0701印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(28) = 1 Then
                If pr1.H0701Z印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(29) = 1 Then
                If pr1.H0702印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(30) = 1 Then
                If pr1.H0702Z印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(31) = 1 Then
                If pr1.H0703印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(32) = 1 Then
                If pr1.H0703Z印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            ' Reuses flag 31, so H0704 is printed together with H0703, after H0703Z.
            If Psel.Sel(31) = 1 Then
                If pr1.H0704印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(33) = 1 Then
                If pr1.H10印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(34) = 1 Then
                If pr1.H1001印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(35) = 1 Then
                If pr1.H1002印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(36) = 1 Then
                If pr1.H11印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(37) = 1 Then
                If pr1.H12印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(38) = 1 Then
                If pr1.H01印1_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            ' Reuses flag 38, so both parts of form 1 print from one selection.
            If Psel.Sel(38) = 1 Then
                If pr1.H01印2_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(39) = 1 Then
                If pr1.H0102印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(40) = 1 Then
                If pr1.HK34印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(41) = 1 Then
                If pr1.HK34B印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(42) = 1 Then
                If pr1.HK35印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(43) = 1 Then
                If pr1.HK35B印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            'Pdf結合
            ' As in PrintER1, Pdf_Add is not run when nothing printed (it cannot merge an empty
            ' slot), so the no-data message is the result. Otherwise success is taken only from
            ' Pdf_Add's return value; if it is False, fileurl stays "" and the caller shows the
            ' fixed failure message.
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            ElseIf pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            ' Any exception from pr1, pt or the session read replaces the result with code 9 and
            ' the exception text, which JMsgBox2 shows as the message.
            fileurl = "9," & ex.Message
        Finally
            ' Runs on success, failure and exception alike, so pr1 and pt are closed in every path.
            pr1.Close()
            pt.Close()
        End Try

        Return fileurl
    End Function

    ''' <summary>
    ''' Prints H07A and then H07B, without reading Psel, and merges whatever was produced.
    ''' </summary>
    Private Function PrintH7AB()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            If pr1.H07A印_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            If pr1.H07B印_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            End If
            ' This is a separate If, not an ElseIf, so Pdf_Add runs even when i is 0, and a True
            ' return replaces the no-data result with a success result.
            If pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function

    ''' <summary>
    ''' Prints H0703 and then H0704, without reading Psel. It uses the same collect-and-merge steps
    ''' as PrintH7AB, including a Pdf_Add call that is not guarded by i.
    ''' </summary>
    Private Function PrintH734()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            If pr1.H0703印_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            If pr1.H0704印_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            End If
            If pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function

    ''' <summary>
    ''' Prints both parts of form 1 in order, without reading Psel, and then merges them as in
    ''' PrintH7AB.
    ''' </summary>
    Private Function PrintH1()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            If pr1.H01印1_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            If pr1.H01印2_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            End If
            If pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function

    ''' <summary>
    ''' Prints the forms selected by flags 1 to 20 of Psel into one merged PDF. The flag numbering
    ''' here differs from the numbering PrintH uses.
    ''' </summary>
    Private Function PrintT()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            Psel = CType(Session("PriSel"), ClsCommon.PriSel_Struct)

            ' Sets pr1's copy of the insurer number to 0 for this run; the page's own field keeps
            ' its value.
            pr1.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = 0

            If Psel.Sel(1) = 1 Then
                If pr1.HB31印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(2) = 1 Then
                If pr1.HB32印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(3) = 1 Then
                If pr1.HB33印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(4) = 1 Then
                If pr1.HB34印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                ElseIf pr1.HB34印2_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(5) = 1 Then
                If pr1.HB35印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(6) = 1 Then
                If pr1.HB36印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(7) = 1 Then
                If pr1.HB37印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(8) = 1 Then
                If pr1.HB38印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                ElseIf pr1.HB38印2_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(9) = 1 Then
                If pr1.HB39印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If


            If Psel.Sel(10) = 1 Then
                If pr1.H06公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(11) = 1 Then
                If pr1.H0801公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(12) = 1 Then
                If pr1.H0802公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(13) = 1 Then
                If pr1.H0803公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(14) = 1 Then
                If pr1.H0804公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(15) = 1 Then
                If pr1.H07B公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(16) = 1 Then
                If pr1.H10公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(17) = 1 Then
                If pr1.H11公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(18) = 1 Then
                If pr1.H01公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(19) = 1 Then
                If pr1.HK31公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            If Psel.Sel(20) = 1 Then
                If pr1.HK31B公印_Print = True Then
                    ReDim Preserve pdfarray(i)
                    pdfarray(i) = pr1.gPdfFile
                    i = i + 1
                End If
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            ElseIf pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function


    ''' <summary>
    ''' Prints the HJERR error report, which comes from P=ERR1, and merges it. With only one form, i
    ''' is either 0 or 1.
    ''' </summary>
    Private Function PrintER1()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            If pr1.HJERR印_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            ElseIf pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function

    ''' <summary>
    ''' Same as PrintER1 but uses the second error report, HJERR印2, which comes from P=ERR2.
    ''' </summary>
    Private Function PrintER2()
        Dim fileurl As String
        fileurl = ""

        Dim i As Integer = 0
        Dim pdfarray() As String
        ReDim pdfarray(0)

        Try
            pr1.Open()

            If pr1.HJERR印2_Print = True Then
                ReDim Preserve pdfarray(i)
                pdfarray(i) = pr1.gPdfFile
                i = i + 1
            End If

            'Pdf結合
            If i = 0 Then
                fileurl = "1,印刷データが有りません。"
            ElseIf pr1.Pdf_Add(pdfarray) = True Then
                '終了メッセージ
                fileurl = "0," & pr1.gPdfFileUrl
            End If

        Catch ex As Exception
            fileurl = "9," & ex.Message
        Finally
            pr1.Close()
        End Try

        Return fileurl
    End Function


    ''' <summary>
    ''' Registers a script that opens pName in a new window; pTitle is used as the window name and
    ''' defaults to "印刷画面".
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim iRandom As System.Random = New System.Random()
        ' Random.Next(99999) returns 0 to 99998, which is formatted to five digits so that several
        ' calls in one request use different script keys in most cases.
        Dim iNo As Integer = iRandom.Next(99999)

        ' This overload does not add script tags itself, so the string contains its own script
        ' element.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + iNo.ToString("00000"), _
            "<script type='text/javascript'>window.open('" + pName + "','" + _
            pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows an alert with pMsg1 on the first line and pMsg2 on the second, then closes the window.
    ''' </summary>
    Private Sub JMsgBox2(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled, and CR, LF and both quote characters are removed, so the text
        ' fits inside the single-quoted JavaScript literal; pMsg1 is inserted unchanged.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The VB literal "\n" is a backslash followed by n, which the JavaScript string turns into
        ' a line break between the two messages.
        Dim msg As String = "alert('" & pMsg1 & "\n" & pMsg2 & "');window.close();"
        ' Uses the fixed key "Error", so if both the Result branch and the print branch call this
        ' in one request, only the first alert is registered.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Error", msg, True)
    End Sub
End Class
