' Runs the input page for a single year, prefecture and insurer, whose keys are held in the page
' fields. The register button updates the HENY09F42 row inside one transaction and runs the
' follow-up recalculations in ClsKousin. It then reloads the screen and commits. On any failure it
' rolls back, restores the update-check tokens in Session, logs the error and shows an alert. The
' back button either keeps the range condition or deletes the working rows before leaving.
' Checkboxes switch paired text boxes between editable and read-only, and two helpers inject
' client script for pop-up windows and alerts.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H084F画
    Inherits Page

#Region "変数定義"
    Private guserid As String                  'ﾕｰｻﾞｰID
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer             '都道府県番号
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer               '保険者番号
    Private gﾈﾝﾄﾞ As Date                      '年度 
    ''' <summary>
    ''' Redirect target used by the back button; an empty value falls back to HMENU1.aspx.
    ''' </summary>
    Private gmenu As String                    '戻り先 
    ''' <summary>
    ''' Its gLock value of 1 makes the back button leave at once without logging or deleting.
    ''' </summary>
    Private pm As ClsCommon.Param_Struct       'パラメータ渡し処理 

#End Region

#Region "更新処理"
    ''' <summary>
    ''' Builds one UPDATE for HENY09F42 from the form's text boxes, keyed by year, prefecture and
    ''' insurer. Each value goes through Decimal.Parse, so a blank or non-numeric box throws before
    ''' any SQL is produced.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Dim wSQL As String = ""
        wSQL = wSQL & "UPDATE HENY09F42 SET "
        wSQL = wSQL & " H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        wSQL = wSQL & ",H1141 =  " & Decimal.Parse(H1141.Text).ToString()
        wSQL = wSQL & ",H1142 =  " & Decimal.Parse(H1142.Text).ToString()
        wSQL = wSQL & ",H1143 =  " & Decimal.Parse(H1143.Text).ToString()
        wSQL = wSQL & ",H1144 =  " & Decimal.Parse(H1144.Text).ToString()
        wSQL = wSQL & ",H1145 =  " & Decimal.Parse(H1145.Text).ToString()
        wSQL = wSQL & ",H1146 =  " & Decimal.Parse(H1146.Text).ToString()
        wSQL = wSQL & ",H1148 =  " & Decimal.Parse(H1148.Text).ToString()
        wSQL = wSQL & ",H1149 =  " & Decimal.Parse(H1149.Text).ToString()
        wSQL = wSQL & ",H2141 =  " & Decimal.Parse(H2141.Text).ToString()
        wSQL = wSQL & ",H2142 =  " & Decimal.Parse(H2142.Text).ToString()
        wSQL = wSQL & ",H2143 =  " & Decimal.Parse(H2143.Text).ToString()
        wSQL = wSQL & ",H2144 =  " & Decimal.Parse(H2144.Text).ToString()
        wSQL = wSQL & ",H2145 =  " & Decimal.Parse(H2145.Text).ToString()
        wSQL = wSQL & ",H2146 =  " & Decimal.Parse(H2146.Text).ToString()
        wSQL = wSQL & ",H2148 =  " & Decimal.Parse(H2148.Text).ToString()
        wSQL = wSQL & ",H2149 =  " & Decimal.Parse(H2149.Text).ToString()
        wSQL = wSQL & ",H3141 =  " & Decimal.Parse(H3141.Text).ToString()
        wSQL = wSQL & ",H3142 =  " & Decimal.Parse(H3142.Text).ToString()
        wSQL = wSQL & ",H3143 =  " & Decimal.Parse(H3143.Text).ToString()
        wSQL = wSQL & ",H3144 =  " & Decimal.Parse(H3144.Text).ToString()
        wSQL = wSQL & ",H3145 =  " & Decimal.Parse(H3145.Text).ToString()
        wSQL = wSQL & ",H3148 =  " & Decimal.Parse(H3148.Text).ToString()
        wSQL = wSQL & ",H3149 =  " & Decimal.Parse(H3149.Text).ToString()
        wSQL = wSQL & ",H4141 =  " & Decimal.Parse(H4141.Text).ToString()
        wSQL = wSQL & ",H4142 =  " & Decimal.Parse(H4142.Text).ToString()
        wSQL = wSQL & ",H4143 =  " & Decimal.Parse(H4143.Text).ToString()
        wSQL = wSQL & ",H4144 =  " & Decimal.Parse(H4144.Text).ToString()
        wSQL = wSQL & ",H4145 =  " & Decimal.Parse(H4145.Text).ToString()
        wSQL = wSQL & ",H4148 =  " & Decimal.Parse(H4148.Text).ToString()
        wSQL = wSQL & ",H4149 =  " & Decimal.Parse(H4149.Text).ToString()

        ' Writes the new update-check token into the row, while the WHERE clause below requires
        ' the previous token in gupdchk(2). A row changed by someone else since it was read
        ' therefore matches nothing.
        wSQL = wSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        ' The insurer number must also fall between 1 and 887, so an insurer outside that range
        ' gets no row updated.
        wSQL = wSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 001 and 887"
        wSQL = wSQL & " AND UPDCHK = '" & gupdchk(2) & "'"
        ' Restricts the update to DIV 0; the trailing semicolon lets this statement be joined to
        ' others in one batch.
        wSQL = wSQL & " AND DIV = 0;"
        Return wSQL
    End Function
