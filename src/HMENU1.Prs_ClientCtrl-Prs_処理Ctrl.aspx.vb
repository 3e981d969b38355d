' Sets up the browser-side confirmation dialogs for this menu page's buttons and saves the page's
' chosen processing mode and selections into session state. Both routines read the same
' processing-option controls 処理1 to 処理6. Prs_ClientCtrl first clears every button's OnClientClick
' and then assigns messages by option, so a later block overrides an earlier one. Prs_処理Ctrl
' copies the options, the 複保 flag and the 44 SEL_ checkboxes into Mn and Session("HMENU1"), then
' fills pm and stores it in Session("Param").
Option Explicit On
Option Strict On
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports SELNETIX.ClsCommon

Partial Public Class HMENU1
    Inherits System.Web.UI.Page

    'パラメータ用    
    'ローカル写し用

    '========================================================================================
    'パラメータ値設定
    Private Const 選択数 As Integer = 44

    '========================================================================================
    'クライアントｲﾍﾞﾝﾄ設定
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

        ' A button whose OnClientClick stays empty posts back with no prompt. Chr(92) is a
        ' backslash, so the script literal gets a \n escape and the dialog shows its second
        ' sentence on a new line.
        If 処理1.Checked = True Then
            様02.OnClientClick = "return confirm('「月報データ」の集計を行いますか？');"
            様0600.OnClientClick = "return confirm('「月報データ」の集計を行いますか？');"
            様0601.OnClientClick = "return confirm('「月報データ」・「別添データ」の集計を行いますか？');"
            様0602.OnClientClick = "return confirm('「別添データ」の集計を行いますか？');"
            様0703.OnClientClick = "return confirm('「月報データ」・「別添データ」の集計を行いますか？');"

            一括処理.OnClientClick = "return confirm('「月報データ」・「別添データ」の一括集計を行います。" & Chr(92) & "n※集計には時間が掛かる場合があります。終了のメッセージが表示されるまで、しばらくお待ち下さい。');"

        End If

        ' If 処理1 is also checked, this replaces the 一括処理 message set just above.
        If 処理3.Checked = True Then
            一括処理.OnClientClick = "return confirm('一括チェック処理を行いますか？');"
        End If

        If 処理4.Checked = True Then
            ' SelStatus() picks the wording: True gives the "selected print" message and False
            ' gives the "batch print" one.
            If SelStatus() = True Then
                ' When element 3 of g状況f equals 1, a plain prompt is used. Any other value gives
                ' the prompt that warns checking has not been completed.
                If g状況f(3) = 1 Then
                    一括処理.OnClientClick = "return confirm('選択印刷処理を行いますか？');"
                Else
                    一括処理.OnClientClick = "return confirm('チェック処理まで完了していませんが選択印刷処理を行いますか？');"
                End If
            Else
                ' Same test as the selected-print branch, with batch-print wording.
                If g状況f(3) = 1 Then
                    一括処理.OnClientClick = "return confirm('一括印刷処理を行いますか？');"
                Else
                    一括処理.OnClientClick = "return confirm('チェック処理まで完了していませんが一括印刷処理を行いますか？');"
                End If
            End If
        End If

        ' Gives each of the 44 buttons cleared above a CSV-output prompt and overwrites the 処理1
        ' prompts on the five buttons they share. 一括処理 is not touched here, so it keeps whatever
        ' an earlier block set, or stays empty.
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

    '========================================================================================
    '各種状況の設定
    Private Sub Prs_処理Ctrl()

        ' Or evaluates both operands. 再設F is 1 only for 処理2 or 処理3.
        If 処理2.Checked = True Or 処理3.Checked = True Then
            Mn.再設F = 1
        Else
            Mn.再設F = 0
        End If

        ' These Ifs are independent, so when several options are checked the highest-numbered one
        ' wins. For example, with 処理1 and 処理4 checked, 処理F ends as 4. If none is checked, 処理F
        ' keeps its earlier value.
        If 処理1.Checked = True Then
            Mn.処理F = 1
        End If
        If 処理2.Checked = True Then
            Mn.処理F = 2
        End If
        If 処理3.Checked = True Then
            Mn.処理F = 3
        End If
        If 処理4.Checked = True Then
            Mn.処理F = 4
        End If
        If 処理5.Checked = True Then
            Mn.処理F = 5
        End If
        If 処理6.Checked = True Then
            Mn.処理F = 6
        End If

        If 複保.Checked = True Then
            Mn.複保F = 1
        Else
            Mn.複保F = 0
        End If

        ' Builds the IDs SEL_001 to SEL_044 with the "000" format. For example, i = 7 gives
        ' "SEL_007".
        For i As Integer = 1 To 選択数
            ' Grows the array by one each pass while keeping earlier entries. This loop never
            ' writes index 0, and the final upper bound is always 44.
            ReDim Preserve Mn.選択F(i)
            ' Each SEL_nnn must be found by Page.FindControl as a CheckBox. Otherwise CType fails,
            ' or .Checked is read on Nothing. A checked box stores 1 and an unchecked box stores
            ' 0.
            Mn.選択F(i) = CInt(IIf(CType(Page.FindControl("SEL_" & i.ToString("000")), CheckBox).Checked = True, 1, 0))
        Next

        ' Runs after every Mn field above has been assigned, so the session entry includes them.
        Session("HMENU1") = Mn

        'パラメータの設定
        If 処理4.Checked = True And 複保.Checked = True Then
            ' Set to 1 only when 処理4 and 複保 are both checked.
            pm.gikbn1 = 1
        Else
            pm.gikbn1 = 0
        End If

        ' Records this page's own name as the menu.
        pm.gmenu = "HMENU1.aspx" 'ﾒﾆｭｰ名
        ' The remaining numeric and string fields are reset on every call, so earlier contents of
        ' pm are not carried over.
        pm.gikbn2 = 0
        pm.gikbn3 = 0
        pm.gskbn1 = ""
        pm.gskbn2 = ""
        pm.gskbn3 = ""
        ' Saved only after all pm fields are assigned.
        Session("Param") = pm

    End Sub

End Class
