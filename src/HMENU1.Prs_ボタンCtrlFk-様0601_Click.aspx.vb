' Drives the HMENU1 menu for the 複数保険者 path and for the 様02, 様04, 様05, 様0600 and 様0601 buttons.
' Each processing-mode option, 複保 and the insurer box end by rerunning Prs_ボタンCtrl; the insurer
' box first reruns Prs_有無Set and Prs_状況Set. A form click calls Prs_処理Ctrl first, then acts on
' whichever of 処理1, 処理2, 処理4, 処理5 and 処理6 is checked: building data through mae and kou,
' redirecting to the form's screen, printing, writing a CSV, or opening a formula PDF. Year,
' prefecture and insurer number are page-level fields copied into kou before each of its calls,
' and the insurer number is also kept in the session object pm.
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Puts the menu into the 複数保険者 state: the insurer box is locked and blanked, HNM shows a fixed
    ''' caption, and both timestamps are cleared. Controls are only switched on here, never off, so
    ''' anything this routine does not touch keeps the state it already had.
    ''' </summary>
    Private Sub Prs_ボタンCtrlFk()

        複数保険者設定.Enabled = True
        複数保険者設定.ForeColor = System.Drawing.Color.Green

        ' HCD is disabled and given the pale yellow background (255, 255, 192) so it reads as not
        ' editable; its text is emptied because no single insurer number applies in this mode.
        HCD.Enabled = False
        HCD.BackColor = Color.FromArgb(255, 255, 192)
        HCD.Text = ""
        ' HNM holds a fixed caption instead of an insurer name while this mode is active.
        HNM.Text = "複数保険者処理"

        ﾁｪｯｸ日時.Text = ""
        印刷日時.Text = ""

        ' Every flag from 1 to 99 is forced to 1, so each g有無f1 test below succeeds and every
        ' listed button is enabled whenever 処理4, 処理5 or 処理6 is checked. Index 0 is not touched.
        For ii As Integer = 1 To 99
            g有無f1(ii) = 1
        Next

        ' Buttons are enabled only for modes 処理4, 処理5 and 処理6; with only 処理1, 処理2 or 処理3 checked,
        ' this whole block is skipped. Each block below turns its button black.
        If 処理4.Checked = True Or 処理5.Checked = True Or 処理6.Checked = True Then

            ' Flag indices do not follow button order: 様0601 reads flag 55 and 様0801FZ reads 63.
            ' The SEL_ numbers run 001 to 043 by button position, except that SEL_044 sits at
            ' 様0801FZ. Keep each pairing when adding a button.
            If g有無f1(1) = 1 Then
                様02.Enabled = True
                様02.ForeColor = Color.Black
                ' A SEL_ box is enabled only in print mode 処理4; in modes 5 and 6 the button turns
                ' on but its checkbox keeps its current state.
                If 処理4.Checked = True Then
                    SEL_001.Enabled = True
                End If
            End If
            If g有無f1(2) = 1 Then
                様04.Enabled = True
                様04.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_002.Enabled = True
                End If
            End If
            If g有無f1(3) = 1 Then
                様05.Enabled = True
                様05.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_003.Enabled = True
                End If
            End If
            If g有無f1(4) = 1 Then
                様0600.Enabled = True
                様0600.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_004.Enabled = True
                End If
            End If
            If g有無f1(55) = 1 Then
                様0601.Enabled = True
                様0601.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_005.Enabled = True
                End If
            End If
            If g有無f1(56) = 1 Then
                様0602.Enabled = True
                様0602.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_006.Enabled = True
                End If
            End If
            If g有無f1(6) = 1 Then
                様0801F.Enabled = True
                様0801F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_007.Enabled = True
                End If
            End If
            If g有無f1(63) = 1 Then
                様0801FZ.Enabled = True
                様0801FZ.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_044.Enabled = True
                End If
            End If
            If g有無f1(10) = 1 Then
                様0801.Enabled = True
                様0801.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_008.Enabled = True
                End If
            End If
            If g有無f1(7) = 1 Then
                様0802F.Enabled = True
                様0802F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_009.Enabled = True
                End If
            End If
            If g有無f1(57) = 1 Then
                様0802FZ.Enabled = True
                様0802FZ.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_010.Enabled = True
                End If
            End If
            If g有無f1(37) = 1 Then
                様0802.Enabled = True
                様0802.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_011.Enabled = True
                End If
            End If
            If g有無f1(8) = 1 Then
                様0803F.Enabled = True
                様0803F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_012.Enabled = True
                End If
            End If
            If g有無f1(40) = 1 Then
                様0803.Enabled = True
                様0803.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_013.Enabled = True
                End If
            End If
            If g有無f1(9) = 1 Then
                様0804F.Enabled = True
                様0804F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_014.Enabled = True
                End If
            End If
            If g有無f1(43) = 1 Then
                様0804.Enabled = True
                様0804.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_015.Enabled = True
                End If
            End If
            If g有無f1(13) = 1 Then
                様0901F.Enabled = True
                様0901F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_016.Enabled = True
                End If
            End If
            If g有無f1(17) = 1 Then
                様0901.Enabled = True
                様0901.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_017.Enabled = True
                End If
            End If
            If g有無f1(14) = 1 Then
                様0902F.Enabled = True
                様0902F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_018.Enabled = True
                End If
            End If
            If g有無f1(58) = 1 Then
                様0902FZ.Enabled = True
                様0902FZ.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_019.Enabled = True
                End If
            End If
            If g有無f1(46) = 1 Then
                様0902.Enabled = True
                様0902.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_020.Enabled = True
                End If
            End If
            If g有無f1(15) = 1 Then
                様0903F.Enabled = True
                様0903F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_021.Enabled = True
                End If
            End If
            If g有無f1(49) = 1 Then
                様0903.Enabled = True
                様0903.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_022.Enabled = True
                End If
            End If
            If g有無f1(16) = 1 Then
                様0904F.Enabled = True
                様0904F.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_023.Enabled = True
                End If
            End If
            If g有無f1(52) = 1 Then
                様0904.Enabled = True
                様0904.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_024.Enabled = True
                End If
            End If
            If g有無f1(20) = 1 Then
                様070A.Enabled = True
                様070A.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_025.Enabled = True
                End If
            End If
            If g有無f1(59) = 1 Then
                様070AZ.Enabled = True
                様070AZ.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_026.Enabled = True
                End If
            End If
            If g有無f1(21) = 1 Then
                様0701.Enabled = True
                様0701.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_027.Enabled = True
                End If
            End If
            If g有無f1(60) = 1 Then
                様0701Z.Enabled = True
                様0701Z.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_028.Enabled = True
                End If
            End If
            If g有無f1(22) = 1 Then
                様0702.Enabled = True
                様0702.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_029.Enabled = True
                End If
            End If
            If g有無f1(61) = 1 Then
                様0702Z.Enabled = True
                様0702Z.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_030.Enabled = True
                End If
            End If
            If g有無f1(23) = 1 Then
                様0703.Enabled = True
                様0703.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_031.Enabled = True
                End If
            End If
            If g有無f1(62) = 1 Then
                様0703Z.Enabled = True
                様0703Z.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_032.Enabled = True
                End If
            End If
            If g有無f1(24) = 1 Then
                様1000.Enabled = True
                様1000.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_033.Enabled = True
                End If
            End If
            If g有無f1(25) = 1 Then
                様1001.Enabled = True
                様1001.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_034.Enabled = True
                End If
            End If
            If g有無f1(26) = 1 Then
                様1002.Enabled = True
                様1002.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_035.Enabled = True
                End If
            End If
            If g有無f1(27) = 1 Then
                様11.Enabled = True
                様11.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_036.Enabled = True
                End If
            End If
            If g有無f1(28) = 1 Then
                様12.Enabled = True
                様12.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_037.Enabled = True
                End If
            End If
            If g有無f1(30) = 1 Then
                様0100.Enabled = True
                様0100.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_038.Enabled = True
                End If
            End If
            If g有無f1(32) = 1 Then
                様0102.Enabled = True
                様0102.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_039.Enabled = True
                End If
            End If

            ' 交換分
            If g有無f1(31) = 1 Then
                交0304.Enabled = True
                交0304.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_040.Enabled = True
                End If
            End If
            If g有無f1(34) = 1 Then
                交0304B.Enabled = True
                交0304B.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_041.Enabled = True
                End If
            End If

            If g有無f1(33) = 1 Then
                交0305.Enabled = True
                交0305.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_042.Enabled = True
                End If
            End If

            If g有無f1(35) = 1 Then
                交0305B.Enabled = True
                交0305B.ForeColor = Color.Black
                If 処理4.Checked = True Then
                    SEL_043.Enabled = True
                End If
            End If

        End If

        ' 一括処理 is offered under 処理3 only while gLock is 0, but under 処理4 regardless of the lock.
        ' VB's And and Or evaluate both sides, which is harmless here because every operand is a
        ' plain read.
        If (処理3.Checked = True And gLock = 0) Or 処理4.Checked = True Then
            一括処理.Enabled = True
            一括処理.ForeColor = Color.Navy
        End If

        ' Only a gLock of exactly 1 hides 事業名設定; any other value, such as 0 or 2, shows it.
        If gLock = 1 Then
            事業名設定.Visible = False
        Else
            事業名設定.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Each processing-mode option reruns Prs_ボタンCtrl so the buttons follow the current choice;
    ''' none of these handlers calls Prs_ボタンCtrlFk directly.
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
    ''' <summary>
    ''' Switching between one insurer and several insurers recomputes the buttons.
    ''' </summary>
    Protected Sub 複保_CheckedChanged(sender As Object, e As EventArgs) Handles 複保.CheckedChanged

        Prs_ボタンCtrl()

    End Sub
    ''' <summary>
    ''' Input that is not a whole number in Integer range falls back to the last accepted insurer
    ''' number, so the CInt below receives digits. Full-width digits are narrowed first.
    ''' </summary>
    Protected Sub HCD_TextChanged(sender As Object, e As EventArgs) Handles HCD.TextChanged

        ' StrConv with Narrow and locale 0 turns full-width characters into half-width ones, e.g.
        ' "１２" becomes "12", before parsing.
        HCD.Text = StrConv(HCD.Text, VbStrConv.Narrow, 0)
        Dim hcdValue As Integer
        ' On a failed parse, e.g. an empty box or "ab", the previous number is written back; its
        ' Integer value converts implicitly to text, such as 12 to "12".
        If Integer.TryParse(HCD.Text, hcdValue) = False Then
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        End If
        ' The number is kept both in the page field and in pm; storing pm in Session("Param")
        ' carries it into later requests.
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(HCD.Text)
        pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = CInt(HCD.Text)
        Session("Param") = pm

        ' Padding to three digits gives a fixed display form: 7 becomes "007", 1234 stays "1234",
        ' and -5 shows as "-005".
        HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
        ' The padded text is concatenated into the filter, e.g. "HCD = 007", and whatever cm.Refer
        ' returns replaces HNM.
        HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

        ' After the number changes, the three refresh routines run in this order, ending with
        ' button control.
        Prs_有無Set()
        Prs_状況Set()
        Prs_ボタンCtrl()

    End Sub

    ''' <summary>
    ''' Handles the 様式２ button. Each checked mode block runs in turn, but the 処理2 block redirects.
    ''' Under .NET Framework, Response.Redirect ends the response, so blocks after it do not run in
    ''' that request.
    ''' </summary>
    Protected Sub 様02_Click(sender As Object, e As EventArgs) Handles 様02.Click

        Prs_処理Ctrl()
        '   データ作成
        If 処理1.Checked = True Then     ' 前期高齢者
            ' mae is opened before HEN前 and closed in Finally, so it is closed even when HEN前
            ' throws; kou below follows the same pattern.
            mae.Open()
            Try
                ' The first argument selects "HENY02" for this form. The remaining 0, Mn.複保F,
                ' StHcd組 and 887 are passed unchanged to han.HS画 below, so the build step and the
                ' screen step get the same parameters.
                mae.HEN前("HENY02", gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)
            Finally
                mae.Close()
            End Try

            kou.Open()
            Try
                ' kou keeps its own copies of year, prefecture and insurer number, so they are
                ' refreshed from the page fields before every call.
                kou.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kou.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kou.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' H02転 runs before H02更, and both receive the current Mn.複保F.
                kou.H02転(Mn.複保F)
                kou.H02更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, Mn.複保F, StHcd組, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "データ集計処理　様式２", "")

            ' Flags and status are refreshed before the message box, so the page already reflects
            ' the finished build when the message appears.
            Prs_有無Set()
            Prs_状況Set()
            JMsgBox("様式２", "データ集計処理が終了しました。")
        End If
        '   突合処理
        If 処理2.Checked = True Then
            ' With gLock other than 0, HEN前 and H02更 are skipped and the redirect below still
            ' happens.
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
                    ' Unlike data creation, H02更 gets 0 here instead of Mn.複保F, and H02転 is not
                    ' called.
                    kou.H02更(0)
                Finally
                    kou.Close()
                End Try
            End If
            Response.Redirect("H02画.aspx")
        End If
        '   印刷処理
        If 処理4.Checked = True Then
            ' The argument matches this form's position in Prs_ボタンCtrlFk, where 様02 pairs with
            ' SEL_001. 様04 passes 2, 様05 passes 3, 様0600 passes 4 and 様0601 passes 5.
            PriSelSet(1)
            Window_Open("HPRINT.aspx?P=H", "様式２印刷")

            ' HS印 takes the same parameters as HS画 minus the 0. It is called after the print
            ' window is requested, and only Prs_状況Set is rerun afterwards, not Prs_有無Set.
            han.HS印(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, Mn.複保F, StHcd組, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "印刷処理　様式２", "")

            Prs_状況Set()
        End If
        'パンチファイル作成
        If 処理5.Checked = True Then
            ' Arguments are the 複保 setting, the data code, the form title and the CSV file name.
            CSVFILE_NAME_SET(Mn.複保F, "HY02", "様式２", "変様2.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            ' gﾈﾝﾄﾞ formatted with "yyyy" yields its four-digit year, so the path is
            ' "PDF/H020000_" followed by that year and ".pdf".
            Window_Open("PDF/H020000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If
    End Sub

    ''' <summary>
    ''' 様04 has no 処理1 branch, so clicking it in data-creation mode runs only Prs_処理Ctrl. Its 処理2
    ''' rebuild uses "HENY051" with H04更(0).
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

            ' As with 様02, the redirect to H04画.aspx runs even when gLock skipped the rebuild.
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
    ''' <summary>
    ''' 様05 follows the same pattern as 様04: there is no data-creation branch, the rebuild uses
    ''' "HENY06" with H05更(0), and the print selection is 3.
    ''' </summary>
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

    ''' <summary>
    ''' 様0600 passes 1 and EdHcd市 as the last two arguments of HEN前, HS画 and HS印, instead of StHcd組
    ''' and 887. It shares the "HENY071" set with 様0601.
    ''' </summary>
    Protected Sub 様0600_Click(sender As Object, e As EventArgs) Handles 様0600.Click

        Prs_処理Ctrl()

        '   データ作成
        If 処理1.Checked = True Then     ' 前期高齢者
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
                ' H06転 then H06更, both with Mn.複保F, which is the same order as the 様02 build.
                kou.H06転(Mn.複保F)
                kou.H06更(Mn.複保F)
            Finally
                kou.Close()
            End Try

            ' HS画 gets the same 1 and EdHcd市 pair, so it matches the build above.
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
                    ' Here too the 処理2 rebuild passes 0 rather than Mn.複保F and skips the 転 step.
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
    ''' 様0601 uses the same "HENY071" set as 様0600, but with StHcd組 and 887 and its own H0601転 and
    ''' H0601更 steps. Its print selection is 5 and it redirects to H0601画.aspx.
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
            ' The file name uses an ASCII hyphen, "変様6-1.csv", while the title keeps the
            ' full-width "６－１".
            CSVFILE_NAME_SET(Mn.複保F, "HY0601", "様式６－１", "変様6-1.csv")
        End If
        '計算式表示
        If 処理6.Checked = True Then
            ' The PDF code for this form is H060100, next to the H060000 used by 様0600; the year
            ' suffix is built the same way.
            Window_Open("PDF/H060100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
        End If

    End Sub

End Class
