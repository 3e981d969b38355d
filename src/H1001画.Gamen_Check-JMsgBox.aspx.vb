' Validates the page's entry boxes, saves every box into one row of HENY111 inside a transaction,
' and handles the check, register, spec-PDF and return buttons. The register handler calls
' Gamen_Check first. Only when that passes does it open the "kokuho" connection, run Data_Update,
' update management data through ClsKousin, reload with Data_Set and commit. The page-level values
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ pick the row, and the three-slot gupdchk array is shared
' between the handlers. The return button tells the registered and cancelled cases apart by
' whether its OnClientClick has been cleared by a successful registration.
Imports System.Reflection.MethodBase

Partial Public Class H1001画
    Inherits System.Web.UI.Page

    'クラスのインスタンス化

    Private Function Gamen_Check() As Boolean
        ' blnFocus records whether any box failed, and Focus holds the first failing box so the
        ' cursor can be sent back there after the alert; the two are always set together.
        Dim blnFocus As Boolean = False
        Dim Focus As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        ' Each of the twelve boxes below goes through the same three steps. StrConv Narrow turns
        ' full-width digits and commas into half-width so TryParse can read them. Text that fails
        ' is replaced by 0 and may claim focus. Text that passes is rewritten with thousands
        ' separators.
        Me.H0112.Text = StrConv(Me.H0112.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0112.Text) = False Then
            ' The Integer 0 becomes the text "0", so the box now holds a valid value but still
            ' counts as failed for this call; a second click would pass with zero.
            Me.H0112.Text = 0
            ' Only the first failing box in this fixed order (H0112 through H0062) keeps the
            ' focus.
            If blnFocus = False Then
                blnFocus = True
                Focus = H0112
            End If
        Else
            ' Example: "１２３４５６７" is narrowed to "1234567" and shown as "1,234,567". The trailing 0
            ' in the pattern keeps a lone "0" for zero, and any fractional part is rounded away,
            ' so "12.6" shows as "13".
            Me.H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0112.Text))
        End If
        Me.H0122.Text = StrConv(Me.H0122.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0122.Text) = False Then
            Me.H0122.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0122
            End If
        Else
            Me.H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0122.Text))
        End If
        Me.H0212.Text = StrConv(Me.H0212.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0212.Text) = False Then
            Me.H0212.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0212
            End If
        Else
            Me.H0212.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0212.Text))
        End If
        Me.H0222.Text = StrConv(Me.H0222.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0222.Text) = False Then
            Me.H0222.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0222
            End If
        Else
            Me.H0222.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0222.Text))
        End If
        Me.H0312.Text = StrConv(Me.H0312.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0312.Text) = False Then
            Me.H0312.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0312
            End If
        Else
            Me.H0312.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0312.Text))
        End If
        Me.H0322.Text = StrConv(Me.H0322.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0322.Text) = False Then
            Me.H0322.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0322
            End If
        Else
            Me.H0322.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0322.Text))
        End If
        Me.H0412.Text = StrConv(Me.H0412.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0412.Text) = False Then
            Me.H0412.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0412
            End If
        Else
            Me.H0412.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0412.Text))
        End If
        Me.H0422.Text = StrConv(Me.H0422.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0422.Text) = False Then
            Me.H0422.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0422
            End If
        Else
            Me.H0422.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0422.Text))
        End If
        Me.H0051.Text = StrConv(Me.H0051.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0051.Text) = False Then
            Me.H0051.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0051
            End If
        Else
            Me.H0051.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0051.Text))
        End If
        Me.H0052.Text = StrConv(Me.H0052.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0052.Text) = False Then
            Me.H0052.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0052
            End If
        Else
            Me.H0052.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0052.Text))
        End If
        Me.H0061.Text = StrConv(Me.H0061.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0061.Text) = False Then
            Me.H0061.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0061
            End If
        Else
            Me.H0061.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0061.Text))
        End If
        Me.H0062.Text = StrConv(Me.H0062.Text, VbStrConv.Narrow)
        If IsNumeric(Me.H0062.Text) = False Then
            Me.H0062.Text = 0
            If blnFocus = False Then
                blnFocus = True
                Focus = H0062
            End If
        Else
            Me.H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(Me.H0062.Text))
        End If
        ' All failures produce a single alert after every box has been processed, so each box is
        ' already normalised when the method returns False.
        If blnFocus = True Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            Focus.Focus()     'フォーカスセット
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds one UPDATE statement for HENY111 from the text of every listed box. Decimal.Parse
    ''' uses the current culture, which accepts the group separators added by Gamen_Check, so
    ''' "1,234,567" is written as 1234567. Boxes that Gamen_Check does not touch are parsed as they
    ''' stand, and text Decimal.Parse cannot read throws a FormatException to the caller.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim strSQL As String = "UPDATE HENY111 SET "
        'データ
        strSQL = strSQL & " H0111 =  " & Decimal.Parse(Me.H0111.Text).ToString
        strSQL = strSQL & ",H0112 =  " & Decimal.Parse(Me.H0112.Text).ToString
        strSQL = strSQL & ",H0113 =  " & Decimal.Parse(Me.H0113.Text).ToString
        strSQL = strSQL & ",H0121 =  " & Decimal.Parse(Me.H0121.Text).ToString
        strSQL = strSQL & ",H0122 =  " & Decimal.Parse(Me.H0122.Text).ToString
        strSQL = strSQL & ",H0123 =  " & Decimal.Parse(Me.H0123.Text).ToString
        strSQL = strSQL & ",H0131 =  " & Decimal.Parse(Me.H0131.Text).ToString
        strSQL = strSQL & ",H0132 =  " & Decimal.Parse(Me.H0132.Text).ToString
        strSQL = strSQL & ",H0133 =  " & Decimal.Parse(Me.H0133.Text).ToString
        strSQL = strSQL & ",H0134 =  " & Decimal.Parse(Me.H0134.Text).ToString
        strSQL = strSQL & ",H0135 =  " & Decimal.Parse(Me.H0135.Text).ToString
        strSQL = strSQL & ",H0211 =  " & Decimal.Parse(Me.H0211.Text).ToString
        strSQL = strSQL & ",H0212 =  " & Decimal.Parse(Me.H0212.Text).ToString
        strSQL = strSQL & ",H0213 =  " & Decimal.Parse(Me.H0213.Text).ToString
        strSQL = strSQL & ",H0221 =  " & Decimal.Parse(Me.H0221.Text).ToString
        strSQL = strSQL & ",H0222 =  " & Decimal.Parse(Me.H0222.Text).ToString
        strSQL = strSQL & ",H0223 =  " & Decimal.Parse(Me.H0223.Text).ToString
        strSQL = strSQL & ",H0231 =  " & Decimal.Parse(Me.H0231.Text).ToString
        strSQL = strSQL & ",H0232 =  " & Decimal.Parse(Me.H0232.Text).ToString
        strSQL = strSQL & ",H0233 =  " & Decimal.Parse(Me.H0233.Text).ToString
        strSQL = strSQL & ",H0234 =  " & Decimal.Parse(Me.H0234.Text).ToString
        strSQL = strSQL & ",H0235 =  " & Decimal.Parse(Me.H0235.Text).ToString
        strSQL = strSQL & ",H0311 =  " & Decimal.Parse(Me.H0311.Text).ToString
        strSQL = strSQL & ",H0312 =  " & Decimal.Parse(Me.H0312.Text).ToString
        strSQL = strSQL & ",H0313 =  " & Decimal.Parse(Me.H0313.Text).ToString
        strSQL = strSQL & ",H0321 =  " & Decimal.Parse(Me.H0321.Text).ToString
        strSQL = strSQL & ",H0322 =  " & Decimal.Parse(Me.H0322.Text).ToString
        strSQL = strSQL & ",H0323 =  " & Decimal.Parse(Me.H0323.Text).ToString
        strSQL = strSQL & ",H0331 =  " & Decimal.Parse(Me.H0331.Text).ToString
        strSQL = strSQL & ",H0332 =  " & Decimal.Parse(Me.H0332.Text).ToString
        strSQL = strSQL & ",H0333 =  " & Decimal.Parse(Me.H0333.Text).ToString
        strSQL = strSQL & ",H0334 =  " & Decimal.Parse(Me.H0334.Text).ToString
        strSQL = strSQL & ",H0335 =  " & Decimal.Parse(Me.H0335.Text).ToString
        strSQL = strSQL & ",H0411 =  " & Decimal.Parse(Me.H0411.Text).ToString
        strSQL = strSQL & ",H0412 =  " & Decimal.Parse(Me.H0412.Text).ToString
        strSQL = strSQL & ",H0413 =  " & Decimal.Parse(Me.H0413.Text).ToString
        strSQL = strSQL & ",H0421 =  " & Decimal.Parse(Me.H0421.Text).ToString
        strSQL = strSQL & ",H0422 =  " & Decimal.Parse(Me.H0422.Text).ToString
        strSQL = strSQL & ",H0423 =  " & Decimal.Parse(Me.H0423.Text).ToString
        strSQL = strSQL & ",H0431 =  " & Decimal.Parse(Me.H0431.Text).ToString
        strSQL = strSQL & ",H0432 =  " & Decimal.Parse(Me.H0432.Text).ToString
        strSQL = strSQL & ",H0433 =  " & Decimal.Parse(Me.H0433.Text).ToString
        strSQL = strSQL & ",H0434 =  " & Decimal.Parse(Me.H0434.Text).ToString
        strSQL = strSQL & ",H0435 =  " & Decimal.Parse(Me.H0435.Text).ToString
        strSQL = strSQL & ",H0511 =  " & Decimal.Parse(Me.H0511.Text).ToString
        strSQL = strSQL & ",H0512 =  " & Decimal.Parse(Me.H0512.Text).ToString
        strSQL = strSQL & ",H0513 =  " & Decimal.Parse(Me.H0513.Text).ToString
        strSQL = strSQL & ",H0521 =  " & Decimal.Parse(Me.H0521.Text).ToString
        strSQL = strSQL & ",H0522 =  " & Decimal.Parse(Me.H0522.Text).ToString
        strSQL = strSQL & ",H0523 =  " & Decimal.Parse(Me.H0523.Text).ToString
        strSQL = strSQL & ",H0531 =  " & Decimal.Parse(Me.H0531.Text).ToString
        strSQL = strSQL & ",H0532 =  " & Decimal.Parse(Me.H0532.Text).ToString
        strSQL = strSQL & ",H0533 =  " & Decimal.Parse(Me.H0533.Text).ToString
        strSQL = strSQL & ",H0534 =  " & Decimal.Parse(Me.H0534.Text).ToString
        strSQL = strSQL & ",H0535 =  " & Decimal.Parse(Me.H0535.Text).ToString
        strSQL = strSQL & ",H0051 =  " & Decimal.Parse(Me.H0051.Text).ToString
        strSQL = strSQL & ",H0052 =  " & Decimal.Parse(Me.H0052.Text).ToString
        strSQL = strSQL & ",H0053 =  " & Decimal.Parse(Me.H0053.Text).ToString
        strSQL = strSQL & ",H0061 =  " & Decimal.Parse(Me.H0061.Text).ToString
        strSQL = strSQL & ",H0062 =  " & Decimal.Parse(Me.H0062.Text).ToString
        strSQL = strSQL & ",H0063 =  " & Decimal.Parse(Me.H0063.Text).ToString
        strSQL = strSQL & ",H0071 =  " & Decimal.Parse(Me.H0071.Text).ToString
        strSQL = strSQL & ",H0072 =  " & Decimal.Parse(Me.H0072.Text).ToString
        strSQL = strSQL & ",H0073 =  " & Decimal.Parse(Me.H0073.Text).ToString
        ' UPDCHK receives the new key in slot 0, while the condition below requires the stored key
        ' to equal slot 1. If the row's key has changed since slot 1 was taken, no row matches and
        ' nothing is updated.
        strSQL = strSQL & ",UPDCHK = '" & gupdchk(0) & "'"
        '条件
        strSQL = strSQL & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        strSQL = strSQL & " AND UPDCHK = '" & gupdchk(1) & "';"
        Return strSQL
    End Function

    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        ' The check button only runs Data_Check; nothing is written to the database.
        Call Data_Check()
    End Sub

    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim db_main As New OdbcDbIf         'クラスのインスタンス化
        ' Copies of the three gupdchk slots, taken before the transaction so the failure path can
        ' put the earlier keys back.
        Dim strUpdchk() As String = {String.Empty, String.Empty, String.Empty}        '更新チェック用(1:進捗状況GET時,2:登録実行時)
        Dim StrFUNCTION As String = GetCurrentMethod().Name
        Dim cls As ClsKousin

        ' Gamen_Check both validates and rewrites the boxes, so it must run before anything in the
        ' transaction reads them.
        If Gamen_Check() = True Then  '簡易チェック
            strUpdchk(0) = gupdchk(0)     '新しい更新チェック-KEYを保存
            strUpdchk(1) = gupdchk(1)     '前回の新しい更新チェック-KEYをバックアップ
            strUpdchk(2) = gupdchk(2)     '新しい更新チェック-KEY2を保存
            Try
                'データベースに接続
                db_main.Connect("kokuho")
                ' Data_Update, H1001更 and Data_Set all run on db_main inside this one transaction,
                ' so an exception in any of them rolls back all three.
                Call db_main.BeginTransaction()     'トランザクション開始 
                Data_Update(db_main)
                '更新管理データの更新
                cls = New ClsKousin(db_main) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
                Call cls.H1001更(0)
                Data_Set(db_main)
                Call db_main.CommitTransaction()   'トランザクション終了(コミット) 
                ' The empty OnClientClick is what 戻るボタン_Click tests to take the registered path
                ' instead of the cancel path that deletes the HENY111 row.
                Me.戻るボタン.OnClientClick = ""
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                ' On failure slot 0 is cleared and slots 1 and 2 are restored from the copies,
                ' then stored in Session("UpdChk") so the next postback starts from the earlier
                ' keys.
                gupdchk(0) = String.Empty
                gupdchk(1) = strUpdchk(1)     '前回の新しい更新チェック-KEYを保存
                gupdchk(2) = strUpdchk(2)     '新しい更新チェック-KEY2を保存
                Session("UpdChk") = gupdchk
                ' Rollback comes before logging; the log line carries client address, browser name
                ' and version, user, page and method name, and the exception's source and message,
                ' and the message is then shown in an alert.
                Call db_main.RollbackTransaction()   'トランザクション終了(ロールバック)
                Dim clientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim clientBrow As String = Request.Browser.Browser & Request.Browser.Version
                Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, clientIP, clientBrow, guserid, "H1001画", StrFUNCTION, ex.Source, ex.Message))
                Call JMsgBox(StrFUNCTION, ex.Message)
            Finally
                ' Disconnect runs after either commit or rollback.
                Call db_main.Disconnect()
            End Try
        End If
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The PDF name is built from the four-digit year of gﾈﾝﾄﾞ, giving one spec file per year.
        Window_Open("PDF/H100100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        'メニュー等からロック解除せず遷移してきた場合、画面遷移時にロック解除する
        If pm.gLock = 1 Then
            ' When pm.gLock is 1 the page leaves at once; Response.Redirect with one argument ends
            ' the response, so neither branch below runs.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        'メニュー等からロック解除せず遷移してきた場合、画面遷移時にロック解除する
        If 戻るボタン.OnClientClick = "" Then
            ' Registered path: HS画 is called with the same year and codes and with the same
            ' 300–887 range that the update's condition uses, and the return is logged.
            Dim ClsTenso As New ClsHan
            '変更申請日付
            Call ClsTenso.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            'ログ
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１０－１", "")
        Else
            'データがない場合、ヘッダーも削除する
            Dim db_main As New OdbcDbIf
            ' Cancel path: the delete uses the same year and codes but has no HCD range, unlike
            ' the update.
            Dim sql As String = "Delete From HENY111 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' Refer2 reads FLG25 from 変更有無表 for exactly the same key as the delete, and the delete
            ' runs only when it returns 0.
            If cm.Refer2("変更有無表", "FLG25", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then   '変更申請済の場合実行しない
                db_main.Connect("kokuho")
                Try
                    db_main.ExecuteSql5(sql, -1)
                Finally
                    ' Disconnect and Dispose run even when the delete throws.
                    db_main.Disconnect()
                    db_main.Dispose()
                End Try
            End If
            'ログ  キャンセル時はログを取って戻る
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１０－１（キャンセル）", "")
        End If

        ' Both the registered and cancelled paths end here, returning to gmenu or to HMENU1.aspx
        ' when gmenu is empty.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub


    ''' <summary>
    ''' Opens pName in a new browser window named pTitle by registering a startup script.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim rnd As New Random
        ' Next(99999) returns 0 to 99998, formatted as five digits. RegisterStartupScript ignores
        ' a repeated type and key, so the random key lets a second call in the same request
        ' register as well, unless both calls draw the same number.
        Dim key As Integer = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & key.ToString("00000"), "<script type='text/javascript'>window.open('" + pName + "','" + pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows two lines in a browser alert.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled and CR, LF and both quote characters are removed so the message
        ' can sit inside a single-quoted script string; pMsg1 is inserted unchanged.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" means only the first JMsgBox call in a request produces an alert,
        ' and later calls in the same request are dropped. The \n is written into the script,
        ' where it breaks the alert between the two lines.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
