' Handles the buttons for forms 様式 7-3/4, 7-3続紙, 10, 10-1, 10-2, 11, 12, 1 and 1-2, and for 交付 3-4
' and its 別紙, each handler branching on which 処理 option is checked. Option 2 is the shared path:
' when gLock is 0 it opens mae and runs HEN前 for the form's key, closes it, then opens kou, copies
' the year, prefecture and insurer numbers onto it, runs the form's update calls and closes it. It
' then redirects to the form's screen whether or not the update ran; in 様0100_Click the range of
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ decides which screen. Option 4 sets a print selection, opens HPRINT.aspx, calls
' han.HS印 and logs, option 5 goes through CSVFILE_NAME_SET, and option 6 opens a formula PDF whose
' name depends on gﾈﾝﾄﾞ. Each handler passes one range pair to both mae.HEN前 and han: StHcd組 to
' 887, 1 to EdHcd市, or 1 to 887.
Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    '入力変数

    '画面IN/OUT
    Protected Sub 様0703_Click(sender As Object, e As EventArgs) Handles 様0703.Click
        ' Prs_処理Ctrl runs first in every handler, before any option is read. The option checks are
        ' separate If blocks rather than ElseIf, so several checked options run in turn, but
        ' Response.Redirect(url) in option 2 ends the response and stops the rest.
        Prs_処理Ctrl()
        ' Option 1 appears only in this handler. It does not consult gLock, and instead of
        ' redirecting it stays on the page, refreshing it through Prs_有無Set and Prs_状況Set and then
        ' showing a completion message.
        If 処理1.Checked Then
            mae.Open()
            Try
                ' Both HEN前 keys run inside one Open/Close span. The Finally runs Close even when
                ' a call throws, but the exception still propagates, so kou, han, the log and the
                ' message below are skipped.
                mae.HEN前("HENY08031", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                mae.HEN前("HENY08032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                mae.Close()
            End Try

            kou.Open()
            Try
                ' The year, prefecture and insurer numbers are copied onto kou before any update
                ' call. The calls themselves receive only Mn.複保F, or in option 2 the literal 0 and
                ' a loop index.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' Option 1 runs a short chain: 転, then only the closing 更13, 更23, 更33, 更43 and 更5
                ' steps, each given Mn.複保F. Option 2 rebuilds every stage and passes 0 instead.
                kou.H0703転(Mn.複保F)
                kou.H0703更13(Mn.複保F)
                kou.H0703更23(Mn.複保F)
                kou.H0703更33(Mn.複保F)
                kou.H0703更43(Mn.複保F)
                kou.H0703更5(Mn.複保F)
            Finally
                kou.Close()
            End Try

            ' HS画 gets the same StHcd組 to 887 pair as the HEN前 calls above.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式７－４", "")

            ' These refreshes run only after kou is closed and han has run, so they follow the
            ' finished aggregation.
            Prs_有無Set()
            Prs_状況Set()

            JMsgBox("様式７－４", "データ集計処理が終了しました。")
        End If

        ' When gLock is not 0, the mae and kou work is skipped, but the redirect below still opens
        ' the H0703 screen.
        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then
                mae.Open()
                Try
                    mae.HEN前("HENY08031", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    ' Option 2 adds the HENY08031A key. 様0703Z_Click runs that key on its own.
                    mae.HEN前("HENY08031A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The clear steps CL1, CL2 and Z CL1 run once, before the first stage.
                    kou.H0703更CL1(0)
                    kou.H0703更CL2(0)
                    kou.H0703Z更CL1(0)
                    ' The four stages share one pattern: H0703更DEL, then A and B for each index,
                    ' then the stage's "1" step, H0703更ST and the remaining steps. Indexes run 1
                    ' to 9 for stages 10 and 20 and 1 to 7 for stages 30 and 40, and the Z calls
                    ' are interleaved into stage 20.
                    kou.H0703更DEL()
                    For s As Integer = 1 To 9
                        kou.H0703更10A(0, s)
                        kou.H0703更10B(0, s)
                    Next
                    kou.H0703更11(0)
                    kou.H0703更ST()
                    kou.H0703更12(0)
                    kou.H0703更13(0)

                    kou.H0703更DEL()
                    For s As Integer = 1 To 9
                        kou.H0703更20A(0, s)
                        kou.H0703更20B(0, s)
                        kou.H0703Z更20A(0, s)
                        kou.H0703Z更20B(0, s)
                    Next
                    kou.H0703更21(0)
                    kou.H0703更212(0)
                    kou.H0703Z更21(0)
                    kou.H0703Z更212(0)
                    kou.H0703更ST()
                    kou.H0703更22(0)
                    kou.H0703Z更22(0)

                    ' H0703更23 appears twice, before and after H0703Z更23 to Z更25. 様0703Z_Click
                    ' uses the same Z更23-then-更23 order.
                    kou.H0703更23(0)
                    kou.H0703Z更23(0)
                    kou.H0703Z更24(0)
                    kou.H0703Z更25()

                    kou.H0703更23(0)

                    kou.H0703更DEL()
                    For s As Integer = 1 To 7
                        kou.H0703更30A(0, s)
                        kou.H0703更30B(0, s)
                    Next
                    kou.H0703更31(0)
                    kou.H0703更ST()
                    kou.H0703更32(0)
                    kou.H0703更33(0)

                    kou.H0703更DEL()
                    For s As Integer = 1 To 7
                        kou.H0703更40A(0, s)
                        kou.H0703更40B(0, s)
                    Next
                    kou.H0703更41(0)
                    kou.H0703更ST()
                    kou.H0703更42(0)
                    kou.H0703更43(0)

                    ' H0703更5 is the last update in options 1 and 2, and 様0703Z_Click also ends
                    ' with it.
                    kou.H0703更5(0)

                Finally
                    kou.Close()
                End Try
            End If

            ' With a single argument, Response.Redirect ends the response, so options 4 to 6 of
            ' this handler are never reached when option 2 is checked.
            Response.Redirect("H0703画.aspx")
        End If

        If 処理4.Checked Then '印刷
            ' Each print option passes its own PriSelSet value (31 here, then 32 to 41 in the
            ' handlers below) before opening HPRINT.aspx with P=H.
            PriSelSet(31)
            Window_Open("HPRINT.aspx?P=H", "様式７－３・４")

            ' HS印 gets the same range pair as this handler's HEN前 calls.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－３・４", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            ' The key passed here, HY07031, differs from the HENY keys given to HEN前 above.
            CSVFILE_NAME_SET(Mn.複保F, "HY07031", "様式７－３・４", "変様7-3_4.csv")
        End If

        If 処理6.Checked Then 'PDF
            ' The PDF path ends with gﾈﾝﾄﾞ formatted by "yyyy", so the file opened varies with
            ' gﾈﾝﾄﾞ. Every handler opens its PDF under the same 計算式表示 title.
            Window_Open("PDF/H070300_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様0703Z_Click(sender As Object, e As EventArgs) Handles 様0703Z.Click
        Prs_処理Ctrl()

        ' This handler has no option 1. Its option 2 runs only the HENY08031A key and the Z更23,
        ' 更23 and 更5 steps, in that order.
        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY08031A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0703Z更23(0)

                    kou.H0703更23(0)
                    kou.H0703更5(0)

                Finally
                    kou.Close()
                End Try

            End If

            ' The redirect is outside the gLock check, so a locked state opens the screen without
            ' updating.
            Response.Redirect("H0703Z画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(32)
            Window_Open("HPRINT.aspx?P=H", "様式７－３続紙")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－３続紙", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY0703Z", "様式７－３続紙", "変様7-3続.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H070300Z_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様1000_Click(sender As Object, e As EventArgs) Handles 様1000.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' This handler uses the pair 1 to EdHcd市 instead of StHcd組 to 887, here and in
                    ' HS印 below. 様11_Click does the same.
                    mae.HEN前("HENY11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H10更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H10画.aspx")
        End If

        '印刷
        If 処理4.Checked Then
            PriSelSet(33)
            Window_Open("HPRINT.aspx?P=H", "様式１０")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY10", "様式１０", "変様10.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H100000_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様1001_Click(sender As Object, e As EventArgs) Handles 様1001.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' This handler and the smaller ones below each run exactly one HEN前 key and
                    ' one kou update.
                    mae.HEN前("HENY111", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H1001更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H1001画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(34)
            Window_Open("HPRINT.aspx?P=H", "様式１０－１")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０－１", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY1001", "様式１０－１", "変様10-1.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H100100_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様1002_Click(sender As Object, e As EventArgs) Handles 様1002.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY112", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H1002更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H1002画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(35)
            Window_Open("HPRINT.aspx?P=H", "様式１０－２")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０－２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY1002", "様式１０－２", "変様10-2.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H100200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様11_Click(sender As Object, e As EventArgs) Handles 様11.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' As in 様1000_Click, both HEN前 and HS印 get the pair 1 to EdHcd市.
                    mae.HEN前("HENY12", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H11更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H11画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(36)
            Window_Open("HPRINT.aspx?P=H", "様式１１")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１１", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY11", "様式１１", "変様11.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H110000_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様12_Click(sender As Object, e As EventArgs) Handles 様12.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY13", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H12更(0)
                Finally
                    kou.Close()
                End Try

            End If

            Response.Redirect("H12画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(37)
            Window_Open("HPRINT.aspx?P=H", "様式１２")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY12", "様式１２", "変様12.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H120000_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 様0100_Click(sender As Object, e As EventArgs) Handles 様0100.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' 様式１ spans both ranges. HEN前 and HS印 get the pair 1 to 887, and the kou
                    ' updates below are split by which sub-range gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ falls in.
                    mae.HEN前("HENY01", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' The two range checks are independent Ifs, so a number inside both ranges
                    ' runs H01更1 and H01更2. For example, with EdHcd市 = 10 and StHcd組 = 20, a
                    ' number of 5 runs only H01更1, 25 runs only H01更2, and 15 runs neither.
                    If 1 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                        kou.H01更1(0)
                    End If

                    If StHcd組 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                        kou.H01更2(0)
                    End If

                Finally
                    kou.Close()
                End Try
            End If

            ' The first matching redirect ends the response, so H01画1 wins when both ranges match.
            ' If neither range matches, no redirect happens and the handler goes on to options 4
            ' to 6.
            If 1 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                Response.Redirect("H01画1.aspx")
            End If

            If StHcd組 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                Response.Redirect("H01画2.aspx")
            End If

        End If

        If 処理4.Checked Then '印刷
            PriSelSet(38)
            Window_Open("HPRINT.aspx?P=H", "様式１")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY01", "様式１", "変様1.csv")
        End If

        If 処理6.Checked Then 'PDF
            ' The PDF variant, S or K suffix, follows the same ranges. Both windows are requested
            ' when the ranges overlap, and none when the number is in neither.
            If 1 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                Window_Open("PDF/H010000S_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
            End If
            If StHcd組 <= gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                Window_Open("PDF/H010000K_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
            End If
        End If
    End Sub

    Protected Sub 様0102_Click(sender As Object, e As EventArgs) Handles 様0102.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' 様式１－２ uses the StHcd組 to 887 pair, whereas 様0100_Click uses 1 to 887.
                    mae.HEN前("HENY012", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.H0102更(0)
                Finally
                    kou.Close()
                End Try

            End If
            Response.Redirect("H0102画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(39)
            Window_Open("HPRINT.aspx?P=H", "様式１－２")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１－２", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HY0102", "様式１－２", "変様1-2.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/H010200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 交0304_Click(sender As Object, e As EventArgs) Handles 交0304.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' The 交付 handlers use HENK keys rather than HENY, with the StHcd組 to 887 pair.
                    mae.HEN前("HENK03", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.HK34更(0)
                Finally
                    kou.Close()
                End Try

            End If
            Response.Redirect("HK34画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(40)
            Window_Open("HPRINT.aspx?P=H", "交付３－４")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－４", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HK0304", "交付３－４", "変交3-4.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/HK30400_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub

    Protected Sub 交0304B_Click(sender As Object, e As EventArgs) Handles 交0304B.Click
        Prs_処理Ctrl()

        If 処理2.Checked Then
            'ロック確認
            If gLock = 0 Then

                mae.Open()
                Try
                    ' The B variant mirrors 交0304_Click with its own key, update, screen, print
                    ' value and CSV name.
                    mae.HEN前("HENK03B", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    kou.HK34B更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("HK34B画.aspx")
        End If

        If 処理4.Checked Then '印刷
            PriSelSet(41)
            Window_Open("HPRINT.aspx?P=H", "交付３－４別紙")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－４別紙", "")

            Prs_状況Set()
        End If

        If 処理5.Checked Then  'CSV
            CSVFILE_NAME_SET(Mn.複保F, "HK0304B", "交付３－４別紙", "変交3-4別.csv")
        End If

        If 処理6.Checked Then 'PDF
            Window_Open("PDF/HK30400B_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
        End If
    End Sub
End Class