#End Region

#Region "チェックボタン(BUTTON)"
    ''' <summary>
    ''' チェックボタン(BUTTON)のクリックイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub

#End Region

#Region "登録ボタン(BUTTON)"
    ''' <summary>
    ''' 登録ボタン(BUTTON)のクリックイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim dbsub As New OdbcDbIf
        ' Keeps copies of the three update-check tokens so the catch block can put them back if
        ' anything in the transaction fails.
        Dim msUpdChk() As String = {"", "", ""}      '戻し用更新チェック項目 
        Dim wMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Nothing is written unless Gamen_Check accepts the screen input.
        If Gamen_Check() Then
            ' 更新チェック用項目(エラー時の戻し用)を保持する。
            msUpdChk(0) = gupdchk(0)
            msUpdChk(1) = gupdchk(1)
            msUpdChk(2) = gupdchk(2)
            Try
                dbsub.Connect("kokuho")
                ' The update, both ClsKousin recalculations and the reload all run between
                ' BeginTransaction and Commit, so a failure in any of them undoes all of them.
                dbsub.BeginTransaction()
                Call Data_Update(dbsub)

                Dim kc As New ClsKousin(dbsub)
                kc.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kc.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kc.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                ' ClsKousin is built on the same dbsub object and given the same year, prefecture
                ' and insurer keys as the screen.
                Call kc.H084F更1(0)
                Call kc.H084F更2(0)

                '再編集後 
                Call Data_Set(dbsub)

                ' Commit comes after Data_Set has reloaded the screen. Clearing the back button's
                ' OnClientClick afterwards tells 戻るボタン_Click that data was registered, so it takes
                ' the keep-range path instead of deleting.
                dbsub.CommitTransaction()
                戻るボタン.OnClientClick = ""

                '更新完了後に処理を実行する 
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                ' ----- '20/02/25 障害対応（No.900 タブオーダーが正しく設定されていない） Add ST -----
                戻るボタン.Focus()
                ' ----- 20/02/25 障害対応（No.900 タブオーダーが正しく設定されていない） Add ED -----
            Catch ex As Exception
                ' 更新チェック用項目(エラー時の戻し)に復元する。
                gupdchk(0) = ""
                ' Element 0 is reset to empty while elements 1 and 2 get their saved values, and
                ' the array is written back to Session("UpdChk").
                gupdchk(1) = msUpdChk(1)
                gupdchk(2) = msUpdChk(2)
                Session("UpdChk") = gupdchk
                ' トランザクションをロールバックする。
                dbsub.RollbackTransaction()
                ' Client address and browser name plus version go into the error log line together
                ' with the user, page, method and exception.
                Dim ls_REQUEST_USERHOSTADDRESS = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim ls_BROWSER As String = Request.Browser.Browser + Request.Browser.Version

                'エラーログファイル出力 
                Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ls_REQUEST_USERHOSTADDRESS, ls_BROWSER,
                                               guserid, "H084F画", wMethodName,
                                               ex.Source, ex.Message))

                'エラーメッセージ表示 
                Call JMsgBox(wMethodName, ex.Message)
            Finally
                ' Runs on both success and failure, so the connection is closed even after a
                ' rollback.
                dbsub.Disconnect()
            End Try

        End If
    End Sub
#End Region

