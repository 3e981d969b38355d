Option Strict Off

Imports System.Web.UI

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Upper bound of the first insurer-number band tested in 一括処理. A number from 1 to 299 falls in
    ''' this band.
    ''' </summary>
    Const EdHcd市 As Integer = 299


    ''' <summary>
    ''' Calls Prs_処理Ctrl first, then tests each 処理 radio button in its own If block for 交付３－５. With
    ''' 処理2 checked, the working data may be rebuilt through mae and then kou, and the page
    ''' redirects to the edit screen. So print, CSV and PDF only run when 処理2 is not checked.
    ''' </summary>
    Protected Sub 交0305_Click(sender As Object, e As EventArgs) Handles 交0305.Click

        Call Prs_処理Ctrl()
        If 処理2.Checked = True Then
            ' The data is rebuilt only when gLock is 0. Any other value goes straight to
            ' HK35画.aspx with the data as it stands.
            If gLock = 0 Then
                mae.Open()
                Try
                    ' mae is opened, used and closed before kou is opened, so the two are never
                    ' open together. Both get the same year, prefecture and insurer numbers.
                    mae.HEN前("HENK032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    ' Close is in Finally, so mae is closed even when HEN前 throws. The exception
                    ' still leaves the handler, and the redirect is skipped.
                    mae.Close()
                End Try
                kou.Open()
                Try
                    ' HK35更 takes only a flag, so the keys reach kou through these fields and must
                    ' be set before the call.
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.HK35更(0)
                Finally
                    kou.Close()
                End Try
            End If
            ' Redirect(String) ends the response, so nothing below runs when 処理2 is checked. This
            ' holds whether or not gLock allowed the rebuild.
            Response.Redirect("HK35画.aspx")
        End If

        If 処理4.Checked = True Then
            ' Print selection 42 is used for 交付３－５. 交0305B uses 43 for the 別紙.
            Call PriSelSet(42)
            ' Window_Open only registers a startup script. The print window opens in the browser
            ' after this handler ends, by which time HS印 and Log_Put have run.
            Window_Open("HPRINT.aspx?P=H", "交付３－５")

            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－５", "")

            Call Prs_状況Set()
        End If

        ' 20161102
        If 処理5.Checked = True Then
            ' This only fills hidden fields. The CSV is written later, when Button3 posts back
            ' with 処理 set to 出力処理.
            Call CSVFILE_NAME_SET(Mn.複保F, "HK0305", "交付３－５", "変交3-5.csv")
        End If
        ' 20161102

        ' 20170601
        If 処理6.Checked = True Then
            ' The PDF name carries the four-digit year of gﾈﾝﾄﾞ, so a file must exist for each
            ' selectable year.
            Window_Open("PDF/HK30500_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
        ' 20170601

    End Sub

    ''' <summary>
    ''' Same flow as 交0305_Click for the 別紙 form, with HENK032B, HK35B更, HK35B画.aspx, print
    ''' selection 43 and CSV key HK0305B.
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
        Call Window_Open("PDF/HELP_KH1_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "ヘルプ")

    End Sub

    ''  データ入出力
    '    2013(H25).11.18(月)
    Protected Sub データ入出力_Click(sender As Object, e As EventArgs) Handles データ入出力.Click
        Call Prs_処理Ctrl()
        ' pm records HMENU1.aspx as the return menu and clears the deeper menu levels. It reaches
        ' the next page only through Session("Param").
        pm.gmenu = "HMENU1.aspx"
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
        Call Window_Open("進行状況H.aspx", "印刷画面")
    End Sub
    ' ''----------------------------------------------------------------------------------------------------------------------
    ''  事業名設定
    Protected Sub 事業名設定_Click(sender As Object, e As EventArgs) Handles 事業名設定.Click
        Call Prs_処理Ctrl()
        pm.gmenu = "HMENU1.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        Response.Redirect("附表設定H.aspx")

    End Sub



    ''複数選択
    '    2013(H25).12.14(土)
    Protected Sub 複数保険者設定_Click(sender As Object, e As EventArgs) Handles 複数保険者設定.Click

        Call Prs_処理Ctrl()
        pm.gmenu = "HMENU1.aspx"
        pm.gmenu1 = ""
        pm.gmenu2 = ""
        pm.gmenu3 = ""
        Session("Param") = pm
        ' Mn.再設F is set to 1, and Mn is stored under Session("HMENU1") before the redirect. Both
        ' are therefore in the session when 複数選択.aspx loads.
        Mn.再設F = 1
        Session("HMENU1") = Mn

        Response.Redirect("複数選択.aspx")
    End Sub


    ''' <summary>
    ''' s is 1 when 複保 is checked and 0 otherwise. Aggregation and the check URL use s, while
    ''' printing uses Mn.複保F.
    ''' </summary>
    Protected Sub 一括処理_Click(sender As Object, e As EventArgs) Handles 一括処理.Click

        Dim s As Integer = 0
        If 複保.Checked Then
            s = 1
        End If

        '入力処理が終了していない場合は、メッセージを表示し終了する
        If 処理3.Checked = True Then
            ' When status flag 2 is 0, the check is refused and the bands are tested in order. For
            ' example, 150 gives the 様式第１ text. A number from StHcd組 to 887 that is outside the
            ' first band gives the 別紙 text, and anything else gets the general text.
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


        ' This runs after the guard, so a refused check exits without calling Prs_処理Ctrl.
        Call Prs_処理Ctrl()
        If 処理1.Checked = True Then
            mae.Open()
            Try
                ' Five HEN前 runs happen in a fixed order. Only HENY071 passes 1 instead of StHcd組
                ' as the lower bound.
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
                ' All five 転 steps run before any 更 step. The 0703 update is split into 13, 23,
                ' 33, 43 and 5, called in that order.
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

            ' Screen records are refreshed with the range 1 to 887 after kou is closed.
            Call han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, s, 1, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "一括データ集計処理", "")

            Call Prs_有無Set()
            Call Prs_状況Set()
            Call JMsgBox("終了", "一括データ集計処理が終了しました。")
        End If

        If 処理3.Checked = True Then
            '処理3(チェック)は、一括処理で行う
            Dim url As String = ""
            ' With 複保 checked the URL becomes HCHECK.aspx?P=H1,1, and unchecked it becomes
            ' HCHECK.aspx?P=H1,0. The redirect ends the response, so printing is skipped.
            url = url & "HCHECK.aspx?P=H1"
            url = url & "," & s.ToString
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "チェック処理（一括）", "")
            Response.Redirect(url)
        End If

        If 処理4.Checked = True Then
            ' SelStatus() picks print selection 999 when true and 0 otherwise.
            If SelStatus() = True Then
                Call PriSelSet(999)
            Else
                Call PriSelSet(0)
            End If

            Call Window_Open("HPRINT.aspx?P=H", "一括印刷")
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理（一括）", "")


            Call han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)
            Call Prs_状況Set()
        End If

    End Sub


    ' ''----------------------------------------------------------------------------------------------------------------------
    '  終    了
    Protected Sub 終了_Click(sender As Object, e As EventArgs) Handles 終了.Click
        ' gklpara is returned in the klparam cookie, which is kept for one day. Redirect with
        ' False does not end the response.
        Response.Cookies("klparam").Value = gklpara
        Response.Cookies("klparam").Expires = DateTime.Now.AddDays(1)
        Response.Redirect("../KLKYO/KLMENU.aspx", False)

    End Sub
    ''' <summary>
    ''' Registers the window.open call under an empty key. ASP.NET registers a script only once per
    ''' type and key, so this gives one window per request.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "", "window.open(" & "'" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750');", True)

    End Sub

    ''' <summary>
    ''' Backslashes in pMsg2 are doubled, and line breaks and quotes are removed so it fits the
    ''' single-quoted alert. pMsg1 is both the script key and the first alert line, so two alerts
    ''' with one title in a request show once.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), pMsg1, "alert('" & pMsg1 & "\n" & pMsg2 & "');", True)

    End Sub

    ''' <summary>
    ''' Prepares a CSV export without writing it. It copies the user, menu, year (as yyyy/MM/dd),
    ''' prefecture and insurer numbers and insurer name into hidden fields, then adds the form key,
    ''' file name and title. It sets 処理 to 出力処理 for Button3_Click.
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
            ' A failure is reported through MSG_STR and MSG_KBN = "1", not an alert.
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"
            Result = False

        Finally

        End Try

        Return Result

    End Function


    ''' <summary>
    ''' Dispatches on the hidden 処理 value. ダウンロード streams the file named by DWNAME and DWPATH, and
    ''' 出力処理 runs the export set up by CSVFILE_NAME_SET. Each branch clears 処理 first.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        '処理でダウンロードを行う
        If 処理.Value = "ダウンロード" Then
            処理.Value = ""
            Dim ファイル名 As String = DWNAME.Value
            Dim ファイルパス As String = DWPATH.Value

            Try

                ' The hidden fields are cleared before the path check, so a rejected request
                ' leaves nothing to resend.
                DWNAME.Value = ""
                DWPATH.Value = ""

                '作業フォルダ配下のファイルのみ
                If Not HFDMENU1.IsUnderWorkPath(ファイルパス) Then
                    ' This lands in the Catch below, which turns it into the download-error alert.
                    Throw New UnauthorizedAccessException("ファイルのパスが正しくありません。")
                End If

                Dim Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
                Response.Clear()
                Response.Buffer = True

                'レスポンスヘッダーセット
                Response.ContentType = "application/octet-stream"
                Response.ContentEncoding = System.Text.Encoding.GetEncoding("shift_jis")
                Response.AddHeader("content-disposition", "attachment; filename=" & System.Web.HttpUtility.UrlEncode(ファイル名))
                Response.TransmitFile(ファイルパス)

                ' Flush sends the file, and SuppressContent stops the page markup from being
                ' appended after it.
                Response.Flush()
                Response.SuppressContent = True

            Catch ex As Exception
                ' Here Response is the page property, because the local variable ends with the Try
                ' block. The headers are reset to HTML so the alert can render.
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
            ' After the export, 実行中 is hidden and the handler returns.
            CSV出力処理(Mn.複保F, 様式名称.Value)
            実行中.Hide()
            Exit Sub
        End If
        処理.Value = ""

    End Sub


End Class
