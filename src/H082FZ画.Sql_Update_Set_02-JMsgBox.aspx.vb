Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web.UI.WebControls

Partial Public Class H082FZ画
    Inherits System.Web.UI.Page

    'グローバル変数宣言
    Dim guserid As String           'ユーザＩＤ
    ''' <summary>
    ''' Copied from the session in Page_Load on every request. It is appended unquoted as TCD in the
    ''' update, delete and lookup conditions, and padded to two digits in gchkkey.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer   '都道府県番号
    ''' <summary>
    ''' Also refreshed on every request. The update adds "HCD between 001 and 887", where the
    ''' literals read as 1 and 887, so an insurer outside that range matches no row. The delete in
    ''' 戻るボタン_Click has no such bound.
    ''' </summary>
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer    '保険者番号
    ''' <summary>
    ''' Fiscal year held as a Date. It keys every NENDO condition, names the PDF opened by
    ''' 仕様ボタン_Click and feeds the page heading.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date               '年度
    ''' <summary>
    ''' Redirect target for 戻るボタン_Click. An empty string sends the user to HMENU1.aspx instead.
    ''' </summary>
    Dim gmenu As String             '戻り先のメニュー
    Dim gﾈﾝｹﾞﾂ As Date
    ''' <summary>
    ''' In this class it is read only when gchkkey is built. The update always filters on DIV = 0,
    ''' whatever this holds.
    ''' </summary>
    Dim gdiv As Integer
    Dim gikbn1 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Dim gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Dim gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Dim gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)

    ' Sql文作成( UPDATE : HENY092F22 )
    Private Function Sql_Update_Set_02() As String
        ' Builds one UPDATE for HENY092F22 from 31 amount boxes. Each Decimal.Parse uses the
        ' current culture and accepts group separators, so a box holding "1,234" is written as
        ' 1234. An empty or non-numeric box throws FormatException before any SQL text is
        ' returned.
        Dim Sql As String = ""

        Sql += "UPDATE HENY092F22 SET "  ' 一覧テーブルUpdate
        Sql += " H0151 =  " & Decimal.Parse(H0151.Text).ToString   '入力１種　戻り先金額　様式８－２へ（１２）
        Sql += ",H1501 =  " & Decimal.Parse(H1501.Text).ToString   '入力３種　戻り先金額　老健局へ(97〜101)
        Sql += ",H1502 =  " & Decimal.Parse(H1502.Text).ToString   '入力３種　戻り先金額　後期高齢者支援金へ 後期高齢者支援金額　病床(97〜101)
        Sql += ",H1503 =  " & Decimal.Parse(H1503.Text).ToString   '入力３種　戻り先金額　後期高齢者支援金へ 後期高齢者支援金額　一般(97〜101)
        Sql += ",H1504 =  " & Decimal.Parse(H1504.Text).ToString   '入力３種　戻り先金額　後期高齢者支援金へ 後期高齢者支援金額　歯科(97〜101)
        Sql += ",H1505 =  " & Decimal.Parse(H1505.Text).ToString   '入力３種　戻り先金額　介護納付金へ　介護納付金額　病床(97〜101)
        Sql += ",H1506 =  " & Decimal.Parse(H1506.Text).ToString   '入力３種　戻り先金額　介護納付金へ　介護納付金額　一般(97〜101)
        Sql += ",H1508 =  " & Decimal.Parse(H1508.Text).ToString   '入力３種　戻り先金額　後期高齢者（経過措置の対象者分支援金)　老健局へ 後期高齢者(97〜101)
        Sql += ",H1509 =  " & Decimal.Parse(H1509.Text).ToString   '入力３種　戻り先金額　後期高齢者（経過措置の対象者分支援金)　老健局以外へ
        Sql += ",H2501 =  " & Decimal.Parse(H2501.Text).ToString   '入力６種　戻り先金額　前期高齢者座標調整額(103 + 104)
        Sql += ",H2502 =  " & Decimal.Parse(H2502.Text).ToString   '入力６種　戻り先金額　前期高齢者一般被保険者(103 + 104)
        Sql += ",H2503 =  " & Decimal.Parse(H2503.Text).ToString   '入力６種　戻り先金額　被扶養者(103 + 104)
        Sql += ",H2504 =  " & Decimal.Parse(H2504.Text).ToString   '入力６種　戻り先金額　退職者医療(103 + 104)
        Sql += ",H2505 =  " & Decimal.Parse(H2505.Text).ToString   '入力６種　戻り先金額　すべての交付税以外の国(102)
        Sql += ",H2506 =  " & Decimal.Parse(H2506.Text).ToString   '入力６種　戻り先金額　後期高齢者交付金(103 + 104)
        Sql += ",H2508 =  " & Decimal.Parse(H2508.Text).ToString   '入力６種　戻り先金額　　2号繰上　後期高齢者交付金 (103 + 104)
        Sql += ",H2509 =  " & Decimal.Parse(H2509.Text).ToString   '入力６種　戻り先金額　　2号繰上　上記齢者交付金(102)
        Sql += ",H3501 =  " & Decimal.Parse(H3501.Text).ToString   '入力７種　戻り先金額　療養給付費、入院送時食事療養費等及び指定自立支援医療費等(4-1) + (4-2)
        Sql += ",H3502 =  " & Decimal.Parse(H3502.Text).ToString   '入力７種　戻り先金額　高額療養費(6)
        Sql += ",H3503 =  " & Decimal.Parse(H3503.Text).ToString   '入力７種　戻り先金額　療担組額(103 + 104)
        Sql += ",H3504 =  " & Decimal.Parse(H3504.Text).ToString   '入力７種　戻り先金額　療担組額２(69 + 72)
        Sql += ",H3505 =  " & Decimal.Parse(H3505.Text).ToString   '入力７種　戻り先金額　高額介護合算療養費等交付金(78 + 98 + 101 + 107 + 108)
        Sql += ",H3508 =  " & Decimal.Parse(H3508.Text).ToString   '入力７種　戻り先金額　援金（入院時食事療養費）(103 + 104)
        Sql += ",H3509 =  " & Decimal.Parse(H3509.Text).ToString   '入力７種　戻り先金額　高額療養提供(102、103、104、105、106)
        Sql += ",H4501 =  " & Decimal.Parse(H4501.Text).ToString   '入力８種　戻り先金額　必要な経理上の区分の額(63,64,65,67,40,41,43,44,16,17,18,19,20,70,71,73,74,23 + 26,24 + 27,25 + 28)
        Sql += ",H4502 =  " & Decimal.Parse(H4502.Text).ToString   '入力８種　戻り先金額　再掲分組合員・被保険者分の調整額(101)
        Sql += ",H4503 =  " & Decimal.Parse(H4503.Text).ToString   '入力８種　戻り先金額　再掲分被扶養者分保険料(102)
        Sql += ",H4504 =  " & Decimal.Parse(H4504.Text).ToString   '入力８種　戻り先金額　国庫補助又は負担金等(104)
        Sql += ",H4505 =  " & Decimal.Parse(H4505.Text).ToString   '入力８種　戻り先金額　普通交付税(105 + 109)
        Sql += ",H4508 =  " & Decimal.Parse(H4508.Text).ToString   '入力８種　戻り先金額　後期高齢者交付金(103、104)
        Sql += ",H4509 =  " & Decimal.Parse(H4509.Text).ToString   '入力８種　戻り先金額　　2号繰上　上記の交付金以外の国(102)

        ' The row receives gupdchk(0) as its new UPDCHK. The WHERE clause accepts the row only if
        ' its stored UPDCHK still equals gupdchk(2), so if another save changed UPDCHK in between,
        ' the statement matches no row.
        Sql += ",UPDCHK = '" & gupdchk(0) & "'"
        ' Appending the Date uses Visual Basic's default Date-to-String conversion. The NENDO text
        ' therefore follows the current culture's short date format and omits the time when it is
        ' midnight.
        Sql += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " &
               "  and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
               "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
                         "  and   HCD between 001 and 887"
        Sql += " AND UPDCHK = '" & gupdchk(2) & "'"
        Sql += " AND DIV = 0;"
        Return Sql
    End Function
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        ' This handler only calls Data_Check. It opens no connection or transaction of its own.
        Data_Check()
    End Sub
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim odb As New OdbcDbIf
        ' Snapshot of the three check values taken before any write, so the Catch block can put
        ' indices 1 and 2 back to what they were when the button was pressed.
        Dim updchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim methodName As String = MethodBase.GetCurrentMethod.Name

        ' When Gamen_Check returns False, nothing else in this handler runs: no connection is
        ' opened and no message is registered from here.
        If Gamen_Check() = True Then                     '入力チェック

            updchk(0) = gupdchk(0)
            updchk(1) = gupdchk(1)
            updchk(2) = gupdchk(2)

            Try
                odb.Connect("kokuho") 'DSN で接続（ユーザＩＤ・パスワードは DSN が持つ）
                ' Data_Update, both ClsKousin updates and Data_Set all receive this one connection
                ' inside this transaction, so a throw from any of them reaches the single rollback
                ' below.
                odb.BeginTransaction()                       'ﾄﾗﾝｻﾞｸｼｮﾝの開始
                Data_Update(odb) 'データ更新

                Dim ksb As New ClsKousin(odb)                '合計データ
                ksb.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                ksb.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                ksb.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

                ' The totals are recalculated only after Data_Update has written the detail rows.
                ' They use the year, prefecture and insurer copied just above, and both calls are
                ' passed 0.
                ksb.H082FZ更1(0)    '更新
                ksb.H082FZ更2(0)    '更新

                ' Data_Set runs before the commit on the same connection, so the redisplayed
                ' values are read while the transaction is still open.
                Data_Set(odb)                            '再表示

                ' The back button's confirm prompt is cleared only after the commit succeeds.
                ' 戻るボタン_Click treats an empty OnClientClick as "saved" and then logs instead of
                ' deleting.
                odb.CommitTransaction()
                戻るボタン.OnClientClick = "" '画面の変更を反映
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception

                ' Index 0 is emptied and indices 1 and 2 are restored from the snapshot. The array
                ' is then stored in the session, so the next Page_Load reads it back into gupdchk.
                gupdchk(0) = String.Empty
                gupdchk(1) = updchk(1)
                gupdchk(2) = updchk(2)
                Session("UpdChk") = gupdchk

                odb.RollbackTransaction()

                ' The log line joins the client address, browser name and version, user ID, page
                ' name, method name, exception source and message.
                Dim addr As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim brws As String = Request.Browser.Browser & Request.Browser.Version
                cm.LogWrite(
                    String.Format(cm.ErrorLogMessageFormat,
                                  addr, brws, guserid, "H082FZ画", methodName, ex.Source, ex.Message))

                ' The method name becomes the first line of the alert and the exception message
                ' the second.
                JMsgBox(methodName, ex.Message)

            Finally
                ' Runs after success and failure alike, once the Try has been entered.
                odb.Disconnect()                             'データボースとの接続開放

            End Try

        End If
    End Sub
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' For example, fiscal year 2019/04/01 opens PDF/H080200FZ_2019.pdf in a new window titled
        ' 計算式表示.
        Window_Open("PDF/H080200FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' With the lock flag at 1 the user leaves at once, skipping both the log and the delete.
        ' Response.Redirect with one argument ends the response, so the code below does not run.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' 登録ボタン_Click empties OnClientClick after a successful save, and view state carries that
        ' across the postback. An empty value therefore takes the saved path here, while a
        ' non-empty prompt means the user confirmed leaving unsaved.
        If 戻るボタン.OnClientClick = "" Then
            Dim han As New ClsHan
            ' Called after a save with the year, prefecture and insurer, followed by the literals
            ' 0, 0, 1 and 887.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)

            Call cm.Log_Put(guserid _
               , gﾈﾝﾄﾞ, gﾈﾝﾄﾞ _
               , HNM.Text, "変更申請", "入力処理　様式８－２附表続紙", "")
        Else

            Dim odb As New OdbcDbIf

            ' The two DELETE statements, one per table, are joined with semicolons and sent as one
            ' batch. Unlike the update, they filter on neither DIV nor the 1 to 887 insurer range.
            Dim updsql As String = "Delete From HENY092F21 " _
                & "Where NENDO ='" & gﾈﾝﾄﾞ _
                & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            updsql += "Delete From HENY092F22 " _
                & "Where NENDO ='" & gﾈﾝﾄﾞ _
                & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' Rows are deleted only when cm.Refer2 returns 0 for FLG57 of this year, prefecture
            ' and insurer in 変更有無表. Otherwise they stay and only the cancellation is logged.
            If cm.Refer2("変更有無表", "FLG57", "NENDO ='" & gﾈﾝﾄﾞ _
               & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
               & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                odb.Connect("kokuho")

                Try
                    odb.ExecuteSql5(updsql, -1)
                Finally
                    ' Disconnect and Dispose run even when ExecuteSql5 throws.
                    odb.Disconnect()
                    odb.Dispose()
                End Try

            End If

            ' The cancellation is logged whether or not the delete ran.
            Call cm.Log_Put(guserid _
                , gﾈﾝﾄﾞ, gﾈﾝﾄﾞ _
                , HNM.Text, "変更申請", "入力処理　様式８－２附表続紙（キャンセル）", "")

        End If

        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力16.CheckedChanged, 入力31.CheckedChanged, 入力46.CheckedChanged, 入力02.CheckedChanged, 入力17.CheckedChanged, 入力32.CheckedChanged, 入力47.CheckedChanged, 入力03.CheckedChanged, 入力18.CheckedChanged, 入力33.CheckedChanged, 入力48.CheckedChanged
        ' The last two characters of the sender's ID give the row number. For example, 入力16 gives
        ' 16, which selects H001816 and H001916. sender.id is resolved by late binding at run
        ' time.
        Dim Num As Integer = CInt(Right(CStr(sender.id), 2))
        ' Checking the box unlocks the row's two boxes and paints them white. Clearing it locks
        ' them again in #FFFFC0, the state Page_Load gives them on first load. While locked, later
        ' postbacks ignore what the browser sends for them.
        If CType(Page.FindControl("入力" & Num.ToString("00")), CheckBox).Checked = True Then
            CType(Page.FindControl("H0018" & Num.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0018" & Num.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Page.FindControl("H0019" & Num.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0019" & Num.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Page.FindControl("H0018" & Num.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0018" & Num.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Page.FindControl("H0019" & Num.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0019" & Num.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If

        ' Focus goes to the H0018 box in both cases, even right after it has been made read-only.
        CType(Page.FindControl("H0018" & Num.ToString("00")), TextBox).Focus()

    End Sub

    ' 別ウィンドウで画面を開く 
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        ' Random.Next(99999) draws 0 to 99998, and the key is formatted to five digits (42 gives
        ' Key00042). Several windows opened in one request therefore usually get different script
        ' keys, and a repeated key registers only the first script.
        Dim rnd As New Random
        Dim num As Integer = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & num.ToString("00000"),
                                           "<script type='text/javascript'>window.open('" & pName & "','" & pTitle &
                                           "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub
 
    ' メッセージ表示
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled first so JavaScript keeps them as typed. Line breaks and both
        ' quote kinds are removed so the message stays on one line inside the single-quoted
        ' literal. For example, "It's C:\tmp" becomes "Its C:\\tmp" and displays as "Its C:\tmp".
        pMsg2 = pMsg2.Replace("\", "\\").Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "").Replace("'", "").Replace("""", "")
        ' Because the key "Mess1" is fixed, only the first JMsgBox call in a request registers its
        ' script. The \n inside the literal puts the title and the message on separate lines of
        ' the alert.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1",
                                               "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub

End Class
