' Tracks which numbered SEL_ check boxes are ticked, stores a selection array in session, writes a
' CSV export into a new timestamped work folder, and reads report and lock state from ODBC
' databases. Any check box change reruns SelStatus, which relabels the bulk button, while
' PriSelSet fills Psel.Sel from index 1 to 選択数 and publishes it as Session("PriSel"). CSV出力処理
' connects, creates the folder, resets HENCNT, dispatches on 様式.Value and then decides from HENCNT
' whether a download is offered. SysLock_Get returns the lock flag and also stores it in pm.gLock.
Imports System.Web.UI.WebControls

Partial Class HMENU1
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The sender is ignored: the label depends on all boxes from 1 to 選択数, not just the one that
    ''' fired, so unticking one box keeps "選択処理" while any other box is still ticked.
    ''' </summary>
    Private Sub SEL_CheckedChanged(sender As Object, e As EventArgs) _
        Handles SEL_001.CheckedChanged, SEL_002.CheckedChanged, SEL_003.CheckedChanged, SEL_004.CheckedChanged,
                SEL_005.CheckedChanged, SEL_006.CheckedChanged, SEL_007.CheckedChanged, SEL_044.CheckedChanged, SEL_008.CheckedChanged,
                        SEL_009.CheckedChanged, SEL_010.CheckedChanged, SEL_011.CheckedChanged, SEL_012.CheckedChanged, SEL_013.CheckedChanged,
                        SEL_014.CheckedChanged, SEL_015.CheckedChanged, SEL_016.CheckedChanged, SEL_017.CheckedChanged, SEL_018.CheckedChanged,
                        SEL_019.CheckedChanged, SEL_020.CheckedChanged, SEL_021.CheckedChanged, SEL_022.CheckedChanged, SEL_023.CheckedChanged,
                        SEL_024.CheckedChanged, SEL_025.CheckedChanged, SEL_026.CheckedChanged, SEL_027.CheckedChanged, SEL_028.CheckedChanged,
        SEL_029.CheckedChanged, SEL_030.CheckedChanged, SEL_031.CheckedChanged, SEL_032.CheckedChanged, SEL_033.CheckedChanged,
        SEL_034.CheckedChanged, SEL_035.CheckedChanged, SEL_036.CheckedChanged, SEL_037.CheckedChanged, SEL_038.CheckedChanged,
        SEL_039.CheckedChanged, SEL_040.CheckedChanged, SEL_041.CheckedChanged, SEL_042.CheckedChanged, SEL_043.CheckedChanged
        '*******************************************************
        '機能:チェックボックス変更
        '
        '引数:なし
        '
        '戻値:なし
        '*******************************************************

        '選択状態より一括処理ボタン文字変更(全選択かまたは個別選択)
        If SelStatus() = True Then
            一括処理.Text = "選択処理"
        Else
            一括処理.Text = "一括処理"
        End If
    End Sub

    ''' <summary>
    ''' Stops at the first ticked box. For example, with 選択数 = 3 and only SEL_002 ticked, it checks
    ''' 001 (False) and then 002 (True) and exits. When 選択数 is 0 the loop never runs and the result
    ''' stays False.
    ''' </summary>
    Private Function SelStatus() As Boolean
        '*******************************************************
        '機能:選択状態
        '
        '
        '戻り値:一つでもチェックされていればTrue.

        '*******************************************************
        SelStatus = False
        For wCnt As Integer = 1 To 選択数
            ' The "000" format pads the counter, so 7 becomes "SEL_007". Every number from 1 to
            ' 選択数 needs a matching control on the page; otherwise chk is Nothing and reading
            ' Checked raises NullReferenceException.
            Dim chk As CheckBox = Page.FindControl("SEL_" & wCnt.ToString("000"))
            If chk.Checked = True Then
                SelStatus = True
                Exit For
            End If
        Next wCnt

    End Function

    ''' <summary>
    ''' wSel picks the mode: 0 marks every slot 1, 999 copies each box's ticked state, and any other
    ''' value marks only that index. For example, wSel = 3 with 選択数 = 5 gives Sel(1..5) = 0,0,1,0,0.
    ''' A value outside 1..選択数 that is neither 0 nor 999 leaves all slots 0. Index 0 is never
    ''' written here.
    ''' </summary>
    Private Sub PriSelSet(wSel As Integer)
        '*******************************************************
        '機能:全選択
        '
        '
        '戻値:なし
        '*******************************************************
        Dim iii As Integer

        If wSel = 0 Then
            For iii = 1 To 選択数
                ' Resizing to iii on each pass means the final upper bound is exactly 選択数, so any
                ' longer array from an earlier call is cut back. Preserve keeps the values already
                ' written at lower indexes.
                ReDim Preserve Psel.Sel(iii)
                Psel.Sel(iii) = 1
            Next iii

        ElseIf wSel = 999 Then
            '一括処理
            For iii = 1 To 選択数
                ReDim Preserve Psel.Sel(iii)
                Dim chk As CheckBox = Page.FindControl("SEL_" & iii.ToString("000"))
                If chk.Checked = True Then
                    Psel.Sel(iii) = 1
                Else
                    Psel.Sel(iii) = 0
                End If
            Next iii
        Else
            For iii = 1 To 選択数
                ReDim Preserve Psel.Sel(iii)
                If iii = wSel Then
                    Psel.Sel(iii) = 1
                Else
                    Psel.Sel(iii) = 0
                End If
            Next iii
        End If

        ' The session entry is written only after every slot up to 選択数 has been set.
        Session("PriSel") = Psel
    End Sub

    'メニュー毎処理フラグ設定
    Private Structure MenuF
        Dim 処理F As Integer
        Dim 県計F As Integer
        Dim 複保F As Integer
        ''' <summary>
        ''' This is the only flag in the structure typed as String; the others are Integer.
        ''' </summary>
        Dim 継続F As String
        Dim 再設F As Integer
        ''' <summary>
        ''' It is declared without bounds, so it holds Nothing until something ReDims it.
        ''' </summary>
        Dim 選択F() As Integer
    End Structure



    ''****************************************************
    ''機能 :データセット
    ''
    ''
    ''戻り値:処理ステータス(True/エラーの場合False)
    ''****************************************************
    Private Function CSV出力処理(複数保険者 As Integer, 様式名 As String) As Boolean
        Dim wYYYY As String = ""
        Dim wTEMP As String = ""
        Dim wTEMP1 As String = ""
        ' A new instance is created for each export; both the DBJ connection and the HENCNT
        ' counter used below belong to it.
        Dim SELNETIX As New FPDCLASShcsvH30
        Dim flgDB接続 As Boolean = False
        Dim flgTR As Boolean = False

        '処理実行中は処理ボタンは選択不可(多重処理防止)
        CSV出力処理 = False

        wYYYY = 年度_SV.Value

        ' Val parses the leading number and the Double is turned back into a String, so "07"
        ' becomes "7" and text that does not start with a digit becomes "0". These strings go into
        ' both the folder name and the export calls.
        wTEMP = Val(TCD_SV.Value)
        wTEMP1 = Val(HCD_SV.Value)

        Dim wW出力フォルダ As String = System.Configuration.ConfigurationManager.AppSettings("WorkPath")

        ' The folder name joins the two codes, the date, then hours, minutes, seconds and
        ' three-digit milliseconds. For example, codes "7" and "12" at 14:05:09 and 42 ms give
        ' OUT_712_<yyyyMMdd>_140509042, so repeated exports do not share a folder.
        Dim CSV保存フォルダ名 As String = "OUT_" & wTEMP & wTEMP1 & "_" & Date.Now.ToString("yyyyMMdd") & "_" & Date.Now.ToString("HHmmss") & DateTime.Now.Millisecond.ToString("000")

        Try
            ' GetFileName drops any directory part, so "C:\x\a.csv" becomes "a.csv" and the file
            ' always lands inside the new folder.
            Dim wCSVファイル名 As String = System.IO.Path.GetFileName(CSV.Value)

            'データベース接続
            SELNETIX.DBJ.Connect("kokuho")
            ' The flag is set only after Connect returns, so Finally disconnects only a connection
            ' that was actually opened.
            flgDB接続 = True

            ' CreateDirectory also creates missing parent folders and does nothing if the folder
            ' already exists.
            System.IO.Directory.CreateDirectory(wW出力フォルダ & "\" & CSV保存フォルダ名)

            ' This counter is reset before dispatching because the test after the Select treats a
            ' value still 0 as "no data".
            SELNETIX.HENCNT = 0

            ' The F1 and FZ1 variants take no 複数保険者 argument. A form code that matches no Case
            ' calls nothing, so HENCNT stays 0 and the user sees the no-data message.
            Select Case 様式.Value
                Case "HY02"
                    SELNETIX.HY02CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY04"
                    SELNETIX.HY04CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY05"
                    SELNETIX.HY05CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY06"
                    SELNETIX.HY06CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0601"
                    SELNETIX.HY0601CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0602"
                    SELNETIX.HY0602CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0801F1"
                    SELNETIX.HY0801FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0801FZ1"
                    SELNETIX.HY0801FZCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0801"
                    SELNETIX.HY0801CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0802F1"
                    SELNETIX.HY0802FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0802FZ1"
                    SELNETIX.HY0802FZCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0802"
                    SELNETIX.HY0802CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0803F1"
                    SELNETIX.HY0803FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0803"
                    SELNETIX.HY0803CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0804F1"
                    SELNETIX.HY0804FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0804"
                    SELNETIX.HY0804CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0901F1"
                    SELNETIX.HY0901FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0901"
                    SELNETIX.HY0901CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0902F1"
                    SELNETIX.HY0902FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0902FZ1"
                    SELNETIX.HY0902FZCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0902"
                    SELNETIX.HY0902CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0903F1"
                    SELNETIX.HY0903FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0903"
                    SELNETIX.HY0903CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0904F1"
                    SELNETIX.HY0904FCV1(wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0904"
                    SELNETIX.HY0904CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY070A1"
                    SELNETIX.HY070ACV1(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY070AZ"
                    SELNETIX.HY070AZCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY07011"
                    SELNETIX.HY0701CV1(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0701Z"
                    SELNETIX.HY0701ZCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY07021"
                    SELNETIX.HY0702CV1(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0702Z"
                    SELNETIX.HY0702ZCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY07031"
                    SELNETIX.HY0703CV1(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0703Z"
                    SELNETIX.HY0703ZCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY10"
                    SELNETIX.HY10CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY1001"
                    SELNETIX.HY1001CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY1002"
                    SELNETIX.HY1002CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY11"
                    SELNETIX.HY11CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY12"
                    SELNETIX.HY12CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY01"
                    SELNETIX.HY01CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HY0102"
                    SELNETIX.HY0102CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HK0304"
                    SELNETIX.HK0304CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HK0304B"
                    SELNETIX.HK0304BCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HK0305"
                    SELNETIX.HK0305CV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
                Case "HK0305B"
                    SELNETIX.HK0305BCV(複数保険者, wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名, wYYYY, wTEMP, wTEMP1)
            End Select

            ' The empty folder is left in place. Finally still disconnects even though this Return
            ' is inside the Try.
            If SELNETIX.HENCNT = 0 Then
                MSG_STR.Value = "出力対象のデータが有りませんでした。"
                MSG_KBN.Value = "1"
                Return False
            End If

            ' These hidden fields carry the bare name and the full path the page uses to offer the
            ' download.
            DWNAME.Value = wCSVファイル名
            DWPATH.Value = wW出力フォルダ & "\" & CSV保存フォルダ名 & "\" & wCSVファイル名
            処理.Value = "ダウンロード"


            ' The success log entry is written before returning True, after the download fields
            ' are set.
            cm.Log_Put(userid.Value, wYYYY, wYYYY, HNM.Text, "変更申請", "ＣＳＶ出力処理" & "　" & 様式名 & "（正常終了）", "")

            Return True


        Catch ex As Exception
            ' Failures are logged with the form name, and the exception text is returned to the
            ' page through MSG_STR with MSG_KBN "1".
            cm.Log_Put(userid.Value, wYYYY, wYYYY, HNM.Text, "変更申請", "ＣＳＶ出力処理" & "　" & 様式名 & "（失敗）", "")
            If flgTR = True Then
                flgTR = False
                SELNETIX.DBJ.RollbackTransaction()
            End If
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"

            Return False
        Finally
            ' This runs after every Return in the Try and Catch, so each exit closes a connection
            ' that was opened.
            If flgDB接続 = True Then
                SELNETIX.DBJ.Disconnect()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Shows the newest successful report to the prefecture for year gﾈﾝﾄﾞ, or a red "未報告". It
    ''' returns True only when the query finishes; on an exception the message box appears, the
    ''' result stays False, and the label keeps its red default.
    ''' </summary>
    Private Function 県報告状態() As Boolean
        '集約都道府県別一覧表に有れば報告済み、無ければ未報告に表示
        Dim ODBC As New OdbcDbIf
        Dim flgDB接続 As Boolean = False
        Dim sqlTxt As String = ""
        Dim OdbcAdapter As System.Data.Odbc.OdbcDataReader = Nothing
        Dim 日付 As String = ""

        県報告状態 = False

        Try
            ' The label is reset before querying, so no row or any failure leaves it showing
            ' unreported.
            lbl報告.Text = "未報告"
            lbl報告.Style("color") = "#FF0000"

            '   データベースへ接続

            ODBC.Connect("kokuho")
            flgDB接続 = True
            ''****************************************************
            ''変更済だが県未報告の状態
            ''****************************************************

            ' 一覧データ取り出し
            sqlTxt = ""
            sqlTxt = sqlTxt & "SELECT 日付 FROM log情報"
            sqlTxt = sqlTxt & " WHERE 業務     = '変更申請'"
            sqlTxt = sqlTxt & "   AND NENDO    = '" & gﾈﾝﾄﾞ & "'"
            sqlTxt = sqlTxt & "   AND 動作内容 = '県への報告（成功）'"
            ' Newest first, so the single row read below is the latest success.
            sqlTxt = sqlTxt & " ORDER BY 日付 DESC"

            OdbcAdapter = ODBC.ExecuteSql2(sqlTxt, -1)

            If OdbcAdapter.HasRows = True Then
                OdbcAdapter.Read()
                日付 = OdbcAdapter("日付")
            End If
            If 日付 <> "" Then
                ' The stored text is parsed and redisplayed as yyyy/MM/dd in black, replacing the
                ' red default.
                lbl報告.Text = "報告済 " & Date.Parse(日付).ToString("yyyy/MM/dd")
                lbl報告.Style("color") = "#000000"
            End If
            OdbcAdapter.Dispose()

            Return True

        Catch ex As Exception
            JMsgBox("県報告状態 ", ex.Message)
        Finally
            ' Disconnect and Dispose run only when Connect succeeded.
            If flgDB接続 = True Then
                ODBC.Disconnect()
                ODBC.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Looks up SELNETIX_YM in KLSYSLOCK for the row with SELNETIX = 1, the prefecture number
    ''' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and the HCD of the current user. It returns 1 when the derived date is on or
    ''' after gﾈﾝﾄﾞ. No row, a null, or an unparsable value gives 0.
    ''' </summary>
    Protected Function SysLock_Get() As Integer
        '県数値集約システムのロック機能
        Dim ODBC As New OdbcDbIf
        Dim OdbcAdapter As System.Data.Odbc.OdbcDataReader = Nothing
        Dim sqlTxt As String = ""
        Dim wkロック年月 As String = ""

        '1=ロック
        SysLock_Get = 0
        ' Both the return value and pm.gLock start unlocked and are set together on every branch.
        pm.gLock = 0

        Try

            ' This connects to a separate database from the "kokuho" one used by the other
            ' methods.
            ODBC.ConnectKyo("klkyo")
            ' 一覧データ取り出し
            sqlTxt = ""
            sqlTxt = sqlTxt & " select"
            sqlTxt = sqlTxt & " SELNETIX_YM"
            sqlTxt = sqlTxt & " from KLSYSLOCK"
            sqlTxt = sqlTxt & " where SELNETIX = 1"
            sqlTxt = sqlTxt & "   and TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ' Single quotes in guserid are doubled, so O'X goes into the literal as O''X.
            sqlTxt = sqlTxt & "   and HCD = (select HCD from KLUSER where ID = '" & Replace(guserid, "'", "''") & "')"
            sqlTxt = sqlTxt & ";"
            OdbcAdapter = ODBC.ExecuteSql2(sqlTxt, -1)

            If OdbcAdapter.HasRows = True Then
                OdbcAdapter.Read()
                If IsDBNull(OdbcAdapter("SELNETIX_YM")) = False Then
                    ' SELNETIX_YM is widened to a full date by appending "/01/01". For example, a
                    ' year value Y becomes Y/01/01, i.e. January 1 of that year.
                    wkロック年月 = OdbcAdapter("SELNETIX_YM") & "/01/01"
                Else
                    wkロック年月 = ""
                End If

                ' A null column leaves the string empty, and IsDate("") is False, so that case is
                ' unlocked.
                If IsDate(wkロック年月) = False Then
                    SysLock_Get = 0
                    pm.gLock = 0
                ElseIf Date.Parse(wkロック年月) >= gﾈﾝﾄﾞ Then
                    SysLock_Get = 1
                    pm.gLock = 1
                Else
                    SysLock_Get = 0
                    pm.gLock = 0
                End If
            Else
                SysLock_Get = 0
                pm.gLock = 0
            End If
            ' The result is also kept in pm.gLock, on every path. Session("Param") is rewritten only
            ' when no exception occurs. Any exception is swallowed, so the function returns 1 (locked)
            ' and the session copy is not rewritten here.
            Session("Param") = pm

        Catch ex As Exception
            SysLock_Get = 1
            pm.gLock = 1
        Finally
            ' The reader is disposed only if the query got far enough to assign it.
            If OdbcAdapter IsNot Nothing Then
                OdbcAdapter.Dispose()
            End If
            ODBC.Dispose()
            ODBC.Disconnect()

        End Try

    End Function


End Class
