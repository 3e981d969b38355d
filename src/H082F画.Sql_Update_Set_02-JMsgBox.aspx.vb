' Handles the buttons of page H082F画 and builds the SQL that saves its numeric fields.
' Registration validates the screen, then runs Data_Update, the two ClsKousin steps and Data_Set
' inside one transaction on the "kokuho" connection, and commits only if none of them throws. The
' gupdchk array carries version tokens: the UPDATE sets UPDCHK to gupdchk(0) and matches only a
' row whose UPDCHK still equals gupdchk(2). The back button either keeps the saved data through
' ClsHan or deletes the page's rows, logs the outcome and redirects.
Imports System.Reflection

Partial Public Class H082F画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Builds one UPDATE on HENY09F22 from the page's text boxes. Decimal.Parse throws on empty or
    ''' non-numeric text, so every listed box must hold a number before this runs.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String

        Dim wSql As String
        Dim wSet As String
        Dim wDec As String = ""

        wSql = ""
        wSql = wSql & "UPDATE HENY09F22 SET "
        '
        wSet = ""
        ' wDec starts empty and becomes "," after the first pair, so commas go only between pairs.
        ' For example, the first two pairs give " H0151 =  12.5,H1501 =  0".
        wDec = ""
        wSet = wSet & wDec & " H0151 =  " & Decimal.Parse(H0151.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1501 =  " & Decimal.Parse(H1501.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1502 =  " & Decimal.Parse(H1502.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1503 =  " & Decimal.Parse(H1503.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1504 =  " & Decimal.Parse(H1504.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1505 =  " & Decimal.Parse(H1505.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1506 =  " & Decimal.Parse(H1506.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1508 =  " & Decimal.Parse(H1508.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H1509 =  " & Decimal.Parse(H1509.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2501 =  " & Decimal.Parse(H2501.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2502 =  " & Decimal.Parse(H2502.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2503 =  " & Decimal.Parse(H2503.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2504 =  " & Decimal.Parse(H2504.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2505 =  " & Decimal.Parse(H2505.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2506 =  " & Decimal.Parse(H2506.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2508 =  " & Decimal.Parse(H2508.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H2509 =  " & Decimal.Parse(H2509.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3501 =  " & Decimal.Parse(H3501.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3502 =  " & Decimal.Parse(H3502.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3503 =  " & Decimal.Parse(H3503.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3504 =  " & Decimal.Parse(H3504.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3505 =  " & Decimal.Parse(H3505.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3508 =  " & Decimal.Parse(H3508.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H3509 =  " & Decimal.Parse(H3509.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4501 =  " & Decimal.Parse(H4501.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4502 =  " & Decimal.Parse(H4502.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4503 =  " & Decimal.Parse(H4503.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4504 =  " & Decimal.Parse(H4504.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4505 =  " & Decimal.Parse(H4505.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4508 =  " & Decimal.Parse(H4508.Text).ToString : wDec = ","
        wSet = wSet & wDec & "H4509 =  " & Decimal.Parse(H4509.Text).ToString : wDec = ","

        ' Stamps the row with the new token gupdchk(0).
        wSet = wSet & wDec & "UPDCHK = '" & gupdchk(0) & "'" : wDec = ","

        wSql = wSql & wSet
        ' HCD must equal the page's value and also fall within 1 to 887, so a value outside that
        ' range matches no row.
        wSql = wSql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & _
                                  "  and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & _
                                  "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & _
                                  "  and   HCD between 001 and 887"

        ' Only a row still holding the token read earlier (gupdchk(2)) and with DIV = 0 is
        ' updated. If another save has changed UPDCHK in the meantime, nothing matches.
        wSql = wSql & " AND UPDCHK = '" & gupdchk(2) & "'"
        wSql = wSql & " AND DIV = 0;"

        Return wSql

    End Function

    ''' <summary>
    ''' Runs the data check on its own, without saving.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim dbn As New OdbcDbIf

        ' Snapshot of the three tokens, taken before the transaction, so the catch block can
        ' restore gupdchk if any save step fails.
        Dim wupdchk() As String = {String.Empty, String.Empty, String.Empty}
        ' Holds "登録ボタン_Click", used in the error log and as the title line of the error alert.
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        '****************************
        '画面データチェック
        '****************************

        If Gamen_Check() = False Then Exit Sub

        wupdchk(0) = gupdchk(0)
        wupdchk(1) = gupdchk(1)
        wupdchk(2) = gupdchk(2)

        Try

            dbn.Connect("kokuho")
            dbn.BeginTransaction()

            '入力情報更新
            Data_Update(dbn)

            ' ClsKousin receives the same dbn, so H082F更1 and H082F更2 run inside the open
            ' transaction and are undone by the rollback.
            Dim kn As New ClsKousin(dbn)
            kn.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            kn.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            kn.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            kn.H082F更1(0)
            kn.H082F更2(0)

            '入力情報
            Data_Set(dbn)

            ' Reached only if every step above succeeded.
            dbn.CommitTransaction()
            戻るボタン.OnClientClick = ""

            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()


        Catch ex As Exception
            ' On failure, token 0 is cleared, tokens 1 and 2 go back to their values from before
            ' the save, and the array is stored in Session("UpdChk").
            gupdchk(0) = String.Empty
            gupdchk(1) = wupdchk(1)
            gupdchk(2) = wupdchk(2)
            Session("UpdChk") = gupdchk

            'ロールバック
            dbn.RollbackTransaction()

            ' Logs the client address, browser and version, user, page, method and the exception
            ' source and message.
            Dim strAddr As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strBrow As String = Me.Request.Browser.Browser + Me.Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strAddr, strBrow, guserid, "H082F画", methodName, ex.Source, ex.Message))

            JMsgBox(methodName, ex.Message)

        Finally
            ' Runs on both commit and rollback, so the connection is closed either way.
            dbn.Disconnect()
        End Try

    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' gﾈﾝﾄﾞ is formatted with "yyyy", so a year of 2021 opens "PDF/H080200F_2021.pdf".
        Window_Open("PDF/H080200F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' When pm.gLock is 1, this leaves at once. Response.Redirect ends the response, so no save
        ' or delete below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' Registration clears OnClientClick after the commit. Because the button keeps this
        ' setting across postbacks, an empty value here means a save ran and the entries are kept;
        ' otherwise they are discarded.
        If 戻るボタン.OnClientClick = "" Then
            Dim hn As New ClsHan

            ' The last two arguments are 1 and 887, the same bounds as the HCD range in the
            ' UPDATE.
            hn.HS画(gﾈﾝﾄﾞ, _
                                gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, _
                                gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, _
                                0, _
                                0, _
                                1, _
                                887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－２附表", "")
        Else
            Dim dbn As New OdbcDbIf
            Dim cmd As String

            ' Two DELETE statements, for HENY09F21 and HENY09F22, are joined with semicolons into
            ' one batch with the same NENDO/TCD/HCD key.
            cmd = "Delete From HENY09F21 Where NENDO ='" & _
                gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            cmd = cmd & "Delete From HENY09F22 Where NENDO ='" & _
            gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The rows are deleted only when cm.Refer2 returns 0 for FLG07 of 変更有無表 under this
            ' key. Otherwise they stay, but the cancel entry at the end is logged either way.
            If cm.Refer2("変更有無表", "FLG07", "NENDO ='" & _
                gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                dbn.Connect("kokuho")
                Try
                    ' Runs without a transaction. The Finally block closes and disposes the
                    ' connection even if the batch throws.
                    dbn.ExecuteSql5(cmd, -1)
                Finally
                    dbn.Disconnect()
                    dbn.Dispose()
                End Try
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－２附表（キャンセル）", "")
        End If
        ' Both branches end here on the same menu redirect.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        ' Random gives a startup-script key from Key00000 to Key99998, so repeated calls usually
        ' register separate scripts instead of replacing each other.
        Dim rno As New Random
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & rno.Next(99999).ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub

    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' Backslashes are doubled first, and CR, LF and both quote marks are removed. This keeps
        ' the message inside one JavaScript string literal; for example, C:\a'b becomes C:\\ab.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(Chr(13), "").Replace(Chr(10), "").Replace("'", "").Replace("""", "")
        ' The key is fixed as "Mess1", so a second call in the same request registers nothing new
        ' and only the first alert appears.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
