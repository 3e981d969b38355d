Imports System.IO
Imports System.Data.Odbc

Partial Public Class HFDMENU2
    Inherits System.Web.UI.Page

    Dim han As New ClsHan

#Region "初期処理"
    'ページロード時
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '初回ロード時（報告選択HFからのServer.Transferを含む）
        If IsPostBack = False Then
            'ﾊﾟﾗﾒｰﾀｰ情報を取得
            If Session("Param") Is Nothing Then
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
            End If

            ' These values are copied only on the first load. Postback handlers read hidden fields
            ' such as 年度_SV and TCD_SV instead.
            guserid = pm.guserid
            gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ '--年度
            gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ '--年月
            gdiv = pm.gdiv
            gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ '--都道府県
            gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ      '--保険者
            gmenu = pm.gmenu '--戻先メニュー
            gikbn1 = pm.gikbn1
            gikbn2 = pm.gikbn2
            gikbn3 = pm.gikbn3
            gskbn1 = pm.gskbn1
            gskbn2 = pm.gskbn2
            gskbn3 = pm.gskbn3

            bodyid.Style("background-color") = "#F0F8F1"

            運用.Value = cm.Refer("運用環境", "SYSTEM", "", "")
            userid.Value = guserid
            menu.Value = gmenu
            年度_SV.Value = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            TCD_SV.Value = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ

            '年度
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                年度.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度"
            Else
                年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            End If

            '都道府県
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TCD.Text is the two-digit form, for example "07", and is placed directly into the
            ' lookup condition.
            TNAME.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            TNM_SV.Value = TNAME.Text
            TNAME.ReadOnly = True

            圧縮ファイル.Checked = True
            圧縮ファイル.Enabled = False
            圧縮_SV.Value = "1"

            '都道府県の出力のみ
            入出1.Checked = True
            入出2.Checked = False
            入出2.Enabled = False
            処理1.Text = TNAME.Text & "のデータを作成します。"

            '報告選択HF（出力保険者の選択）から「実行」で戻った時は出力処理へ
            If Session("報告選択HF") IsNot Nothing Then
                ' The flag is removed so later loads do not repeat the output. Setting 処理 to
                ' "出力処理" makes the next Button3_Click run 出力処理.
                Session.Remove("報告選択HF")
                処理.Value = "出力処理"
            End If
        End If
    End Sub
