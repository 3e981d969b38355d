Option Explicit On
Imports System.Data.Odbc

Partial Public Class H10画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Normalises and checks the thirteen amount boxes listed below before a save. Each box is
    ''' narrowed to half-width characters. A numeric box is then reformatted with thousands
    ''' separators, and a non-numeric one is reset to 0. Every box is processed even after a
    ''' failure, so every bad box is zeroed, but only the first bad one gets focus. Returns False
    ''' after showing the message, and True when every box parsed.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        Gamen_Check = False

        ' fError records that some box failed. fFocusSet keeps only the first failing box, because
        ' later failures skip the assignment once fError is set.
        Dim fError As Boolean = False
        Dim fFocusSet As Control = Nothing

        ' For example, full-width "１２３４５" becomes "12345", which passes the test and is shown as
        ' "12,345". A blank box fails the test and becomes "0".
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0112
            End If
        Else
            ' The pattern has no decimal places, so any fraction is rounded off in the shown text.
            ' The separators it adds are accepted by IsNumeric and Decimal.Parse, so a second
            ' check or the UPDATE builder can read the box again.
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If
        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0122.Text) Then
            H0122.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If
        H0212.Text = StrConv(H0212.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0212.Text) Then
            H0212.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0212
            End If
        Else
            H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0212.Text))
        End If
        H0222.Text = StrConv(H0222.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0222.Text) Then
            H0222.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0222
            End If
        Else
            H0222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0222.Text))
        End If
        H0312.Text = StrConv(H0312.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0312.Text) Then
            H0312.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0312
            End If
        Else
            H0312.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0312.Text))
        End If
        H0322.Text = StrConv(H0322.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0322.Text) Then
            H0322.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0322
            End If
        Else
            H0322.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0322.Text))
        End If
        H0412.Text = StrConv(H0412.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0412.Text) Then
            H0412.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0412
            End If
        Else
            H0412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0412.Text))
        End If
        H0422.Text = StrConv(H0422.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0422.Text) Then
            H0422.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0422
            End If
        Else
            H0422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0422.Text))
        End If
        H0051.Text = StrConv(H0051.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0051.Text) Then
            H0051.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0051
            End If
        Else
            H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0051.Text))
        End If
        H0052.Text = StrConv(H0052.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0052.Text) Then
            H0052.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0052
            End If
        Else
            H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0052.Text))
        End If
        H0061.Text = StrConv(H0061.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0061.Text) Then
            H0061.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0061
            End If
        Else
            H0061.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0061.Text))
        End If
        H0062.Text = StrConv(H0062.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0062.Text) Then
            H0062.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0062
            End If
        Else
            H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0062.Text))
        End If
        H0081.Text = StrConv(H0081.Text, VbStrConv.Narrow) '半角変換
        If Not IsNumeric(H0081.Text) Then
            H0081.Text = 0
            If Not fError Then
                fError = True
                fFocusSet = H0081
            End If
        Else
            H0081.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0081.Text))
        End If

        ' The message and the focus come once, after all boxes are processed, and the function
        ' leaves with its default value of False.
        If fError Then
            Me.JMsgBox("データチェック", "入力内容を確認して下さい。") '入力内容メッセージ
            fFocusSet.Focus()
            Exit Function
        End If

        Gamen_Check = True
    End Function

    ''' <summary>
    ''' Builds one UPDATE for HENY11 that writes every amount box plus a new stamp. Each text is
    ''' parsed back from its formatted form, so "12,345" is written as 12345. A box whose text
    ''' cannot be parsed makes Decimal.Parse throw while the statement is being built.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim sSQL As String = "UPDATE HENY11 SET "
        sSQL &= " H0111 =  " & Decimal.Parse(H0111.Text).ToString
        sSQL &= ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        sSQL &= ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        sSQL &= ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        sSQL &= ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        sSQL &= ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        sSQL &= ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        sSQL &= ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        sSQL &= ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        sSQL &= ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        sSQL &= ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        sSQL &= ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        sSQL &= ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        sSQL &= ",H0211 =  " & Decimal.Parse(H0211.Text).ToString
        sSQL &= ",H0212 =  " & Decimal.Parse(H0212.Text).ToString
        sSQL &= ",H0213 =  " & Decimal.Parse(H0213.Text).ToString
        sSQL &= ",H0221 =  " & Decimal.Parse(H0221.Text).ToString
        sSQL &= ",H0222 =  " & Decimal.Parse(H0222.Text).ToString
        sSQL &= ",H0223 =  " & Decimal.Parse(H0223.Text).ToString
        sSQL &= ",H0231 =  " & Decimal.Parse(H0231.Text).ToString
        sSQL &= ",H0232 =  " & Decimal.Parse(H0232.Text).ToString
        sSQL &= ",H0233 =  " & Decimal.Parse(H0233.Text).ToString
        sSQL &= ",H0234 =  " & Decimal.Parse(H0234.Text).ToString
        sSQL &= ",H0235 =  " & Decimal.Parse(H0235.Text).ToString
        sSQL &= ",H0261 =  " & Decimal.Parse(H0261.Text).ToString
        sSQL &= ",H0262 =  " & Decimal.Parse(H0262.Text).ToString
        sSQL &= ",H0311 =  " & Decimal.Parse(H0311.Text).ToString
        sSQL &= ",H0312 =  " & Decimal.Parse(H0312.Text).ToString
        sSQL &= ",H0313 =  " & Decimal.Parse(H0313.Text).ToString
        sSQL &= ",H0321 =  " & Decimal.Parse(H0321.Text).ToString
        sSQL &= ",H0322 =  " & Decimal.Parse(H0322.Text).ToString
        sSQL &= ",H0323 =  " & Decimal.Parse(H0323.Text).ToString
        sSQL &= ",H0331 =  " & Decimal.Parse(H0331.Text).ToString
        sSQL &= ",H0332 =  " & Decimal.Parse(H0332.Text).ToString
        sSQL &= ",H0333 =  " & Decimal.Parse(H0333.Text).ToString
        sSQL &= ",H0334 =  " & Decimal.Parse(H0334.Text).ToString
        sSQL &= ",H0335 =  " & Decimal.Parse(H0335.Text).ToString
        sSQL &= ",H0361 =  " & Decimal.Parse(H0361.Text).ToString
        sSQL &= ",H0362 =  " & Decimal.Parse(H0362.Text).ToString
        sSQL &= ",H0411 =  " & Decimal.Parse(H0411.Text).ToString
        sSQL &= ",H0412 =  " & Decimal.Parse(H0412.Text).ToString
        sSQL &= ",H0413 =  " & Decimal.Parse(H0413.Text).ToString
        sSQL &= ",H0421 =  " & Decimal.Parse(H0421.Text).ToString
        sSQL &= ",H0422 =  " & Decimal.Parse(H0422.Text).ToString
        sSQL &= ",H0423 =  " & Decimal.Parse(H0423.Text).ToString
        sSQL &= ",H0431 =  " & Decimal.Parse(H0431.Text).ToString
        sSQL &= ",H0432 =  " & Decimal.Parse(H0432.Text).ToString
        sSQL &= ",H0433 =  " & Decimal.Parse(H0433.Text).ToString
        sSQL &= ",H0434 =  " & Decimal.Parse(H0434.Text).ToString
        sSQL &= ",H0435 =  " & Decimal.Parse(H0435.Text).ToString
        sSQL &= ",H0461 =  " & Decimal.Parse(H0461.Text).ToString
        sSQL &= ",H0462 =  " & Decimal.Parse(H0462.Text).ToString
        sSQL &= ",H0511 =  " & Decimal.Parse(H0511.Text).ToString
        sSQL &= ",H0512 =  " & Decimal.Parse(H0512.Text).ToString
        sSQL &= ",H0513 =  " & Decimal.Parse(H0513.Text).ToString
        sSQL &= ",H0521 =  " & Decimal.Parse(H0521.Text).ToString
        sSQL &= ",H0522 =  " & Decimal.Parse(H0522.Text).ToString
        sSQL &= ",H0523 =  " & Decimal.Parse(H0523.Text).ToString
        sSQL &= ",H0531 =  " & Decimal.Parse(H0531.Text).ToString
        sSQL &= ",H0532 =  " & Decimal.Parse(H0532.Text).ToString
        sSQL &= ",H0533 =  " & Decimal.Parse(H0533.Text).ToString
        sSQL &= ",H0534 =  " & Decimal.Parse(H0534.Text).ToString
        sSQL &= ",H0535 =  " & Decimal.Parse(H0535.Text).ToString
        sSQL &= ",H0561 =  " & Decimal.Parse(H0561.Text).ToString
        sSQL &= ",H0562 =  " & Decimal.Parse(H0562.Text).ToString
        sSQL &= ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        sSQL &= ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        sSQL &= ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        sSQL &= ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        sSQL &= ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        sSQL &= ",H0063 =  " & Decimal.Parse(H0063.Text).ToString
        sSQL &= ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        sSQL &= ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        sSQL &= ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        sSQL &= ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        sSQL &= ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        ' The row gets the new stamp gupdchk(0), but only if its stored UPDCHK still equals
        ' gupdchk(1). If the row was changed since that stamp was read, the WHERE matches nothing
        ' and no row is updated.
        sSQL &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' HCD is compared as a number: the literals read as 1 and 299, so an insurer number
        ' outside 1 to 299 matches no row.
        sSQL &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
             & "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
             & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
             & " and  HCD between 001 and 299"
        sSQL &= " AND UPDCHK = '" & gupdchk(1) & "';"

        Return sSQL
    End Function

    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' Saves the screen in one transaction. It validates first, then runs the update, the ClsKousin
    ''' step and a reload of the screen over the same connection, then commits. Any exception rolls
    ''' back, restores the stamps and shows the error. The Finally block closes the connection in
    ''' every case.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim dbKoushin As New OdbcDbIf
        ' oChk holds the three stamp strings read before the save. They sit in a separate array,
        ' so replacing gupdchk's elements later leaves these values intact.
        Dim oChk() As String = {String.Empty, String.Empty, String.Empty}
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        ' A validation failure stops here, before any connection is opened; Gamen_Check has
        ' already shown its message.
        If Gamen_Check() = False Then Exit Sub

        oChk(0) = gupdchk(0)
        oChk(1) = gupdchk(1)
        oChk(2) = gupdchk(2)
        Try
            dbKoushin.Connect("kokuho") '一つ上の階層
            dbKoushin.BeginTransaction()

            Data_Update(dbKoushin)

            ' ClsKousin is handed the same open connection used by the update, and its H10更(0)
            ' runs between the update and the commit.
            Dim ckDb As New ClsKousin(dbKoushin)
            With ckDb
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                .H10更(0)
            End With

            ' The reload runs before the commit. If it throws, the catch below rolls the update
            ' back as well.
            Data_Set(dbKoushin)

            ' Clearing OnClientClick after the commit marks the page as saved. 戻るボタン_Click reads
            ' an empty value as the signal to finish the entry rather than delete the HENY11 row.
            dbKoushin.CommitTransaction()
            戻るボタン.OnClientClick = ""

            Me.JMsgBox("データ登録", "入力したデータを登録しました。") '入力内容メッセージ
            戻るボタン.Focus()

        Catch ex As Exception
            'エラーが発生した場合に行う処理
            gupdchk(0) = String.Empty
            ' On failure gupdchk(0) is blanked and the other two stamps go back to their values
            ' from before this save. The array is then stored in the session again, so the next
            ' attempt starts from those stamps.
            gupdchk(1) = oChk(1)
            gupdchk(2) = oChk(2)
            Session("UpdChk") = gupdchk

            ' Rollback comes before the logging and the message.
            dbKoushin.RollbackTransaction()
            Dim strUserIPAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim strUserAgent As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strUserIPAddress, strUserAgent, guserid, "H10画", methodName, ex.Source, ex.Message))
            Me.JMsgBox(methodName, ex.Message)

        Finally
            dbKoushin.Disconnect()

        End Try
    End Sub


    '仕様ボタン処理
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' The four-digit year of gﾈﾝﾄﾞ picks the PDF, so each fiscal year needs its own
        ' PDF/H100000_yyyy.pdf file.
        Call Window_Open("PDF/H100000_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")

    End Sub
    ''' <summary>
    ''' Leaves for the menu named by gmenu, or for HMENU1.aspx when gmenu is empty. Before that it
    ''' finishes the entry if the page was saved, or removes the HENY11 row if it was not.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' A locked page redirects at once. Response.Redirect ends the request, so neither the
        ' completion branch nor the delete branch below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx") 'メニューへ
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick is what 登録ボタン_Click leaves after a committed save. ClsHan.HS画 is
        ' then called with this year, prefecture and insurer plus the fixed arguments 0, 0, 1 and
        ' 299, and a normal entry log is written.
        If 戻るボタン.OnClientClick = "" Then

            Dim han As New ClsHan
            With han
                .HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)
            End With

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１０", "")
        Else
            ' Otherwise the entry is cancelled. The HENY11 row for this year, prefecture and
            ' insurer is deleted only when the FLG24 value read from 変更有無表 for the same keys is 0.
            ' A cancel log is written either way.
            Dim dbHenY11 As New OdbcDbIf
            Dim sql As String = "Delete From HENY11" _
                            & " Where NENDO ='" & gﾈﾝﾄﾞ & "'" _
                            & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                            & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            If cm.Refer2("変更有無表", "FLG24", "NENDO ='" & gﾈﾝﾄﾞ & "'" _
                            & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ _
                            & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                dbHenY11.Connect("kokuho") '一つ上の階層
                Try
                    ' The Finally block disconnects and disposes even if the delete throws. There
                    ' is no Catch here, so such an error leaves the handler before the log and the
                    ' redirect.
                    dbHenY11.ExecuteSql5(sql, -1)
                Finally
                    dbHenY11.Disconnect()
                    dbHenY11.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１０（キャンセル）", "")
        End If

        ' The completion and cancel branches both end here, with the same menu choice as the lock
        ' path.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx") 'メニューへ
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    'Windowオープン
    '<param name="pName">パス</param>
    '<param name="pTitle">ウィンドウ名</param>
    Private Sub Window_Open(
                ByVal pName As String,
                Optional ByVal pTitle As String = "印刷画面"
            )
        ' Next(99999) returns 0 to 99998, padded to five digits; for example, 42 gives Key00042. A
        ' type and key pair registers only once per request, so a fresh key usually keeps a second
        ' window script in the same request from being dropped.
        Dim oRndId As Integer = New System.Random().Next(99999)
        Dim oKey As String = "Key" + oRndId.ToString("00000")

        ' The startup script runs after the page loads and opens pName in a named 900 by 750
        ' window with scrollbars and resizing.
        ClientScript.RegisterStartupScript(Me.GetType(), oKey, "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    '<summary>メッセージBOX表示（引数は日本語表示可能）</summary>
    '<param name="pMsg1">表示メッセージ内容1</param>
    '<param name="pMsg2">表示メッセージ内容2</param>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Only pMsg2 is escaped for the single-quoted alert literal: backslashes are doubled, and
        ' CR, LF and both kinds of quote are removed. For example, "a'b\c" becomes "ab\\c", which
        ' the alert shows as ab\c. pMsg1 goes in unchanged.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' Because the key Mess1 is fixed, only the first JMsgBox call in a request registers a
        ' script. The "\n" inside the literal puts the two parts on separate lines of the alert.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
