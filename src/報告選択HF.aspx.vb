' Code-behind for a report-selection page that shows 22 rows in each of three groups. On first
' load it copies the session's Param_Struct into page fields, builds a check key, locks the row
' text boxes and draws the screen with GAMEN_DISP. The page buttons redraw it with GAMEN_DISP. The
' run button saves through GAMEN_UPDATE on an ODBC connection, sets a session flag and transfers
' to HFDMENU2.aspx, while the interrupt button transfers there without saving.
Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Microsoft.VisualBasic
Imports System.Web.UI.HtmlControls

Partial Public Class 報告選択HF
    Inherits System.Web.UI.Page


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim K As Integer = 0
        Dim R As Integer = 0

        If IsPostBack = False Then
            '初回表示時の処理

            'セッション情報を取得
            If Session.Item("Param") Is Nothing Then
                ' Redirect ends the request here, so the copying below never runs with a Nothing
                ' pm.
                Response.Redirect("../KLKYO/login.aspx?mode=timeout")
            Else
                pm = CType(Session("Param"), ClsCommon.Param_Struct)
            End If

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

            ' Joins fixed-width parts: the prefecture number is padded to 2 digits, the insurer to
            ' 3 and gdiv to 2, so 5, 7 and 3 become "05", "007" and "03".
            gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")

            NENDO.Value = CStr(pm.gﾈﾝﾄﾞ)
            bodyid.Style.Item("background-color") = "#F0F8F1"

            '読み取り専用項目の設定
            For K = 1 To 3
                ' Every name from "HCD101" to "印刷F322" must exist as a TextBox, or CType of a
                ' Nothing result fails on .ReadOnly; for example, K=2 and R=7 gives "HCD207".
                For R = 1 To 22
                    CType(Page.FindControl("HCD" & K & R.ToString("00")), TextBox).ReadOnly = True
                    CType(Page.FindControl("HNM" & K & R.ToString("00")), TextBox).ReadOnly = True
                    CType(Page.FindControl("H_FPDV" & K & R.ToString("00")), TextBox).ReadOnly = True
                    CType(Page.FindControl("印刷F" & K & R.ToString("00")), TextBox).ReadOnly = True
                Next
            Next

            TCD_INI.Value = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00").ToUpper
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, "")

            ' These hidden fields are set before the first GAMEN_DISP call; the page buttons later
            ' call it with 1 and 2.
            NOW_PAGE.Value = "1"
            LAST_HCD.Value = ""

            '画面表示
            GAMEN_DISP(0)

            ' ボタンに確認のアラートを表示
            実行ボタン.OnClientClick = "return confirm('実行してもよろしいですか？');"

        End If

        If IsPostBack Then
            'ポストバック
        End If
    End Sub
    '****************************************************
    '* 登録ボタンクリックイベント                          *
    '****************************************************
    Protected Sub 実行ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 実行ボタン.Click
        Dim db As New OdbcDbIf
        Dim blnConnect As Boolean = False

        ' Server.Transfer runs HFDMENU2.aspx and then ends this request by aborting the thread.
        ' The Catch lets that abort pass, so the Finally closes the connection only after the
        ' next page has run.
        Try
            ''サーバーに接続
            db.Connect("kokuho")
            ' Set only after Connect succeeds, so Finally disconnects only a connection that was
            ' opened.
            blnConnect = True

            '画面更新
            GAMEN_UPDATE(db)

            'HF制度管理仮登録画面へ遷移するための値をｾｯｼｮﾝに格納
            Session.Add("報告選択HF", "OK")
            'セッションへ格納してから遷移
            Server.Transfer("HFDMENU2.aspx")

        Catch ex As Exception When Not TypeOf ex Is System.Threading.ThreadAbortException

            '異常終了
            ' GAMEN_UPDATE sets the same message; a failed Connect did not reach it.
            MSG_STR.Value = "入力情報の更新に失敗しました。"
            ' The Catch handles failures from Connect as well as from GAMEN_UPDATE.
            MSG_KBN.Value = "1"

        Finally

            '切断
            If blnConnect = True Then db.Disconnect()

        End Try

    End Sub

    Protected Sub 前頁_Click(sender As Object, e As EventArgs) Handles 前頁.Click
        GAMEN_DISP(2)
    End Sub

    Protected Sub 次頁_Click(sender As Object, e As EventArgs) Handles 次頁.Click
        GAMEN_DISP(1)
    End Sub

    Protected Sub 中断ボタン_Click(sender As Object, e As EventArgs) Handles 中断ボタン.Click
        ' Moves on without GAMEN_UPDATE and without the 報告選択HF session flag that the run button
        ' adds.
        Server.Transfer("HFDMENU2.aspx")
    End Sub

End Class
