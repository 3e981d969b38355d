' Click handlers for several form buttons share one pattern: Prs_処理Ctrl runs first, then each
' checked 処理 option selects an action. Option 2 rebuilds the form's data when gLock is 0. It runs
' mae.HEN前 with form-specific keys, then kou update methods, and then redirects to the form's
' screen page. Option 4 prints through HPRINT.aspx and writes a log entry, option 5 sets up a CSV
' export, and option 6 opens a per-year PDF. Every step reads the shared page state gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and Mn.複保F, plus the insurer-number bounds StHcd組, EdHcd市 and 887.
Imports System.Web.UI

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Only this handler has option 1, which recalculates without testing gLock and stays on this
    ''' page. Its option 2 runs the longest kou rebuild in the page.
    ''' </summary>
    Protected Sub 様0703_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0703.Click

        Prs_処理Ctrl()

        ' Each 処理 option is tested with its own If rather than ElseIf, so the blocks are
        ' independent. Option 1 neither redirects nor returns, so control continues into the later
        ' option checks.
        If 処理1.Checked = True Then

            '前データ
            mae.Open()
            ' Try/Finally closes mae even when HEN前 throws. The exception still propagates, so the
            ' kou updates, han call, log entry and message below are then skipped.
            Try
                ' The two HEN前 keys run in this order with Mn.複保F and the StHcd組..887 insurer
                ' range. Option 2 below runs the same two keys and then an A variant.
                mae.HEN前("HENY08031", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                mae.HEN前("HENY08032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                mae.Close()
            End Try

            ' kou is opened only after mae has been closed, so the two are never open at the same
            ' time in this handler.
            kou.Open()
            Try
                ' The year, prefecture and insurer keys are copied onto kou before any update
                ' call, because the update calls themselves receive only Mn.複保F or 0.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' Runs the 転 step first, then updates 13, 23, 33, 43 and 5 in that order, each
                ' given Mn.複保F. Option 2 passes 0 to its updates instead.
                kou.H0703転(Mn.複保F)
                kou.H0703更13(Mn.複保F)
                kou.H0703更23(Mn.複保F)
                kou.H0703更33(Mn.複保F)
                kou.H0703更43(Mn.複保F)
                kou.H0703更5(Mn.複保F)
            Finally
                kou.Close()
            End Try

            ' han.HS画 runs after kou is closed and takes the same StHcd組..887 range as the HEN前
            ' calls above.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式７－４", "")

            ' Both refresh calls run after the log entry and before JMsgBox, so the flags and
            ' status are reset on the same postback that shows the completion message.
            Call Prs_有無Set()
            Call Prs_状況Set()

            Call JMsgBox("様式７－４", "データ集計処理が終了しました。")


        End If


        If 処理2.Checked = True Then

            ' When gLock is not 0 the whole rebuild is skipped, but the redirect below still runs,
            ' so the screen page opens without a recalculation.
            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY08031", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    mae.HEN前("HENY08032", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                    ' HENY08031A is added after the two keys that option 1 uses. 様0703Z_Click runs
                    ' this key on its own.
                    mae.HEN前("HENY08031A", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' After the CL clears, the rebuild has four stages (10s, 20s, 30s, 40s). Each
                    ' stage opens with H0703更DEL, and within each stage H0703更ST separates its
                    ' first numbered steps from its later ones. H0703更5 runs once at the very end.
                    kou.H0703更CL1(0)
                    kou.H0703更CL2(0)
                    kou.H0703Z更CL1(0)
                    kou.H0703更DEL()
                    ' For each i from 1 to 9 the A step runs before the B step, giving A1, B1, A2,
                    ' B2 … A9, B9: 18 calls.
                    For i As Integer = 1 To 9
                        kou.H0703更10A(0, i)
                        kou.H0703更10B(0, i)
                    Next
                    kou.H0703更11(0)
                    kou.H0703更ST()
                    kou.H0703更12(0)
                    kou.H0703更13(0)
                    kou.H0703更DEL()
                    ' In this stage each i makes four calls, the plain A and B steps followed by
                    ' their Z variants, so the loop makes 36 calls.
                    For i As Integer = 1 To 9
                        kou.H0703更20A(0, i)
                        kou.H0703更20B(0, i)
                        kou.H0703Z更20A(0, i)
                        kou.H0703Z更20B(0, i)
                    Next
                    ' The plain and Z versions of steps 21 and 212 all run before H0703更ST,
                    ' matching the stage-10 layout where step 11 precedes ST.
                    kou.H0703更21(0)
                    kou.H0703更212(0)
                    kou.H0703Z更21(0)
                    kou.H0703Z更212(0)
                    kou.H0703更ST()
                    kou.H0703更22(0)
                    kou.H0703Z更22(0)
                    kou.H0703更23(0)
                    kou.H0703Z更23(0)
                    kou.H0703Z更24(0)
                    ' H0703Z更25 is the only stage-20 step without an argument. 更23 is called once
                    ' more after it, as the last call of this stage.
                    kou.H0703Z更25()
                    kou.H0703更23(0)
                    kou.H0703更DEL()
                    ' Stages 30 and 40 loop only from 1 to 7, so each makes 14 A/B calls, against
                    ' 18 in stage 10.
                    For i As Integer = 1 To 7
                        kou.H0703更30A(0, i)
                        kou.H0703更30B(0, i)
                    Next
                    kou.H0703更31(0)
                    kou.H0703更ST()
                    kou.H0703更32(0)
                    kou.H0703更33(0)
                    kou.H0703更DEL()
                    For i As Integer = 1 To 7
                        kou.H0703更40A(0, i)
                        kou.H0703更40B(0, i)
                    Next
                    kou.H0703更41(0)
                    kou.H0703更ST()
                    kou.H0703更42(0)
                    kou.H0703更43(0)
                    ' H0703更5 runs once, after all four stages, which is the same place it holds
                    ' at the end of option 1.
                    kou.H0703更5(0)
                Finally
                    ' Closing in Finally keeps kou from staying open when any of the many update
                    ' calls above throws.
                    kou.Close()
                End Try

            End If

            ' Response.Redirect(url) ends the current response, so when option 2 is checked none
            ' of the later option blocks in this handler are reached.
            Response.Redirect("H0703画.aspx")

        End If


        If 処理4.Checked = True Then

            ' The print URL is identical in every handler, so the PriSelSet value (31 to 41, a
            ' different one per handler) is the only thing here that distinguishes the forms.
            Call PriSelSet(31)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－３・４")

            ' han.HS印 gets the same StHcd組..887 range as this form's HEN前 calls. The print log
            ' entry is written after it.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－３・４", "")

            ' Only Prs_状況Set is refreshed after printing. Option 1 also refreshes Prs_有無Set.
            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            ' CSVFILE_NAME_SET receives Mn.複保F, a form key, a title and the download file name.
            ' This key, HY07031, is separate from the HEN前 keys used above.
            CSVFILE_NAME_SET(Mn.複保F, "HY07031", "様式７－３・４", "変様7-3_4.csv")

        End If

        If 処理6.Checked = True Then
            ' ToString("yyyy") inserts the four-digit year of gﾈﾝﾄﾞ, so each year's file has its
            ' own name.
            Window_Open("PDF/H070300_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The continuation-sheet button offers options 2, 4, 5 and 6 only. Its rebuild runs the single
    ''' HENY08031A key and three kou updates.
    ''' </summary>
    Protected Sub 様0703Z_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0703Z.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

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
                    ' Z更23 runs before 更23, and 更5 comes last, which is the same relative order
                    ' these three have in 様0703_Click's full rebuild.
                    kou.H0703Z更23(0)
                    kou.H0703更23(0)
                    kou.H0703更5(0)
                Finally
                    kou.Close()
                End Try

            End If

            ' The redirect is outside the gLock test, so it runs whether or not the rebuild ran.
            Response.Redirect("H0703Z画.aspx")

        End If


        If 処理4.Checked = True Then

            ' This handler uses print selection 32, one above the 31 used by 様0703_Click.
            Call PriSelSet(32)
            Call Window_Open("HPRINT.aspx?P=H", "様式７－３続紙")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式７－３続紙", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY0703Z", "様式７－３続紙", "変様7-3続.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H070300Z_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Form 10 works on the 1..EdHcd市 insurer range rather than StHcd組..887. Both HEN前 and HS印
    ''' receive that pair.
    ''' </summary>
    Protected Sub 様1000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様1000.Click

        Prs_処理Ctrl()


        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY11", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, EdHcd市)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' A single kou update call makes up this form's whole rebuild.
                    kou.H10更(0)
                Finally
                    kou.Close()
                End Try
            End If

            Response.Redirect("H10画.aspx")

        End If


        If 処理4.Checked = True Then

            Call PriSelSet(33)
            Call Window_Open("HPRINT.aspx?P=H", "様式１０")

            ' HS印 uses 1..EdHcd市 here as well, so printing covers the same range as the rebuild.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY10", "様式１０", "変様10.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H100000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The flow matches 様1000_Click, but this handler uses the StHcd組..887 range and its own
    ''' HENY111 key.
    ''' </summary>
    Protected Sub 様1001_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様1001.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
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


        If 処理4.Checked = True Then

            Call PriSelSet(34)
            Call Window_Open("HPRINT.aspx?P=H", "様式１０－１")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０－１", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY1001", "様式１０－１", "変様10-1.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H100100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The flow is the same as 様1001_Click, with key HENY112, update H1002更, print selection 35 and
    ''' its own file names.
    ''' </summary>
    Protected Sub 様1002_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様1002.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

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


        If 処理4.Checked = True Then

            Call PriSelSet(35)
            Call Window_Open("HPRINT.aspx?P=H", "様式１０－２")
            '== LOG ====================================
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１０－２", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY1002", "様式１０－２", "変様10-2.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H100200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Like 様1000_Click, this handler passes the 1..EdHcd市 range to both HEN前 and HS印.
    ''' </summary>
    Protected Sub 様11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様11.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then
                mae.Open()
                Try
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


        If 処理4.Checked = True Then

            Call PriSelSet(36)
            Call Window_Open("HPRINT.aspx?P=H", "様式１１")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, EdHcd市)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１１", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY11", "様式１１", "変様11.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H110000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' This handler uses the StHcd組..887 range with key HENY13 and a single H12更 update.
    ''' </summary>
    Protected Sub 様12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様12.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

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


        If 処理4.Checked = True Then

            Call PriSelSet(37)
            Call Window_Open("HPRINT.aspx?P=H", "様式１２")

            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１２", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY12", "様式１２", "変様12.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H120000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' Form 1 spans both ranges. HEN前 and HS印 receive 1..887, and the kou update, redirect target
    ''' and PDF are chosen by where gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ falls.
    ''' </summary>
    Protected Sub 様0100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0100.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY01", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, 1, 887)
                Finally
                    mae.Close()
                End Try

                kou.Open()
                Try
                    kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                    kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                    kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                    ' Numbers in 1..EdHcd市 get H01更1 and numbers in StHcd組..887 get H01更2. A
                    ' number in neither range gets no update at all.
                    If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                        kou.H01更1(0)
                    End If
                    If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= StHcd組 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                        kou.H01更2(0)
                    End If
                Finally
                    kou.Close()
                End Try

            End If 'gLock = 0 Then

            ' A number in both ranges would redirect to H01画1 and end the response, so H01画2 is
            ' never reached. A number in neither range redirects nowhere, so control continues to
            ' options 4 to 6.
            If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                Response.Redirect("H01画1.aspx")
            End If

            If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= StHcd組 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                Response.Redirect("H01画2.aspx")
            End If

        End If


        If 処理4.Checked = True Then

            Call PriSelSet(38)
            Call Window_Open("HPRINT.aspx?P=H", "様式１")

            '== LOG ====================================
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, 1, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY01", "様式１", "変様1.csv")

        End If

        If 処理6.Checked = True Then

            ' The PDF suffix S belongs to the 1..EdHcd市 range and K to StHcd組..887. A number in
            ' both ranges calls Window_Open twice, and a number in neither opens nothing.
            If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= 1 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= EdHcd市 Then
                Window_Open("PDF/H010000S_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
            End If

            If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ >= StHcd組 And gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ <= 887 Then
                Window_Open("PDF/H010000K_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Form 1-2 uses only the StHcd組..887 range, with key HENY012 and the single update H0102更.
    ''' </summary>
    Protected Sub 様0102_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 様0102.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENY012", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)   'StHcd組:887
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


        If 処理4.Checked = True Then

            ' Print selection 39 follows the 38 used by 様0100_Click.
            Call PriSelSet(39)
            Call Window_Open("HPRINT.aspx?P=H", "様式１－２")

            '== LOG ====================================
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式１－２", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HY0102", "様式１－２", "変様1-2.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/H010200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The 交付 handlers follow the same flow. This one uses HENK03 and HK34更. Their CSV keys start
    ''' with HK, and their PDFs are named HK30400.
    ''' </summary>
    Protected Sub 交0304_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 交0304.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENK03", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)   'StHcd組:887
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


        If 処理4.Checked = True Then

            Call PriSelSet(40)
            Call Window_Open("HPRINT.aspx?P=H", "交付３－４")

            '== LOG ====================================
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－４", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HK0304", "交付３－４", "変交3-4.csv")

        End If

        If 処理6.Checked = True Then
            Window_Open("PDF/HK30400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

    ''' <summary>
    ''' The separate-sheet variant of 交0304_Click differs only in its keys (HENK03B, HK34B更), its
    ''' screen page, print selection 41 and its file names.
    ''' </summary>
    Protected Sub 交0304B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 交0304B.Click

        Prs_処理Ctrl()

        If 処理2.Checked = True Then

            If gLock = 0 Then

                mae.Open()
                Try
                    mae.HEN前("HENK03B", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)   'StHcd組:887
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


        If 処理4.Checked = True Then

            Call PriSelSet(41)
            Call Window_Open("HPRINT.aspx?P=H", "交付３－４別紙")

            '== LOG ====================================
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　交付３－４別紙", "")

            Call Prs_状況Set()

        End If

        If 処理5.Checked = True Then

            CSVFILE_NAME_SET(Mn.複保F, "HK0304B", "交付３－４別紙", "変交3-4別.csv")

        End If

        If 処理6.Checked = True Then
            ' The B suffix keeps this PDF's name apart from the HK30400 file that 交0304_Click
            ' opens for the same year.
            Window_Open("PDF/HK30400B_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

  End Class