#Region "仕様ボタン(BUTTON)"
    ''' <summary>
    ''' 仕様ボタン(BUTTON)のクリックイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The PDF name carries the four-digit year, e.g. a year date in 2021 opens
        ' PDF/H080400F_2021.pdf.
        Call Window_Open("PDF/H080400F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
#End Region

#Region "戻るボタン(BUTTON)"
    ''' <summary>
    ''' 戻るボタン(BUTTON)のクリックイベント処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' 参照のみの場合、パラメータがあればそちらへ遷移する
        If pm.gLock = 1 Then
            ' Response.Redirect ends the response by default, so in read-only mode none of the
            ' code below runs.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means registration cleared it earlier; otherwise the user is
        ' cancelling without having registered.
        If 戻るボタン.OnClientClick = "" Then
            ' 範囲条件をそのままにして別画面に遷移した場合
            Dim wHan As New ClsHan
            ' Passes the same 1 to 887 insurer range that the update statement allows.
            Call wHan.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－４附表", "")

        Else

            ' 範囲条件をクリアして別画面に遷移した場合
            Dim sql As String
            Dim dbsub As New OdbcDbIf

            ' テーブルデータ削除SQL生成
            sql = "Delete From HENY09F41 Where NENDO ='" & gﾈﾝﾄﾞ & "' And " & "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' Both DELETE statements go out as one batch, removing this key's rows from HENY09F41
            ' and HENY09F42. They run only when Refer2 returns 0 for FLG09 in 変更有無表.
            sql = sql + "Delete From HENY09F42 Where NENDO ='" & gﾈﾝﾄﾞ & "' And " & "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' 更新されたデータか確認            
            If cm.Refer2("変更有無表", "FLG09", "NENDO ='" & gﾈﾝﾄﾞ & "' And " & "TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' 削除
                dbsub.Connect("kokuho")
                Try
                    Call dbsub.ExecuteSql5(sql, -1)
                Finally
                    ' Disconnect and Dispose run even if the delete throws, and the exception then
                    ' propagates past the logging and redirect.
                    dbsub.Disconnect()
                    dbsub.Dispose()
                End Try
            End If

            ' ログ出力
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－４附表（キャンセル）", "")
        End If



        ' Reached on both the keep-range and cancel paths after logging.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

#End Region

#Region "選択チェックボックス"
    'チェックボックス処理 
    Private Sub 入力_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力14.CheckedChanged, 入力15.CheckedChanged, 入力16.CheckedChanged, 入力17.CheckedChanged, 入力18.CheckedChanged, 入力23.CheckedChanged, 入力24.CheckedChanged, 入力25.CheckedChanged, 入力26.CheckedChanged, 入力27.CheckedChanged, 入力32.CheckedChanged, 入力33.CheckedChanged, 入力34.CheckedChanged, 入力35.CheckedChanged, 入力36.CheckedChanged
        ' Row number taken from the sender's ID, e.g. 入力14 gives "14", which converts to 14 and is
        ' formatted back to "14" to find H001814 and H001914.
        Dim wno As Integer                      '行No

        wno = Right(sender.id, 2)
        ' A checked box makes both text boxes of the row editable with a white background, and an
        ' unchecked box makes them read-only with a pale yellow background.
        If DirectCast(Me.Page.FindControl("入力" & wno.ToString("00")), CheckBox).Checked = True Then
            DirectCast(Me.Page.FindControl("H0018" & wno.ToString("00")), TextBox).ReadOnly = False
            DirectCast(Me.Page.FindControl("H0018" & wno.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            DirectCast(Me.Page.FindControl("H0019" & wno.ToString("00")), TextBox).ReadOnly = False
            DirectCast(Me.Page.FindControl("H0019" & wno.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            DirectCast(Me.Page.FindControl("H0018" & wno.ToString("00")), TextBox).ReadOnly = True
            DirectCast(Me.Page.FindControl("H0018" & wno.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            DirectCast(Me.Page.FindControl("H0019" & wno.ToString("00")), TextBox).ReadOnly = True
            DirectCast(Me.Page.FindControl("H0019" & wno.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        ' Focus moves to the row's first text box in both cases.
        DirectCast(Me.Page.FindControl("H0018" & wno.ToString("00")), TextBox).Focus()
    End Sub
#End Region

#Region "印刷youプログラム呼出し"
    ''' <summary>
    ''' Opens pName in a new 900 by 750 browser window by registering a startup script, with pTitle
    ''' as the window name.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim r As New Random()
        ' Random.Next(99999) gives 0 to 99998, formatted to five digits for a script key. Repeated
        ' calls on later postbacks then do not reuse one key that the page would discard as a
        ' duplicate.
        Dim index As Integer = r.Next(99999)
        ' --- 外部applicationに応じて幅とスクロールバーの有無を調整-
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & index.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    'Message Show　２行表示
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Removes CR, LF, single and double quotes and doubles backslashes from the second line,
        ' so it cannot break out of the single-quoted JavaScript string.
        pMsg2 = pMsg2.Replace(Chr(13), "")
        pMsg2 = pMsg2.Replace(Chr(10), "")
        pMsg2 = pMsg2.Replace(Chr(39), "")
        pMsg2 = pMsg2.Replace("\", "\\").Replace(Chr(34), "")
        ' The key is always "Mess1", and a second block with the same type and key in one request
        ' is ignored, so only the first alert registered per request is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "');" & " " & "</script>")
    End Sub

#End Region

End Class
