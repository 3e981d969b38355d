Partial Public Class H05画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Shows a browser alert by registering a script block under the fixed key "Mess1".
    ''' ClientScriptManager keeps only one script for a given type and key, so only the first
    ''' JMsgBox call in a request reaches the browser. The message is placed inside a single-quoted
    ''' JavaScript string, so the first argument must not contain quotes or line breaks.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Makes the message fit the JavaScript literal. Backslashes are doubled so they show as
        ' typed, line breaks are removed, and both kinds of quote are dropped. For example, a\b'c
        ' becomes a\\bc in the script, and the alert shows a\bc.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The "\n" between the two parts is written into the script, so the alert shows the title
        ' on its own line above the message.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
    ''' <summary>
    ''' 帳票出力(新規ウィンドウ)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' A random key lets more than one window-open script be registered in the same request. If
        ' two draws happen to match, only the first script is kept.
        Dim myRnd As New Random()
        ' Next(99999) returns 0 to 99998, and "00000" pads it to five digits. For example, 42
        ' becomes "Key00042".
        Dim myRndStr As String = myRnd.Next(99999).ToString("00000")
        ' The second argument of window.open is the window name, so calls that pass the same title
        ' reuse one browser window. A startup script runs after the page's elements are loaded.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & myRndStr, "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' UPDATE用SetField作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Sql_Update_Set_01() As String
        ' Builds a single UPDATE for every cell on the form. Number cells are written as bare
        ' literals, and text cells are quoted after going through cm.SanitizeSQL.
        Dim wStr = "UPDATE HENY06 SET "
        ' Decimal.Parse undoes the display format, and ToString writes plain digits. For example,
        ' "1,234" from a group-separated cell becomes 1234 in the SQL.
        wStr += " H001101 =  " & Decimal.Parse(H001101.Text).ToString
        ' Text values are wrapped in single quotes. Number values above and below are not quoted.
        wStr += ",H001201 = '" & cm.SanitizeSQL(H001201.Text) & "'"
        wStr += ",H001301 = '" & cm.SanitizeSQL(H001301.Text) & "'"
        wStr += ",H001401 = '" & cm.SanitizeSQL(H001401.Text) & "'"
        wStr += ",H001501 =  " & Decimal.Parse(H001501.Text).ToString
        wStr += ",H001601 = '" & cm.SanitizeSQL(H001601.Text) & "'"
        wStr += ",H001701 =  " & Decimal.Parse(H001701.Text).ToString
        ' Gamen_Check neither tests nor rewrites H0018nn or H0188. Their text must already be
        ' readable by Decimal.Parse, or it throws a FormatException while the statement is being
        ' built.
        wStr += ",H001801 =  " & Decimal.Parse(H001801.Text).ToString
        wStr += ",H001102 =  " & Decimal.Parse(H001102.Text).ToString
        wStr += ",H001202 = '" & cm.SanitizeSQL(H001202.Text) & "'"
        wStr += ",H001302 = '" & cm.SanitizeSQL(H001302.Text) & "'"
        wStr += ",H001402 = '" & cm.SanitizeSQL(H001402.Text) & "'"
        wStr += ",H001502 =  " & Decimal.Parse(H001502.Text).ToString
        wStr += ",H001602 = '" & cm.SanitizeSQL(H001602.Text) & "'"
        wStr += ",H001702 =  " & Decimal.Parse(H001702.Text).ToString
        wStr += ",H001802 =  " & Decimal.Parse(H001802.Text).ToString
        wStr += ",H001103 =  " & Decimal.Parse(H001103.Text).ToString
        wStr += ",H001203 = '" & cm.SanitizeSQL(H001203.Text) & "'"
        wStr += ",H001303 = '" & cm.SanitizeSQL(H001303.Text) & "'"
        wStr += ",H001403 = '" & cm.SanitizeSQL(H001403.Text) & "'"
        wStr += ",H001503 =  " & Decimal.Parse(H001503.Text).ToString
        wStr += ",H001603 = '" & cm.SanitizeSQL(H001603.Text) & "'"
        wStr += ",H001703 =  " & Decimal.Parse(H001703.Text).ToString
        wStr += ",H001803 =  " & Decimal.Parse(H001803.Text).ToString
        wStr += ",H001104 =  " & Decimal.Parse(H001104.Text).ToString
        wStr += ",H001204 = '" & cm.SanitizeSQL(H001204.Text) & "'"
        wStr += ",H001304 = '" & cm.SanitizeSQL(H001304.Text) & "'"
        wStr += ",H001404 = '" & cm.SanitizeSQL(H001404.Text) & "'"
        wStr += ",H001504 =  " & Decimal.Parse(H001504.Text).ToString
        wStr += ",H001604 = '" & cm.SanitizeSQL(H001604.Text) & "'"
        wStr += ",H001704 =  " & Decimal.Parse(H001704.Text).ToString
        wStr += ",H001804 =  " & Decimal.Parse(H001804.Text).ToString
        wStr += ",H001105 =  " & Decimal.Parse(H001105.Text).ToString
        wStr += ",H001205 = '" & cm.SanitizeSQL(H001205.Text) & "'"
        wStr += ",H001305 = '" & cm.SanitizeSQL(H001305.Text) & "'"
        wStr += ",H001405 = '" & cm.SanitizeSQL(H001405.Text) & "'"
        wStr += ",H001505 =  " & Decimal.Parse(H001505.Text).ToString
        wStr += ",H001605 = '" & cm.SanitizeSQL(H001605.Text) & "'"
        wStr += ",H001705 =  " & Decimal.Parse(H001705.Text).ToString
        wStr += ",H001805 =  " & Decimal.Parse(H001805.Text).ToString
        wStr += ",H001106 =  " & Decimal.Parse(H001106.Text).ToString
        wStr += ",H001206 = '" & cm.SanitizeSQL(H001206.Text) & "'"
        wStr += ",H001306 = '" & cm.SanitizeSQL(H001306.Text) & "'"
        wStr += ",H001406 = '" & cm.SanitizeSQL(H001406.Text) & "'"
        wStr += ",H001506 =  " & Decimal.Parse(H001506.Text).ToString
        wStr += ",H001606 = '" & cm.SanitizeSQL(H001606.Text) & "'"
        wStr += ",H001706 =  " & Decimal.Parse(H001706.Text).ToString
        wStr += ",H001806 =  " & Decimal.Parse(H001806.Text).ToString
        wStr += ",H001107 =  " & Decimal.Parse(H001107.Text).ToString
        wStr += ",H001207 = '" & cm.SanitizeSQL(H001207.Text) & "'"
        wStr += ",H001307 = '" & cm.SanitizeSQL(H001307.Text) & "'"
        wStr += ",H001407 = '" & cm.SanitizeSQL(H001407.Text) & "'"
        wStr += ",H001507 =  " & Decimal.Parse(H001507.Text).ToString
        wStr += ",H001607 = '" & cm.SanitizeSQL(H001607.Text) & "'"
        wStr += ",H001707 =  " & Decimal.Parse(H001707.Text).ToString
        wStr += ",H001807 =  " & Decimal.Parse(H001807.Text).ToString
        wStr += ",H001108 =  " & Decimal.Parse(H001108.Text).ToString
        wStr += ",H001208 = '" & cm.SanitizeSQL(H001208.Text) & "'"
        wStr += ",H001308 = '" & cm.SanitizeSQL(H001308.Text) & "'"
        wStr += ",H001408 = '" & cm.SanitizeSQL(H001408.Text) & "'"
        wStr += ",H001508 =  " & Decimal.Parse(H001508.Text).ToString
        wStr += ",H001608 = '" & cm.SanitizeSQL(H001608.Text) & "'"
        wStr += ",H001708 =  " & Decimal.Parse(H001708.Text).ToString
        wStr += ",H001808 =  " & Decimal.Parse(H001808.Text).ToString
        wStr += ",H001109 =  " & Decimal.Parse(H001109.Text).ToString
        wStr += ",H001209 = '" & cm.SanitizeSQL(H001209.Text) & "'"
        wStr += ",H001309 = '" & cm.SanitizeSQL(H001309.Text) & "'"
        wStr += ",H001409 = '" & cm.SanitizeSQL(H001409.Text) & "'"
        wStr += ",H001509 =  " & Decimal.Parse(H001509.Text).ToString
        wStr += ",H001609 = '" & cm.SanitizeSQL(H001609.Text) & "'"
        wStr += ",H001709 =  " & Decimal.Parse(H001709.Text).ToString
        wStr += ",H001809 =  " & Decimal.Parse(H001809.Text).ToString
        wStr += ",H001110 =  " & Decimal.Parse(H001110.Text).ToString
        wStr += ",H001210 = '" & cm.SanitizeSQL(H001210.Text) & "'"
        wStr += ",H001310 = '" & cm.SanitizeSQL(H001310.Text) & "'"
        wStr += ",H001410 = '" & cm.SanitizeSQL(H001410.Text) & "'"
        wStr += ",H001510 =  " & Decimal.Parse(H001510.Text).ToString
        wStr += ",H001610 = '" & cm.SanitizeSQL(H001610.Text) & "'"
        wStr += ",H001710 =  " & Decimal.Parse(H001710.Text).ToString
        wStr += ",H001810 =  " & Decimal.Parse(H001810.Text).ToString
        wStr += ",H001111 =  " & Decimal.Parse(H001111.Text).ToString
        wStr += ",H001211 = '" & cm.SanitizeSQL(H001211.Text) & "'"
        wStr += ",H001311 = '" & cm.SanitizeSQL(H001311.Text) & "'"
        wStr += ",H001411 = '" & cm.SanitizeSQL(H001411.Text) & "'"
        wStr += ",H001511 =  " & Decimal.Parse(H001511.Text).ToString
        wStr += ",H001611 = '" & cm.SanitizeSQL(H001611.Text) & "'"
        wStr += ",H001711 =  " & Decimal.Parse(H001711.Text).ToString
        wStr += ",H001811 =  " & Decimal.Parse(H001811.Text).ToString
        wStr += ",H001112 =  " & Decimal.Parse(H001112.Text).ToString
        wStr += ",H001212 = '" & cm.SanitizeSQL(H001212.Text) & "'"
        wStr += ",H001312 = '" & cm.SanitizeSQL(H001312.Text) & "'"
        wStr += ",H001412 = '" & cm.SanitizeSQL(H001412.Text) & "'"
        wStr += ",H001512 =  " & Decimal.Parse(H001512.Text).ToString
        wStr += ",H001612 = '" & cm.SanitizeSQL(H001612.Text) & "'"
        wStr += ",H001712 =  " & Decimal.Parse(H001712.Text).ToString
        wStr += ",H001812 =  " & Decimal.Parse(H001812.Text).ToString
        wStr += ",H001113 =  " & Decimal.Parse(H001113.Text).ToString
        wStr += ",H001213 = '" & cm.SanitizeSQL(H001213.Text) & "'"
        wStr += ",H001313 = '" & cm.SanitizeSQL(H001313.Text) & "'"
        wStr += ",H001413 = '" & cm.SanitizeSQL(H001413.Text) & "'"
        wStr += ",H001513 =  " & Decimal.Parse(H001513.Text).ToString
        wStr += ",H001613 = '" & cm.SanitizeSQL(H001613.Text) & "'"
        wStr += ",H001713 =  " & Decimal.Parse(H001713.Text).ToString
        wStr += ",H001813 =  " & Decimal.Parse(H001813.Text).ToString
        wStr += ",H001114 =  " & Decimal.Parse(H001114.Text).ToString
        wStr += ",H001214 = '" & cm.SanitizeSQL(H001214.Text) & "'"
        wStr += ",H001314 = '" & cm.SanitizeSQL(H001314.Text) & "'"
        wStr += ",H001414 = '" & cm.SanitizeSQL(H001414.Text) & "'"
        wStr += ",H001514 =  " & Decimal.Parse(H001514.Text).ToString
        wStr += ",H001614 = '" & cm.SanitizeSQL(H001614.Text) & "'"
        wStr += ",H001714 =  " & Decimal.Parse(H001714.Text).ToString
        wStr += ",H001814 =  " & Decimal.Parse(H001814.Text).ToString
        wStr += ",H001115 =  " & Decimal.Parse(H001115.Text).ToString
        wStr += ",H001215 = '" & cm.SanitizeSQL(H001215.Text) & "'"
        wStr += ",H001315 = '" & cm.SanitizeSQL(H001315.Text) & "'"
        wStr += ",H001415 = '" & cm.SanitizeSQL(H001415.Text) & "'"
        wStr += ",H001515 =  " & Decimal.Parse(H001515.Text).ToString
        wStr += ",H001615 = '" & cm.SanitizeSQL(H001615.Text) & "'"
        wStr += ",H001715 =  " & Decimal.Parse(H001715.Text).ToString
        wStr += ",H001815 =  " & Decimal.Parse(H001815.Text).ToString
        wStr += ",H001116 =  " & Decimal.Parse(H001116.Text).ToString
        wStr += ",H001216 = '" & cm.SanitizeSQL(H001216.Text) & "'"
        wStr += ",H001316 = '" & cm.SanitizeSQL(H001316.Text) & "'"
        wStr += ",H001416 = '" & cm.SanitizeSQL(H001416.Text) & "'"
        wStr += ",H001516 =  " & Decimal.Parse(H001516.Text).ToString
        wStr += ",H001616 = '" & cm.SanitizeSQL(H001616.Text) & "'"
        wStr += ",H001716 =  " & Decimal.Parse(H001716.Text).ToString
        wStr += ",H001816 =  " & Decimal.Parse(H001816.Text).ToString
        wStr += ",H001117 =  " & Decimal.Parse(H001117.Text).ToString
        wStr += ",H001217 = '" & cm.SanitizeSQL(H001217.Text) & "'"
        wStr += ",H001317 = '" & cm.SanitizeSQL(H001317.Text) & "'"
        wStr += ",H001417 = '" & cm.SanitizeSQL(H001417.Text) & "'"
        wStr += ",H001517 =  " & Decimal.Parse(H001517.Text).ToString
        wStr += ",H001617 = '" & cm.SanitizeSQL(H001617.Text) & "'"
        wStr += ",H001717 =  " & Decimal.Parse(H001717.Text).ToString
        wStr += ",H001817 =  " & Decimal.Parse(H001817.Text).ToString
        wStr += ",H0188 =  " & Decimal.Parse(H0188.Text).ToString
        ' The SET writes gupdchk(0) into UPDCHK, while the WHERE clause requires the stored UPDCHK
        ' to equal gupdchk(1). If the row's UPDCHK no longer matches, the statement changes no
        ' rows.
        wStr += ",UPDCHK = '" & gupdchk(0) & "'"
        ' The key is NENDO as quoted text, plus TCD and HCD as bare numbers. The extra range means
        ' a key whose HCD is outside 300 to 887, such as 250, matches no row.
        wStr += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        wStr += " AND UPDCHK = '" & gupdchk(1) & "';"

        Return wStr
    End Function

    ''' <summary>
    ''' Runs the check and then, in one transaction, Data_Update, ClsKousin.H05更 and Data_Set,
    ''' followed by a commit. If any of them throws, everything is rolled back, the gupdchk values
    ''' are restored, and the error is logged and shown.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim OraDB As New OdbcDbIf
        ' Dim with an upper bound of 2 gives three elements, indexes 0 to 2, one for each gupdchk
        ' entry copied below.
        Dim sav_updChk(2) As String
        ' The handler's own name, "登録ボタン_Click", serves both as the method field in the error log
        ' and as the title of the error alert.
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' When the check fails, nothing else happens here. The rewritten cells and Gamen_Check's
        ' alert are what the user gets back.
        If (Gamen_Check() = True) Then
            ' The copies are taken before anything can change gupdchk, so the Catch block can put
            ' the earlier values back.
            sav_updChk(0) = gupdchk(0)
            sav_updChk(1) = gupdchk(1)
            sav_updChk(2) = gupdchk(2)
            Try
                OraDB.Connect("kokuho")
                ' Everything up to the commit runs inside this transaction on the same connection.
                OraDB.BeginTransaction()

                'データ更新
                Data_Update(OraDB)

                '更新ロジック
                Dim kousin As New ClsKousin(OraDB) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
                ' kousin was built with the same OraDB, so its work is part of the same
                ' transaction and is undone with it on failure.
                kousin.H05更(0)

                '検索
                Data_Set(OraDB)

                ' The commit comes only after Data_Set has run, so a failure while reloading the
                ' screen also rolls back the saved data.
                OraDB.CommitTransaction()
                '戻るボタンイベント無効(更新ボタンクリック後、戻るボタンで更新できるのをふせぐ)
                戻るボタン.OnClientClick = ""
                ' This alert is registered under the same key that JMsgBox always uses, so it is
                ' the only message for the request unless an earlier call already registered one.
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                ' Index 0 is cleared rather than restored, while indexes 1 and 2 go back to the
                ' values saved before the attempt.
                gupdchk(0) = String.Empty
                gupdchk(1) = sav_updChk(1)
                gupdchk(2) = sav_updChk(2)

                ' The array is put back into the session so that the next request starts from
                ' these values.
                Session("UpdChk") = gupdchk

                ' The rollback undoes whatever Data_Update, H05更 and Data_Set had already written
                ' in this transaction.
                OraDB.RollbackTransaction()

                Dim IP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim Browser As String = Request.Browser.Browser & Request.Browser.Version
                ' The log line records the client address, the browser name with its version, the
                ' user, the screen, this handler's name, and the exception's source and message.
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IP, Browser, guserid, "H05画", methodName, ex.Source, ex.Message))
                ' The exception message is escaped by JMsgBox, but its title is not.
                JMsgBox(methodName, ex.Message)
            Finally
                ' Disconnect is in Finally, so it runs on both success and failure.
                OraDB.Disconnect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the page's specification PDF in a separate window. The file name takes the year from
    ''' gﾈﾝﾄﾞ, so a year YYYY gives PDF/H050000_YYYY.pdf.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        Window_Open("PDF/H050000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' Leaves the screen. When pm.gLock is 1, it redirects at once. Otherwise, an empty
    ''' OnClientClick (set after a successful save) leads to the HS画 call and a normal log entry,
    ''' and any other value leads to the conditional delete and a cancel log entry. It then
    ''' redirects.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        'ロック中の場合は、更新処理せず遷移する
        If pm.gLock = 1 Then
            ' Response.Redirect with one argument ends the response, so when the page is locked
            ' nothing below this block runs.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If


        '更新ボタン押下されていない場合、確認ダイアログ表示
        If 戻るボタン.OnClientClick = "" Then
            ' The range 300 and 887 passed here is the same HCD range that the update statement
            ' filters on.
            Dim clsHan As New ClsHan
            '検索処理
            clsHan.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            '操作ログを記録する
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式５", "")
        Else
            Dim ODB As New OdbcDbIf
            ' The delete matches only NENDO, TCD and HCD. It has neither the HCD range nor the
            ' UPDCHK condition that the update uses.
            Dim sql As String = "Delete From HENY06 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The delete runs only when cm.Refer2 on FLG03 of 変更有無表 returns 0 for the same key.
            If cm.Refer2("変更有無表", "FLG03", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                Try
                    ODB.Connect("kokuho")
                    ODB.ExecuteSql5(sql, -1)
                Finally
                    ' There is no Catch here, so if the delete throws, the connection is still
                    ' closed and disposed, but the exception propagates and the cancel log entry
                    ' and redirect below are not reached.
                    ODB.Disconnect()
                    ODB.Dispose()
                End Try
            End If
            '操作ログを記録する
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式５（キャンセル）", "")
        End If

        ' An empty gmenu falls back to HMENU1.aspx. Otherwise, the user is sent to the address
        ' held in gmenu.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub
End Class
