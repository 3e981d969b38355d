' Handles one record of an input form: numeric text boxes become an UPDATE on HENY101F12, the
' update is saved inside one transaction together with further update steps, and the back button
' either finishes or cancels the entry before redirecting. The register button runs Gamen_Check,
' takes a snapshot of gupdchk, then runs Data_Update, the two ClsKousin steps and Data_Set on a
' single connection, and commits or rolls back. The session-backed fields gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
' and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ are the row key in every statement. An empty 戻るボタン.OnClientClick, set after a
' successful commit, tells the back button which path to take.
Imports System.Web.UI.WebControls
Partial Public Class H091F画
    Inherits System.Web.UI.Page

    Dim guserid As String   'セッション変数
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer   'セッション変数
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer   'セッション変数
    Dim gﾈﾝﾄﾞ As Date   'セッション変数
    Dim gmenu As String         'セッション変数（一覧より）

    ''' <summary>
    ''' Builds the statement by string concatenation; each box goes through Decimal.Parse, so an
    ''' empty or non-numeric box throws before any SQL is returned, and formatting is normalised,
    ''' e.g. a box holding " 1,200 " yields 1200.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Sql_Update_Set_02 = ""
        Sql_Update_Set_02 += "UPDATE HENY101F12 SET "

        Sql_Update_Set_02 += " H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        Sql_Update_Set_02 += ",H1141 =  " & Decimal.Parse(H1141.Text).ToString()
        Sql_Update_Set_02 += ",H1142 =  " & Decimal.Parse(H1142.Text).ToString()
        Sql_Update_Set_02 += ",H1143 =  " & Decimal.Parse(H1143.Text).ToString()
        Sql_Update_Set_02 += ",H1291 =  " & Decimal.Parse(H1291.Text).ToString()
        Sql_Update_Set_02 += ",H1144 =  " & Decimal.Parse(H1144.Text).ToString()
        Sql_Update_Set_02 += ",H1145 =  " & Decimal.Parse(H1145.Text).ToString()
        Sql_Update_Set_02 += ",H1146 =  " & Decimal.Parse(H1146.Text).ToString()
        Sql_Update_Set_02 += ",H1148 =  " & Decimal.Parse(H1148.Text).ToString()
        Sql_Update_Set_02 += ",H1149 =  " & Decimal.Parse(H1149.Text).ToString()
        Sql_Update_Set_02 += ",H2141 =  " & Decimal.Parse(H2141.Text).ToString()
        Sql_Update_Set_02 += ",H2142 =  " & Decimal.Parse(H2142.Text).ToString()
        Sql_Update_Set_02 += ",H2143 =  " & Decimal.Parse(H2143.Text).ToString()
        Sql_Update_Set_02 += ",H2291 =  " & Decimal.Parse(H2291.Text).ToString()
        Sql_Update_Set_02 += ",H2144 =  " & Decimal.Parse(H2144.Text).ToString()
        Sql_Update_Set_02 += ",H2145 =  " & Decimal.Parse(H2145.Text).ToString()
        Sql_Update_Set_02 += ",H2146 =  " & Decimal.Parse(H2146.Text).ToString()
        Sql_Update_Set_02 += ",H2148 =  " & Decimal.Parse(H2148.Text).ToString()
        Sql_Update_Set_02 += ",H2149 =  " & Decimal.Parse(H2149.Text).ToString()
        Sql_Update_Set_02 += ",H3141 =  " & Decimal.Parse(H3141.Text).ToString()
        Sql_Update_Set_02 += ",H3142 =  " & Decimal.Parse(H3142.Text).ToString()
        Sql_Update_Set_02 += ",H3143 =  " & Decimal.Parse(H3143.Text).ToString()
        Sql_Update_Set_02 += ",H3144 =  " & Decimal.Parse(H3144.Text).ToString()
        Sql_Update_Set_02 += ",H3145 =  " & Decimal.Parse(H3145.Text).ToString()
        Sql_Update_Set_02 += ",H3148 =  " & Decimal.Parse(H3148.Text).ToString()
        Sql_Update_Set_02 += ",H3149 =  " & Decimal.Parse(H3149.Text).ToString()
        Sql_Update_Set_02 += ",H4141 =  " & Decimal.Parse(H4141.Text).ToString()
        Sql_Update_Set_02 += ",H4142 =  " & Decimal.Parse(H4142.Text).ToString()
        Sql_Update_Set_02 += ",H4143 =  " & Decimal.Parse(H4143.Text).ToString()
        Sql_Update_Set_02 += ",H4144 =  " & Decimal.Parse(H4144.Text).ToString()
        Sql_Update_Set_02 += ",H4145 =  " & Decimal.Parse(H4145.Text).ToString()
        Sql_Update_Set_02 += ",H4148 =  " & Decimal.Parse(H4148.Text).ToString()
        Sql_Update_Set_02 += ",H4149 =  " & Decimal.Parse(H4149.Text).ToString()

        ' Writes gupdchk(0) as the new UPDCHK while the WHERE below demands that the stored value
        ' still equal gupdchk(2), so the row changes only if nothing else has replaced its check
        ' value since.
        Sql_Update_Set_02 += ",UPDCHK = '" & gupdchk(0) & "'"

        ' NENDO is the Date turned to text by VB's implicit conversion; the extra HCD range makes
        ' any key outside 300 to 887 match no row.
        Sql_Update_Set_02 += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & "  and   HCD between 300 and 887"
        '2016/03/29 入力確認チェックの対策 条件にUPDCHKを追加 -------------------------------------------------START
        Sql_Update_Set_02 += " AND UPDCHK = '" & gupdchk(2) & "'"
        Sql_Update_Set_02 += " AND DIV = 0;"
        '2016/03/29 入力確認チェックの対策 条件にUPDCHKを追加 ---------------------------------------------------END
    End Function
    ''' <summary>
    ''' The check button does nothing but run Data_Check.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim Db As New OdbcDbIf
        ' Three-slot snapshot so the Catch block can put gupdchk back after a failed save.
        Dim keepChk() As String = {String.Empty, String.Empty, String.Empty}

        Dim strMethodName As String
        strMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name
        'チェックボタンが押されるタイミングが不明なため
        'もう一度データの保存をかけておく

        If Gamen_Check() Then
            '2016/03/29 入力確認チェックの対策 --------------------------------------------------------------------------------------------START
            keepChk(0) = gupdchk(0)
            ' Taken before any database work, so the values are from before Data_Update, ClsKousin
            ' or Data_Set ran.
            keepChk(1) = gupdchk(1)
            keepChk(2) = gupdchk(2)
            '2016/03/29 入力確認チェックの対策 --------------------------------------------------------------------------------------------E-N-D
            Try
                ' Connect sits inside the Try, so the Finally disconnect runs even when connecting
                ' or starting the transaction fails.
                Db.Connect("kokuho")
                Db.BeginTransaction()

                'SQL文定義
                Data_Update(Db)

                'ﾀｰｹﾞｯﾄ削除

                '更新処理
                Dim kousin As New ClsKousin(Db) _
                    With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, _
                    .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, _
                    .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
                ' Both steps get the same connection and transaction through the constructor and
                ' run in this order before Data_Set.
                kousin.H091F更1(0)
                kousin.H091F更2(0)

                Call Data_Set(Db)
                ' Commit comes only after every step succeeds; an exception at any earlier point
                ' reaches the rollback instead.
                Db.CommitTransaction()
                戻るボタン.OnClientClick = ""

                ' Clearing OnClientClick just before this is what later sends 戻るボタン_Click down its
                ' finish path rather than its cancel path.
                Call JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()
            Catch ex As Exception
                'チェックを戻す
                '2016/03/29 入力確認チェックの対策 ←この一行だけ追加----------------------------------------START
                gupdchk(0) = String.Empty
                '2016/03/29 入力確認チェックの対策 -------------------------------------------------------------------------------
                gupdchk(1) = keepChk(1)
                gupdchk(2) = keepChk(2)
                ' Slot 0 is cleared rather than restored, and the array is written back under
                ' "UpdChk" before rolling back.
                Session("UpdChk") = gupdchk
                Db.RollbackTransaction()

                Dim strClientIP As String = Web.HttpContext.Current.Request.UserHostAddress
                Dim strBrowser As String = Request.Browser.Browser + Request.Browser.Version
                ' The log line carries client IP, browser name plus version, user, page, method,
                ' and the exception's source and message.
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strClientIP, strBrowser, guserid, "H091F画", strMethodName, ex.Source, ex.Message))


                ' The alert shows the method name on the first line and the exception message on
                ' the second.
                Call JMsgBox(strMethodName, ex.Message)
            Finally
                Db.Disconnect()
            End Try
        End If

    End Sub
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The PDF name follows the year of gﾈﾝﾄﾞ, e.g. a date in 2016 opens PDF/H090100F_2016.pdf.
        Call Window_Open("PDF/H090100F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        Dim strDel As String

        ' When pm.gLock equals 1 the redirect ends the response at once, so neither the finish nor
        ' the cancel work below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If


        ' Finish path: HS画 is passed the same 300 to 887 range used in the UPDATE condition, then
        ' a log entry is written.
        If 戻るボタン.OnClientClick = "" Then
            Dim hn As ClsHan
            hn = New ClsHan
            Call hn.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            'ログの書込み
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－１附表", "")
        Else
            Dim db As New OdbcDbIf

            ' Two DELETE statements joined with semicolons remove the key's rows from HENY101F11
            ' and HENY101F12 in one ExecuteSql5 call.
            strDel = "Delete From HENY101F11 Where NENDO ='" & gﾈﾝﾄﾞ & "'" &
                                  " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ &
                                  " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            strDel &= "Delete From HENY101F12 Where NENDO ='" & gﾈﾝﾄﾞ & "'" &
                                  " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ &
                                  " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            'ﾀｰｹﾞｯﾄでない場合
            'チェックされていない場合は削除
            If cm.Refer2("変更有無表", "FLG13", "NENDO ='" & gﾈﾝﾄﾞ & "'" &
                                           " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ &
                                           " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                db.Connect("kokuho")
                ' Connect is outside this Try, so Disconnect and Dispose run only when the
                ' connection was opened.
                Try
                    db.ExecuteSql5(strDel, -1)
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            'ログの書込み
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－１附表（キャンセル）", "")
        End If


        '一覧から来たか確認します
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    ''' <summary>
    ''' One handler for twelve checkboxes; the last two characters of the sender's id pick the pair,
    ''' e.g. 入力17 gives 17 and so H001817 and H001917. Checked makes both editable on white,
    ''' unchecked makes them read-only on #FFFFC0, and focus goes to the H0018 box either way.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力16.CheckedChanged, 入力17.CheckedChanged, 入力18.CheckedChanged, 入力25.CheckedChanged, 入力26.CheckedChanged, 入力27.CheckedChanged, 入力34.CheckedChanged, 入力35.CheckedChanged, 入力36.CheckedChanged
        Dim inputNum As Integer = CInt(Right(sender.id, 2))
        If CType(Page.FindControl("入力" & inputNum.ToString("00")), CheckBox).Checked Then
            CType(Page.FindControl("H0018" & inputNum.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0018" & inputNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Page.FindControl("H0019" & inputNum.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0019" & inputNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Page.FindControl("H0018" & inputNum.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0018" & inputNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Page.FindControl("H0019" & inputNum.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0019" & inputNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        CType(Page.FindControl("H0018" & inputNum.ToString("00")), TextBox).Focus()
    End Sub
    '-----------------------------------------------------------------------
    'PDFファイルの表示（子ウィンドウ）
    '-----------------------------------------------------------------------
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' Next(99999) yields 0 to 99998, padded to five digits, e.g. 42 gives Key00042, so several
        ' popups in one request usually get distinct script keys and are not dropped as
        ' duplicates.
        Dim Key As New Random()
        Dim intKey As Integer = Key.Next(99999)

        ' Opens the page in a child window named by pTitle, sized 900 by 750 and scrollable.
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & intKey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    '-----------------------------------------------------------------------
    'メッセージボックス出力
    '-----------------------------------------------------------------------
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Doubles backslashes, strips CR and LF and removes both quote marks so the text fits
        ' inside the single-quoted alert string, e.g. It's done becomes Its done.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        ' The key is always Mess1, so only the first JMsgBox call in a request registers its alert
        ' and later ones are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