#End Region

    '実行（出力する保険者を選んでから出力する）
    Protected Sub 実行ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 実行ボタン.Click
        If 年度_SV.Value = "" Then
            MSG_STR.Value = "指定年度エラー" & vbCrLf & vbCrLf & "処理する年度を指定して下さい。"
            MSG_KBN.Value = "1"
            Exit Sub
        End If
        ' The output runs only after 報告選択HF sends the user back, through the session flag checked
        ' in Page_Load.
        Response.Redirect("報告選択HF.aspx")
    End Sub

    '終了
    Protected Sub 終了_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了.Click
        Response.Redirect(menu.Value)
    End Sub

    ''' <summary>
    ''' Dispatches on the hidden 処理 value: "ダウンロード" sends the file and "出力処理" builds it. Each branch
    ''' clears 処理 first, so a repeated postback does nothing.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If 処理.Value = "ダウンロード" Then
            処理.Value = ""
            Dim sDWNAME As String = DWNAME.Value
            Dim sDWPATH As String = DWPATH.Value
            DWNAME.Value = ""
            DWPATH.Value = ""
            Try
                '作業フォルダ配下のファイルのみ
                Dim basePath As String = Path.GetFullPath(System.Configuration.ConfigurationManager.AppSettings("WorkPath") & "\")
                ' The full path must start with WorkPath plus a backslash. With WorkPath C:\work,
                ' C:\work\OUT_x\a.lzh passes but C:\workx\a.lzh fails.
                If Not Path.GetFullPath(sDWPATH).StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
                    Throw New UnauthorizedAccessException("ファイルのパスが正しくありません。")
                End If

                Dim FRes As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
                FRes.Clear()
                FRes.Buffer = True
                FRes.ContentType = "application/octet-stream"
                FRes.ContentEncoding = System.Text.Encoding.GetEncoding("shift_jis")
                FRes.AddHeader("content-disposition", "attachment; filename=" & System.Web.HttpUtility.UrlEncode(sDWNAME))
                FRes.TransmitFile(sDWPATH)
                FRes.Flush()
                ' SuppressContent after Flush keeps the page markup from being appended to the
                ' file.
                FRes.SuppressContent = True

            Catch ex As Exception
                MSG_STR.Value = ex.Message
                MSG_KBN.Value = "1"
            End Try
        ElseIf 処理.Value = "出力処理" Then
            処理.Value = ""
            Call 出力処理()
            実行中.Hide()
        Else
            処理.Value = ""
        End If

    End Sub

    '----------------------------------------------------------------------------------
    '   出力処理（県：001～201、報告選択した保険者毎に市町村：300～400、組合：500～595）
    '----------------------------------------------------------------------------------
    Private Function 出力処理() As Boolean
        Dim sv_nendo As String = 年度_SV.Value
        ' Val turns "7" into "07". Empty or non-numeric text gives "00".
        Dim sv_tcd As String = Val(TCD_SV.Value).ToString("00")
        Dim FD As New FPDCLASShH30
        Dim flgOpen_FD As Boolean = False
        Dim db As New OdbcDbIf
        Dim hcdList As New List(Of String)

        出力処理 = False

        Dim WorkPath As String = System.Configuration.ConfigurationManager.AppSettings("WorkPath")
        ' For example, prefecture 13 at 2020/05/01 12:34:56.789 gives the folder name
        ' "OUT_13000_20200501_123456789".
        Dim gGenpyoPath As String = "OUT_" & sv_tcd & "000_" & System.DateTime.Now.ToString("yyyyMMdd") & "_" & System.DateTime.Now.ToString("HHmmss") & System.DateTime.Now.Millisecond.ToString("000")
        Dim gPATH As String = WorkPath & "\" & gGenpyoPath
        Try
            '報告選択HFで選択した保険者
            db.Connect("kokuho")
            ' Reads insurers 1 to 887 flagged H_FPD = "1" for the prefecture. Each is kept as
            ' three digits, for example 5 becomes "005".
            Dim rd As OdbcDataReader = db.ExecuteSql2("SELECT HCD FROM 報告マスタ WHERE TCD = ? AND HCD >= 1 AND HCD <= 887 AND H_FPD = ? ORDER BY HCD", -1, New Object() {CInt(sv_tcd), "1"})
            Do While rd.Read
                hcdList.Add(CInt(rd("HCD")).ToString("000"))
            Loop
            ' The reader is closed and the connection dropped before FD opens its own connection.
            rd.Dispose()
            db.Disconnect()

            Dim DSN As String = "kokuho"
            ' A DSN in the session overrides the default "kokuho".
            If Session("DSN") IsNot Nothing Then DSN = CType(Session("DSN"), String)
            FD.Open(DSN)
            ' Records that FD is open, so Finally closes it only in that case.
            flgOpen_FD = True

            System.IO.Directory.CreateDirectory(gPATH)
            FD.HENCNT = 0 '件数初期化

            '県の公表データ
            For i As Integer = 1 To 201
                継続番号.Value = i.ToString("000")
                出力県(FD, sv_nendo, sv_tcd, gPATH)
            Next

            FD.WORK_SET("0") '☆WORKへのセット区分　0:計算用データ作成時 9:画面表示用のデータ作成時

            '保険者毎のデータ（保険者番号のフォルダ）
            For Each sv_hcd As String In hcdList
                ' Each insurer gets its own subfolder. Numbers 300 to 400 and 500 to 595 are
                ' written there, and 継続番号 shows the current number.
                System.IO.Directory.CreateDirectory(gPATH & "\" & sv_hcd)
                For i As Integer = 300 To 400
                    継続番号.Value = i.ToString("000")
                    出力市町村(FD, sv_nendo, sv_tcd, sv_hcd, gPATH & "\" & sv_hcd)
                Next
                For i As Integer = 500 To 595
                    継続番号.Value = i.ToString("000")
                    出力組合(FD, sv_nendo, sv_tcd, sv_hcd, gPATH & "\" & sv_hcd)
                Next
            Next
            継続番号.Value = ""

            ' Files are counted in all subfolders. When there are none, no archive is made and the
            ' work folder is left as it is.
            If Directory.GetFiles(gPATH, "*", SearchOption.AllDirectories).Length = 0 Then
                MSG_STR.Value = "出力対象のデータが有りませんでした。"
                MSG_KBN.Value = "1"
                Return False
            End If

            ' For example, prefecture "13" and year "2020/04/01" give "dh130002020.lzh".
            Dim WW_genpyouhozonfolder As String = "dh" & sv_tcd & "000" & Date.Parse(sv_nendo).ToString("yyyy") & ".lzh"

            'aは圧縮 -r1：フォルダーストレージ方式 -jp0：オリジナルパス保存 -c1：コメント保存しない
            Dim lzhKouhyou1 As String = """" & "a" & """"
            ' Each argument is wrapped in double quotes, so paths with spaces reach LHA32 whole.
            Dim lzhKouhyou2 As String = """" & "-r1 -jp0 -c1 -m1 -n1" & """"
            Dim lzhKouhyou3 As String = """" & gPATH & "\" & WW_genpyouhozonfolder & """"
            Dim lzhKouhyou4 As String = """" & gPATH & "\*.*" & """"

            ' LHA32.EXE is started from the application's bin folder, and the request waits until
            ' it exits.
            Dim lhaPS As Process = System.Diagnostics.Process.Start(System.Web.HttpContext.Current.Server.MapPath("./") + "/bin/LHA32.EXE", lzhKouhyou1 & " " & lzhKouhyou2 & " " & lzhKouhyou3 & " " & lzhKouhyou4)
            lhaPS.WaitForExit()

            Dim ReturnCode As Long = lhaPS.ExitCode
            lhaPS.Dispose()
            ' A non-zero exit code is turned into text by HFDMENU1.ErrorMessage_Unlha32, and no
            ' download is set up.
            If ReturnCode <> 0 Then
                MSG_STR.Value = "ファイルの圧縮に失敗しました。ERR:" & HFDMENU1.ErrorMessage_Unlha32(ReturnCode)
                MSG_KBN.Value = "1"
                Return False
            End If

            ' These values and 処理 = "ダウンロード" drive the next Button3_Click. The path lies under
            ' WorkPath, so it passes the check there.
            DWNAME.Value = WW_genpyouhozonfolder
            DWPATH.Value = gPATH & "\" & WW_genpyouhozonfolder
            処理.Value = "ダウンロード"

            '県状況（完了）の更新
            han.HSK完(CDate(sv_nendo), CInt(sv_tcd))

            cm.Log_Put(userid.Value, sv_nendo, sv_nendo, TNAME.Text, "変更申請", "データ出力処理（正常終了）", "")
            Return True

        Catch ex As System.Threading.ThreadAbortException

        Catch ex As Exception
            cm.Log_Put(userid.Value, sv_nendo, sv_nendo, TNAME.Text, "変更申請", "データ出力処理（失敗）", "")
            MSG_STR.Value = ex.Message
            MSG_KBN.Value = "1"
            Return False

        Finally
            db.Disconnect()
            ' FD is closed only if FD.Open succeeded. db.Disconnect also runs here when the query
            ' threw before its own disconnect.
            If flgOpen_FD = True Then FD.Close()

        End Try

    End Function

End Class
