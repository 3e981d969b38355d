' Sets up the menu page's buttons and session state from the processing options the user has
' ticked. Prs_ClientCtrl first clears the browser-side confirm script on every form button and on
' the batch button. It then attaches Japanese confirm prompts that depend on which 処理 option is
' checked, and on SelStatus and g状況f(3) when 処理4 is checked. Prs_処理Ctrl copies the options and the
' SEL_ checkbox states into Mn and pm. It then saves them in Session under "HMENU2" and "Param".
Option Strict On
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    'ｸﾘｯｸｲﾍﾞﾝﾄ設定
    Private Sub Prs_ClientCtrl()

        様02.OnClientClick = ""
        様04.OnClientClick = ""
        様05.OnClientClick = ""
        様0600.OnClientClick = ""
        様0601.OnClientClick = ""
        様0602.OnClientClick = ""
        様0801F.OnClientClick = ""
        様0801FZ.OnClientClick = ""
        様0801.OnClientClick = ""
        様0802F.OnClientClick = ""
        様0802FZ.OnClientClick = ""
        様0802.OnClientClick = ""
        様0803F.OnClientClick = ""
        様0803.OnClientClick = ""
        様0804F.OnClientClick = ""
        様0804.OnClientClick = ""
        様0901F.OnClientClick = ""
        様0901.OnClientClick = ""
        様0902F.OnClientClick = ""
        様0902FZ.OnClientClick = ""
        様0902.OnClientClick = ""
        様0903F.OnClientClick = ""
        様0903.OnClientClick = ""
        様0904F.OnClientClick = ""
        様0904.OnClientClick = ""
        様070A.OnClientClick = ""
        様070AZ.OnClientClick = ""
        様0701.OnClientClick = ""
        様0701Z.OnClientClick = ""
        様0702.OnClientClick = ""
        様0702Z.OnClientClick = ""
        様0703.OnClientClick = ""
        様0703Z.OnClientClick = ""
        様1000.OnClientClick = ""
        様1001.OnClientClick = ""
        様1002.OnClientClick = ""
        様11.OnClientClick = ""
        様12.OnClientClick = ""
        様0100.OnClientClick = ""
        様0102.OnClientClick = ""
        交0304.OnClientClick = ""
        交0304B.OnClientClick = ""
        交0305.OnClientClick = ""
        交0305B.OnClientClick = ""

        一括処理.OnClientClick = ""

        ' Under 処理1 only 様02, 様0600, 様0703 and the batch button get an aggregation prompt. Every
        ' other button keeps the empty script set above, so it posts back without asking. A
        ' confirm that returns false cancels the postback.
        If 処理1.Checked = True Then

            様02.OnClientClick = "return confirm('「月報データ」の集計を行いますか？');"
            様0600.OnClientClick = "return confirm('「月報データ」の集計を行いますか？');"
            様0703.OnClientClick = "return confirm('「月報データ」の集計を行いますか？');"

            一括処理.OnClientClick = "return confirm('「月報データ」の一括集計を行います。\n" &
                                "※集計には時間が掛かる場合があります。" &
                                "終了のメッセージが表示されるまで、しばらくお待ち下さい。');"
        End If

        ' The batch button's script is overwritten by each later matching option. If 処理1, 処理3 and
        ' 処理4 were all checked, the 処理4 wording would be the one left.
        If 処理3.Checked = True Then
            一括処理.OnClientClick = "return confirm('一括チェック処理を行いますか？');"
        End If

        ' The prompt has four variants, chosen by two tests.
        If 処理4.Checked = True Then
            ' When SelStatus returns True, the prompt speaks of selected printing; otherwise it
            ' speaks of batch printing.
            If SelStatus() = True Then
                ' Only g状況f(3) = 1 gives the plain prompt. Any other value, for example 0, gives
                ' the wording that warns that check processing has not been completed.
                If g状況f(3) = 1 Then
                    一括処理.OnClientClick = "return confirm('選択印刷処理を行いますか？');"
                Else
                    一括処理.OnClientClick = "return confirm('チェック処理まで完了していませんが選択印刷処理を行いますか？');"
                End If
            Else
                ' This uses the same g状況f(3) test as the selected-printing branch, applied to the
                ' batch-printing wording.
                If g状況f(3) = 1 Then
                    一括処理.OnClientClick = "return confirm('一括印刷処理を行いますか？');"
                Else
                    一括処理.OnClientClick = "return confirm('チェック処理まで完了していませんが一括印刷処理を行いますか？');"
                End If
            End If
        End If

        ' Under 処理5 every form button that was cleared at the start gets its own CSV-output
        ' prompt. The batch button keeps whatever an earlier option set.
        If 処理5.Checked = True Then

            様02.OnClientClick = "return confirm('「様式第２」のＣＳＶ出力を行いますか？');"
            様04.OnClientClick = "return confirm('「様式第４」のＣＳＶ出力を行いますか？');"
            様05.OnClientClick = "return confirm('「様式第５」のＣＳＶ出力を行いますか？');"
            様0600.OnClientClick = "return confirm('「様式第６」のＣＳＶ出力を行いますか？');"
            様0601.OnClientClick = "return confirm('「様式第６－１」のＣＳＶ出力を行いますか？');"
            様0602.OnClientClick = "return confirm('「様式第６－２」のＣＳＶ出力を行いますか？');"
            様0801F.OnClientClick = "return confirm('「様式第８－１附表」のＣＳＶ出力を行いますか？');"
            様0801FZ.OnClientClick = "return confirm('「様式第８－１附表（続紙）」のＣＳＶ出力を行いますか？');"
            様0801.OnClientClick = "return confirm('「様式第８－１」のＣＳＶ出力を行いますか？');"
            様0802F.OnClientClick = "return confirm('「様式第８－２附表」のＣＳＶ出力を行いますか？');"
            様0802FZ.OnClientClick = "return confirm('「様式第８－２附表（続紙）」のＣＳＶ出力を行いますか？');"
            様0802.OnClientClick = "return confirm('「様式第８－２」のＣＳＶ出力を行いますか？');"
            様0803F.OnClientClick = "return confirm('「様式第８－３附表」のＣＳＶ出力を行いますか？');"
            様0803.OnClientClick = "return confirm('「様式第８－３」のＣＳＶ出力を行いますか？');"
            様0804F.OnClientClick = "return confirm('「様式第８－４附表」のＣＳＶ出力を行いますか？');"
            様0804.OnClientClick = "return confirm('「様式第８－４」のＣＳＶ出力を行いますか？');"
            様0901F.OnClientClick = "return confirm('「様式第９－１附表」のＣＳＶ出力を行いますか？');"
            様0901.OnClientClick = "return confirm('「様式第９－１」のＣＳＶ出力を行いますか？');"
            様0902F.OnClientClick = "return confirm('「様式第９－２附表」のＣＳＶ出力を行いますか？');"
            様0902FZ.OnClientClick = "return confirm('「様式第９－２附表（続紙）」のＣＳＶ出力を行いますか？');"
            様0902.OnClientClick = "return confirm('「様式第９－２」のＣＳＶ出力を行いますか？');"
            様0903F.OnClientClick = "return confirm('「様式第９－３附表」のＣＳＶ出力を行いますか？');"
            様0903.OnClientClick = "return confirm('「様式第９－３」のＣＳＶ出力を行いますか？');"
            様0904F.OnClientClick = "return confirm('「様式第９－４附表」のＣＳＶ出力を行いますか？');"
            様0904.OnClientClick = "return confirm('「様式第９－４」のＣＳＶ出力を行いますか？');"
            様070A.OnClientClick = "return confirm('「様式第７－Ａ／７－Ｂ」のＣＳＶ出力を行いますか？');"
            様070AZ.OnClientClick = "return confirm('「様式第７－Ａ（続紙）」のＣＳＶ出力を行いますか？');"
            様0701.OnClientClick = "return confirm('「様式第７－１」のＣＳＶ出力を行いますか？');"
            様0701Z.OnClientClick = "return confirm('「様式第７－１（続紙）」のＣＳＶ出力を行いますか？');"
            様0702.OnClientClick = "return confirm('「様式第７－２」のＣＳＶ出力を行いますか？');"
            様0702Z.OnClientClick = "return confirm('「様式第７－２（続紙）」のＣＳＶ出力を行いますか？');"
            様0703.OnClientClick = "return confirm('「様式第７－３／７－４」のＣＳＶ出力を行いますか？');"
            様0703Z.OnClientClick = "return confirm('「様式第７－３（続紙）」のＣＳＶ出力を行いますか？');"
            様1000.OnClientClick = "return confirm('「様式第１０」のＣＳＶ出力を行いますか？');"
            様1001.OnClientClick = "return confirm('「様式第１０－１」のＣＳＶ出力を行いますか？');"
            様1002.OnClientClick = "return confirm('「様式第１０－２」のＣＳＶ出力を行いますか？');"
            様11.OnClientClick = "return confirm('「様式第１１」のＣＳＶ出力を行いますか？');"
            様12.OnClientClick = "return confirm('「様式第１２」のＣＳＶ出力を行いますか？');"
            様0100.OnClientClick = "return confirm('「様式第１」のＣＳＶ出力を行いますか？');"
            様0102.OnClientClick = "return confirm('「様式第１－２」のＣＳＶ出力を行いますか？');"
            交0304.OnClientClick = "return confirm('「交付要綱様式第３－４」のＣＳＶ出力を行いますか？');"
            交0304B.OnClientClick = "return confirm('「交付要綱様式第３－４別紙」のＣＳＶ出力を行いますか？');"
            交0305.OnClientClick = "return confirm('「交付要綱様式第３－５」のＣＳＶ出力を行いますか？');"
            交0305B.OnClientClick = "return confirm('「交付要綱様式第３－５別紙」のＣＳＶ出力を行いますか？');"
        End If

    End Sub

    ''' <summary>
    ''' Must run after the options are set, since everything it stores is read from the controls'
    ''' current Checked values.
    ''' </summary>
    Private Sub Prs_処理Ctrl()
        Dim i As Integer


        ' 再設F becomes 1 when either 処理2 or 処理3 is checked; in every other case it becomes 0.
        If 処理2.Checked = True Or 処理3.Checked = True Then
            Mn.再設F = 1
        Else
            Mn.再設F = 0
        End If

        ' Each check overwrites 処理F, so if several options were checked the highest-numbered one
        ' wins. If none is checked, 処理F keeps its earlier value.
        If 処理1.Checked = True Then Mn.処理F = 1
        If 処理2.Checked = True Then Mn.処理F = 2
        If 処理3.Checked = True Then Mn.処理F = 3
        If 処理4.Checked = True Then Mn.処理F = 4
        If 処理5.Checked = True Then Mn.処理F = 5
        If 処理6.Checked = True Then Mn.処理F = 6

        ' 複保F always ends as 1 or 0, mirroring the 複保 checkbox.
        If 複保.Checked = True Then Mn.複保F = 1
        If 複保.Checked = False Then Mn.複保F = 0

        ' Entries run from 1 to 選択数, and index 0 is never written here. If 選択数 is 0 or less, the
        ' loop does not run and 選択F is not resized.
        For i = 1 To 選択数
            ' Growing with Preserve keeps the entries already written and leaves the upper bound
            ' at 選択数.
            ReDim Preserve Mn.選択F(i)
            ' The control ID is built with a three-digit number, so i = 7 looks up "SEL_007". IIf
            ' returns Object, and Option Strict On requires the CType to Integer.
            Mn.選択F(i) = CType(IIf(CType(Page.FindControl("SEL_" + i.ToString("000")), CheckBox).Checked = True, 1, 0), Integer)
        Next

        ' This runs only after 再設F, 処理F, 複保F and all 選択F entries have been set.
        Session("HMENU2") = Mn

        ' gikbn1 is 1 only when 処理4 and 複保 are both checked.
        If 処理4.Checked = True And 複保.Checked = True Then '帳票がある場合
            pm.gikbn1 = 1
        Else
            pm.gikbn1 = 0
        End If
        ' This records this page's file name in pm.
        pm.gmenu = "HMENU2.aspx"
        ' The remaining numeric and string kinds are reset to 0 and empty strings each time.
        pm.gikbn2 = 0 : pm.gikbn3 = 0
        pm.gskbn1 = "" : pm.gskbn2 = "" : pm.gskbn3 = ""

        ' pm is stored only after all of its fields have been assigned.
        Session("Param") = pm

    End Sub

End Class
