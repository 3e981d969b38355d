' Builds a CSV export for the chosen form inside a new per-request folder under the configured
' work path, then hands the file name and path back through hidden fields so the page can offer it
' for download. The form code in 様式.Value selects which FP writer runs, and FP.HENCNT is reset
' before that call and read after it to decide whether anything was written. The checkbox handler
' and SelStatus relabel the batch button from the SEL_ boxes, and PriSelSet turns a selection mode
' into a 0/1 array kept in Session("PriSel"). SysLock_Get reads the lock year from KLSYSLOCK for
' the user's prefecture and insurer and mirrors the result into pm.gLock.
Option Strict Off
Imports System.IO
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class HMENU2
    Inherits System.Web.UI.Page

    Private Structure MenuF
        Dim 処理F As Integer
        Dim 県計F As Integer
        Dim 複保F As Integer
        Dim 継続F As String
        Dim 再設F As Integer
        Dim 選択F() As Integer
    End Structure

    '（手打ち追加↓）
    '選択数はHMENU2.aspxのSEL_001～X数の数を記入して下さい。
    '（手打ち追加↑）

    Private Function CSV出力処理(ByVal 複数保険者 As Integer, ByVal 様式名 As String) As Boolean
        ' The result starts as False and only the success path sets it to True, so the no-data
        ' exit and the Catch both report failure.
        CSV出力処理 = False

        Const PROC_NAME = "ＣＳＶ出力処理"

        Dim nendo As String = ""
        Dim TCD As String = ""
        Dim HCD As String = ""
        Dim FP As New FPDCLASShcsvH30
        Dim bUseDB As Boolean = False
        Dim bTRNS As Boolean = False

        nendo = 年度_SV.Value
        ' Val keeps only the leading numeric part and Option Strict Off turns the number back into
        ' text, so "013" becomes "13" and an empty field becomes "0".
        TCD = Val(Me.TCD_SV.Value)
        HCD = Val(Me.HCD_SV.Value)

        Dim sWorkPath As String = ConfigurationManager.AppSettings("WorkPath")
        ' The folder name joins TCD and HCD with no separator, followed by the date, the time and
        ' a three-digit millisecond. With TCD "13", HCD "5" and a time of 14:03:07.042 it reads
        ' OUT_135_<yyyyMMdd>_140307042, so two requests get the same folder only within one
        ' millisecond.
        Dim sSubPath As String = "OUT" & "_" & TCD & HCD & "_" & DateTime.Now.ToString("yyyyMMdd") & "_" & DateTime.Now.ToString("HHmmss") & DateTime.Now.Millisecond.ToString("000")

        Try
            FP.DBJ.Connect("kokuho")

            ' This is set only after Connect succeeds, so the Finally block disconnects only a
            ' connection that was actually opened.
            bUseDB = True

            ' Both paths are normalised with GetFullPath, and the directory gets exactly one
            ' trailing separator. A CSV name such as "..\x.csv" resolves to WorkPath\x.csv, fails
            ' the prefix test and raises before any folder is created, and the Catch then shows
            ' that message.
            Dim sOutDir As String = Path.GetFullPath(sWorkPath & "\" & sSubPath).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
            Dim sOutFile As String = Path.GetFullPath(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value)
            If Not sOutFile.StartsWith(sOutDir, StringComparison.OrdinalIgnoreCase) Then
                Throw New ArgumentException("出力ファイル名が不正です。")
            End If

            ' The folder is created only after the name check passes, so a rejected name leaves
            ' nothing on disk.
            Directory.CreateDirectory(sWorkPath & "\" & sSubPath)

            ' The counter must be zeroed before the writer runs, because the check after the
            ' Select treats any nonzero value as rows written.
            FP.HENCNT = 0

            ' Codes ending in F1 or FZ1 call writers that take no 複数保険者 argument, while every
            ' other code passes it through. A code not listed calls nothing, so HENCNT stays 0 and
            ' the user gets the no-data message.
            Select Case 様式.Value
                Case "HY02"
                    Call FP.HY02CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY04"
                    Call FP.HY04CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY05"
                    Call FP.HY05CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY06"
                    Call FP.HY06CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0601"
                    Call FP.HY0601CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0602"
                    Call FP.HY0602CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0801F1"
                    Call FP.HY0801FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0801FZ1"
                    Call FP.HY0801FZCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0801"
                    Call FP.HY0801CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0802F1"
                    Call FP.HY0802FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0802FZ1"
                    Call FP.HY0802FZCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0802"
                    Call FP.HY0802CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0803F1"
                    Call FP.HY0803FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0803"
                    Call FP.HY0803CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0804F1"
                    Call FP.HY0804FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0804"
                    Call FP.HY0804CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0901F1"
                    Call FP.HY0901FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0901"
                    Call FP.HY0901CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0902F1"
                    Call FP.HY0902FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0902FZ1"
                    Call FP.HY0902FZCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0902"
                    Call FP.HY0902CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0903F1"
                    Call FP.HY0903FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0903"
                    Call FP.HY0903CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0904F1"
                    Call FP.HY0904FCV1(sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0904"
                    Call FP.HY0904CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY070A1"
                    Call FP.HY070ACV1(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY070AZ"
                    Call FP.HY070AZCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY07011"
                    Call FP.HY0701CV1(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0701Z"
                    Call FP.HY0701ZCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY07021"
                    Call FP.HY0702CV1(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0702Z"
                    Call FP.HY0702ZCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY07031"
                    Call FP.HY0703CV1(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0703Z"
                    Call FP.HY0703ZCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY10"
                    Call FP.HY10CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY1001"
                    Call FP.HY1001CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY1002"
                    Call FP.HY1002CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY11"
                    Call FP.HY11CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY12"
                    Call FP.HY12CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY01"
                    Call FP.HY01CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HY0102"
                    Call FP.HY0102CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HK0304"
                    Call FP.HK0304CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HK0304B"
                    Call FP.HK0304BCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HK0305"
                    Call FP.HK0305CV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)

                Case "HK0305B"
                    Call FP.HK0305BCV(複数保険者, sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value, nendo, TCD, HCD)
            End Select

            ' The no-data case returns False without logging, and Finally still disconnects. The
            ' folder created above is left in place.
            If FP.HENCNT = 0 Then
                MSG_STR.Value = "出力対象のデータが有りませんでした。"
                MSG_KBN.Value = "1"
                CSV出力処理 = False
                Exit Function
            End If

            ' These hidden fields, together with 処理 set to "ダウンロード", carry the file name and full
            ' path back to the page for the download step.
            DWNAME.Value = Me.CSV.Value
            DWPATH.Value = sWorkPath & "\" & sSubPath & "\" & Me.CSV.Value
            処理.Value = "ダウンロード"

            cm.Log_Put(userid.Value, nendo, nendo, HNM.Text, "変更申請", PROC_NAME & "　" & 様式名 & "（正常終了）", "")

            CSV出力処理 = True

        Catch ex As Exception
            ' A failure is logged before the message is shown, so the log records the attempt even
            ' when the writer throws partway through.
            cm.Log_Put(userid.Value, nendo, nendo, HNM.Text, "変更申請", PROC_NAME & "　" & 様式名 & "（失敗）", "")

            If bTRNS Then
                bTRNS = False
                FP.DBJ.RollbackTransaction()
            End If
            ' The exception text goes straight to the page's message field, with MSG_KBN "1" as on
            ' the no-data path.
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"

            CSV出力処理 = False
        Finally
            If bUseDB Then FP.DBJ.Disconnect()
        End Try
        Exit Function
    End Function

    Private Sub SEL_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SEL_001.CheckedChanged, SEL_002.CheckedChanged, SEL_003.CheckedChanged, SEL_004.CheckedChanged, SEL_005.CheckedChanged, SEL_006.CheckedChanged, SEL_007.CheckedChanged, SEL_044.CheckedChanged, SEL_008.CheckedChanged, SEL_009.CheckedChanged, SEL_010.CheckedChanged, SEL_011.CheckedChanged, SEL_012.CheckedChanged, SEL_013.CheckedChanged, SEL_014.CheckedChanged, SEL_015.CheckedChanged, SEL_016.CheckedChanged, SEL_017.CheckedChanged, SEL_018.CheckedChanged, SEL_019.CheckedChanged, SEL_020.CheckedChanged, SEL_021.CheckedChanged, SEL_022.CheckedChanged, SEL_023.CheckedChanged, SEL_024.CheckedChanged, SEL_025.CheckedChanged, SEL_026.CheckedChanged, SEL_027.CheckedChanged, SEL_028.CheckedChanged, SEL_029.CheckedChanged, SEL_030.CheckedChanged, SEL_031.CheckedChanged, SEL_032.CheckedChanged, SEL_033.CheckedChanged, SEL_034.CheckedChanged, SEL_035.CheckedChanged, SEL_036.CheckedChanged, SEL_037.CheckedChanged, SEL_038.CheckedChanged, SEL_039.CheckedChanged, SEL_040.CheckedChanged, SEL_041.CheckedChanged, SEL_042.CheckedChanged, SEL_043.CheckedChanged
        '選択後に一括処理ボタンラベルの更新
        Dim selF As Boolean
        ' The label shows "選択処理" while at least one box is ticked and reverts to "一括処理" when none
        ' are.
        selF = SelStatus()
        If (selF = True) Then
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
    End Sub

    Private Function SelStatus() As Boolean
        SelStatus = False
        Dim i As Integer
        ' Boxes are found by name with a three-digit index, so i = 7 looks up "SEL_007". The loop
        ' stops at the first ticked box, and only indexes 1 to 選択数 are checked.
        For i = 1 To 選択数
            If CType(Page.FindControl("SEL_" & (i).ToString("000")), CheckBox).Checked = True Then
                SelStatus = True
                Exit For
            End If
        Next i
    End Function

    ''' <summary>
    ''' wSel 0 marks every item, 999 copies the checkbox states, and any other value marks only that
    ''' index. For example, wSel 3 with 選択数 5 gives Sel(1..5) = 0,0,1,0,0.
    ''' </summary>
    Private Sub PriSelSet(ByVal wSel As Integer)

        Dim i As Integer

        If wSel = 0 Then
            For i = 1 To 選択数
                ' ReDim Preserve grows the array by one slot each pass, so it ends with upper
                ' bound 選択数 and keeps earlier values. Element 0 is never written here.
                ReDim Preserve Psel.Sel(i)
                Psel.Sel(i) = 1
            Next i   '次のiへ

        ElseIf wSel = 999 Then

            For i = 1 To 選択数
                ReDim Preserve Psel.Sel(i)

                If CType(Page.FindControl("SEL_" & (i).ToString("000")), CheckBox).Checked = True Then
                    Psel.Sel(i) = 1
                Else
                    Psel.Sel(i) = 0
                End If
            Next i   '次のiへ
        Else
            For i = 1 To 選択数
                ReDim Preserve Psel.Sel(i)

                If i = wSel Then
                    Psel.Sel(i) = 1
                Else
                    Psel.Sel(i) = 0
                End If
            Next i   '次のiへ
        End If

        ' The array is stored as the Psel object itself in the session, so later readers of
        ' "PriSel" see this selection.
        Session("PriSel") = Psel

    End Sub

    ''' <summary>
    ''' Returns 1 when the year is locked, otherwise 0, and mirrors the result into pm.gLock. Any
    ''' exception is swallowed. The result is then 1 (locked), and Session("Param") is not
    ''' rewritten.
    ''' </summary>
    Protected Function SysLock_Get() As Integer
        Dim objDBL As New OdbcDbIf
        Dim drDBL As Data.Odbc.OdbcDataReader = Nothing
        Dim SQL As String = ""
        Dim WK_YM As String = ""

        ' Both the return value and pm.gLock start as unlocked, so a missing row or an unreadable
        ' year leaves them at 0.
        SysLock_Get = 0

        pm.gLock = 0

        Try
            objDBL.ConnectKyo("klkyo")

            SQL = ""
            SQL += " select"
            SQL += " SELNETIX_YM"
            SQL += " from KLSYSLOCK"
            SQL += " where SELNETIX = 1"
            ' Only the user ID is quote-escaped. The prefecture number is concatenated as it
            ' stands, and the insurer code comes from a subquery on KLUSER for that user.
            SQL += "   and TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            SQL += "   and HCD = (select HCD from KLUSER where ID = '" & Replace(guserid, "'", "''") & "')"
            SQL += ";"

            drDBL = objDBL.ExecuteSql2(SQL, -1)
            If drDBL.HasRows = True Then
                ' Only the first matching row is read, even if several rows qualify.
                drDBL.Read()
                If IsDBNull(drDBL("SELNETIX_YM")) = False Then
                    ' The stored value gets "/01/01" appended, so a year Y becomes January 1 of Y.
                    ' A null value becomes an empty string, and IsDate then rejects it.
                    WK_YM = drDBL("SELNETIX_YM") & "/01/01"
                Else
                    WK_YM = ""
                End If
                If IsDate(WK_YM) = False Then
                    SysLock_Get = 0
                    pm.gLock = 0
                Else
                    ' The year counts as locked when that January 1 is on or after gﾈﾝﾄﾞ, and
                    ' unlocked when it falls earlier.
                    If Date.Parse(WK_YM) >= gﾈﾝﾄﾞ Then
                        SysLock_Get = 1
                        pm.gLock = 1
                    Else
                        SysLock_Get = 0
                        pm.gLock = 0
                    End If
                End If
            Else
                SysLock_Get = 0
                pm.gLock = 0
            End If

            ' The session copy of pm is refreshed only after the query finishes without error.
            Session("Param") = pm

        Catch ex As Exception
            SysLock_Get = 1
            pm.gLock = 1

        Finally
            ' Cleanup runs on every path, including when ConnectKyo itself fails. The reader is
            ' disposed first, then the connection wrapper is disposed and disconnected.
            If drDBL IsNot Nothing Then drDBL.Dispose()
            objDBL.Dispose()
            objDBL.Disconnect()

        End Try

    End Function

End Class
