' Validates and saves one input screen's figures for the row with HCD 999, and lets the user open
' a reference PDF or leave. 登録ボタン_Click runs Gamen_Check first. Inside one ODBC transaction it
' then calls Data_Update, runs the five ClsKousin steps and Data_Set, and commits; any exception
' rolls all of it back. The gupdchk array is shared state: Sql_Update_Set_01 writes gupdchk(0) as
' the new UPDCHK and matches gupdchk(1) as the old one, and a failed save restores the array and
' stores it in Session. A commit clears 戻るボタン.OnClientClick, and 戻るボタン_Click uses that to pick its
' logging branch.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Web


Partial Public Class H10公画
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Returns True when the screen may be saved, and only H0081 is tested. A bad value is replaced
    ''' by "0", the first failing box is kept in ctl so the alert can put focus back on it, and the
    ''' result becomes False.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)
        Gamen_Check = True
        ' bln records that a failure has been seen and ctl holds the box to focus; the inner If
        ' lets only the first failure set ctl.
        Dim bln As Boolean = False
        Dim ctl As System.Web.UI.WebControls.TextBox = Nothing

        ' Narrow turns full-width digits and commas into half-width ones, so input such as "１２３"
        ' is tested and stored as "123".
        H0081.Text = StrConv(H0081.Text, VbStrConv.Narrow)
        If Not IsNumeric(H0081.Text) Then
            H0081.Text = "0"
            If bln = False Then
                bln = True
                ctl = H0081
            End If
        Else
            ' Valid text is shown back with thousands separators and no decimal places, e.g.
            ' "1234567" becomes "1,234,567" and "0" stays "0"; Decimal.Parse with its default
            ' Number style reads those commas back.
            H0081.Text = String.Format("{0:###,###,###,###,##0}", Decimal.Parse(H0081.Text))
        End If


        ' Only one alert is raised, and focus goes to the first failing box.
        If bln = True Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            ctl.Focus()
            Gamen_Check = False
        End If
    End Function

    ''' <summary>
    ''' Builds a single UPDATE for the HENY11公 row keyed by year, prefecture number and HCD 999,
    ''' taking every value from a box's text. Each Decimal.Parse strips the display commas, so
    ''' "1,234,567" is written as 1234567. It throws on text it can't read, so every box must hold
    ''' parseable text before this runs.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim strupdsql As String = "UPDATE HENY11公 SET "

        strupdsql += " H0111 =  " + Decimal.Parse(H0111.Text).ToString
        strupdsql += ",H0112 =  " + Decimal.Parse(H0112.Text).ToString
        strupdsql += ",H0113 =  " + Decimal.Parse(H0113.Text).ToString
        strupdsql += ",H0121 =  " + Decimal.Parse(H0121.Text).ToString
        strupdsql += ",H0122 =  " + Decimal.Parse(H0122.Text).ToString
        strupdsql += ",H0123 =  " + Decimal.Parse(H0123.Text).ToString
        strupdsql += ",H0131 =  " + Decimal.Parse(H0131.Text).ToString
        strupdsql += ",H0132 =  " + Decimal.Parse(H0132.Text).ToString
        strupdsql += ",H0133 =  " + Decimal.Parse(H0133.Text).ToString
        strupdsql += ",H0134 =  " + Decimal.Parse(H0134.Text).ToString
        strupdsql += ",H0135 =  " + Decimal.Parse(H0135.Text).ToString
        strupdsql += ",H0161 =  " + Decimal.Parse(H0161.Text).ToString
        strupdsql += ",H0162 =  " + Decimal.Parse(H0162.Text).ToString
        strupdsql += ",H0211 =  " + Decimal.Parse(H0211.Text).ToString
        strupdsql += ",H0212 =  " + Decimal.Parse(H0212.Text).ToString
        strupdsql += ",H0213 =  " + Decimal.Parse(H0213.Text).ToString
        strupdsql += ",H0221 =  " + Decimal.Parse(H0221.Text).ToString
        strupdsql += ",H0222 =  " + Decimal.Parse(H0222.Text).ToString
        strupdsql += ",H0223 =  " + Decimal.Parse(H0223.Text).ToString
        strupdsql += ",H0231 =  " + Decimal.Parse(H0231.Text).ToString
        strupdsql += ",H0232 =  " + Decimal.Parse(H0232.Text).ToString
        strupdsql += ",H0233 =  " + Decimal.Parse(H0233.Text).ToString
        strupdsql += ",H0234 =  " + Decimal.Parse(H0234.Text).ToString
        strupdsql += ",H0235 =  " + Decimal.Parse(H0235.Text).ToString
        strupdsql += ",H0261 =  " + Decimal.Parse(H0261.Text).ToString
        strupdsql += ",H0262 =  " + Decimal.Parse(H0262.Text).ToString
        strupdsql += ",H0311 =  " + Decimal.Parse(H0311.Text).ToString
        strupdsql += ",H0312 =  " + Decimal.Parse(H0312.Text).ToString
        strupdsql += ",H0313 =  " + Decimal.Parse(H0313.Text).ToString
        strupdsql += ",H0321 =  " + Decimal.Parse(H0321.Text).ToString
        strupdsql += ",H0322 =  " + Decimal.Parse(H0322.Text).ToString
        strupdsql += ",H0323 =  " + Decimal.Parse(H0323.Text).ToString
        strupdsql += ",H0331 =  " + Decimal.Parse(H0331.Text).ToString
        strupdsql += ",H0332 =  " + Decimal.Parse(H0332.Text).ToString
        strupdsql += ",H0333 =  " + Decimal.Parse(H0333.Text).ToString
        strupdsql += ",H0334 =  " + Decimal.Parse(H0334.Text).ToString
        strupdsql += ",H0335 =  " + Decimal.Parse(H0335.Text).ToString
        strupdsql += ",H0361 =  " + Decimal.Parse(H0361.Text).ToString
        strupdsql += ",H0362 =  " + Decimal.Parse(H0362.Text).ToString
        strupdsql += ",H0411 =  " + Decimal.Parse(H0411.Text).ToString
        strupdsql += ",H0412 =  " + Decimal.Parse(H0412.Text).ToString
        strupdsql += ",H0413 =  " + Decimal.Parse(H0413.Text).ToString
        strupdsql += ",H0421 =  " + Decimal.Parse(H0421.Text).ToString
        strupdsql += ",H0422 =  " + Decimal.Parse(H0422.Text).ToString
        strupdsql += ",H0423 =  " + Decimal.Parse(H0423.Text).ToString
        strupdsql += ",H0431 =  " + Decimal.Parse(H0431.Text).ToString
        strupdsql += ",H0432 =  " + Decimal.Parse(H0432.Text).ToString
        strupdsql += ",H0433 =  " + Decimal.Parse(H0433.Text).ToString
        strupdsql += ",H0434 =  " + Decimal.Parse(H0434.Text).ToString
        strupdsql += ",H0435 =  " + Decimal.Parse(H0435.Text).ToString
        strupdsql += ",H0461 =  " + Decimal.Parse(H0461.Text).ToString
        strupdsql += ",H0462 =  " + Decimal.Parse(H0462.Text).ToString
        strupdsql += ",H0511 =  " + Decimal.Parse(H0511.Text).ToString
        strupdsql += ",H0512 =  " + Decimal.Parse(H0512.Text).ToString
        strupdsql += ",H0513 =  " + Decimal.Parse(H0513.Text).ToString
        strupdsql += ",H0521 =  " + Decimal.Parse(H0521.Text).ToString
        strupdsql += ",H0522 =  " + Decimal.Parse(H0522.Text).ToString
        strupdsql += ",H0523 =  " + Decimal.Parse(H0523.Text).ToString
        strupdsql += ",H0531 =  " + Decimal.Parse(H0531.Text).ToString
        strupdsql += ",H0532 =  " + Decimal.Parse(H0532.Text).ToString
        strupdsql += ",H0533 =  " + Decimal.Parse(H0533.Text).ToString
        strupdsql += ",H0534 =  " + Decimal.Parse(H0534.Text).ToString
        strupdsql += ",H0535 =  " + Decimal.Parse(H0535.Text).ToString
        strupdsql += ",H0561 =  " + Decimal.Parse(H0561.Text).ToString
        strupdsql += ",H0562 =  " + Decimal.Parse(H0562.Text).ToString

        strupdsql += ",H0051 =  " + Decimal.Parse(H0051.Text).ToString
        strupdsql += ",H0052 =  " + Decimal.Parse(H0052.Text).ToString
        strupdsql += ",H0053 =  " + Decimal.Parse(H0053.Text).ToString
        strupdsql += ",H0061 =  " + Decimal.Parse(H0061.Text).ToString
        strupdsql += ",H0062 =  " + Decimal.Parse(H0062.Text).ToString
        strupdsql += ",H0063 =  " + Decimal.Parse(H0063.Text).ToString
        strupdsql += ",H0071 =  " + Decimal.Parse(H0071.Text).ToString
        strupdsql += ",H0072 =  " + Decimal.Parse(H0072.Text).ToString
        strupdsql += ",H0073 =  " + Decimal.Parse(H0073.Text).ToString
        strupdsql += ",H0081 =  " + Decimal.Parse(H0081.Text).ToString
        strupdsql += ",H0082 =  " + Decimal.Parse(H0082.Text).ToString

        ' The row gets the new key gupdchk(0) only if its UPDCHK still equals gupdchk(1), the key
        ' read earlier. If another save changed it in between, the WHERE clause matches no row.
        strupdsql += ",UPDCHK = '" + gupdchk(0) + "'"

        strupdsql += "  where NENDO =  '" + gﾈﾝﾄﾞ + "'"
        strupdsql += "  and  TCD =  " + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        strupdsql += " and  HCD = 999"
        strupdsql += " AND UPDCHK = '" + gupdchk(1) + "';"

        Return strupdsql
    End Function

    ''' <summary>
    ''' Saves the screen. Validation happens before any database work, and a copy of gupdchk is
    ''' taken before the transaction so that a failure can put it back. Every database step shares
    ''' cn and its transaction, so one commit or rollback covers them all.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim cn As New OdbcDbIf

        Dim tmpupdchk(8) As String
        Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' Snapshot of all nine keys (indices 0 to 8). The Catch block copies it back, so a failed
        ' save leaves gupdchk as it was before this click.
        Array.Copy(gupdchk, tmpupdchk, 9)

        Try
            cn.Connect("kokuho")
            cn.BeginTransaction()

            Data_Update(cn)

            ' ClsKousin is given the same cn, so its five calls run inside this transaction and
            ' are rolled back with the update if any of them throws.
            Dim clskousin As New ClsKousin(cn)
            clskousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            clskousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            clskousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            clskousin.H10公集2()
            clskousin.H11公集2()
            clskousin.H01公集2()
            clskousin.HK31公集2()
            clskousin.HK31B公集2()

            Data_Set(cn)

            ' After the commit the client-side handler on 戻るボタン is cleared. 戻るボタン_Click treats an
            ' empty OnClientClick as a completed save and takes its non-cancel branch.
            cn.CommitTransaction()
            戻るボタン.OnClientClick = ""
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' gupdchk is restored from the snapshot before the Session copy is written, so any key
            ' change made during the failed attempt is dropped.
            Array.Copy(tmpupdchk, gupdchk, 9)

            '旧チェックキーマッチングＮＧの場合
            gupdchk(0) = String.Empty

            '旧チェックキーをSESSION保存
            Session("UpdChk") = gupdchk

            ' Undoes Data_Update, the ClsKousin steps and Data_Set together.
            cn.RollbackTransaction()

            Dim strIP As String = HttpContext.Current.Request.UserHostAddress
            Dim strUsrAgent As String = Request.Browser.Browser & Request.Browser.Version
            ' The log entry holds the client IP, the browser name plus version, the user id, the
            ' page name, the method name ("登録ボタン_Click" via reflection) and the exception source
            ' and message, filled into cm.ErrorLogMessageFormat.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, strIP, strUsrAgent, guserid, "H10公画", strMethodName, ex.Source, ex.Message))

            JMsgBox(strMethodName, ex.Message)
        Finally
            ' Runs on success and failure alike.
            cn.Disconnect()
        End Try
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' Opens the PDF for the current year in a new window; a gﾈﾝﾄﾞ in 2020 gives
        ' "PDF/H100000T_2020.pdf".
        Window_Open("PDF/" + "H100000T" + "_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")

    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect with one argument ends the response, so when pm.gLock is 1 the page
        ' leaves without calling ClsHan or writing a log entry.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU3.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' OnClientClick is empty only after a successful save in 登録ボタン_Click. In that case
        ' ClsHan.HSK画 runs and a normal log entry is written; otherwise the log records a cancel.
        If 戻るボタン.OnClientClick = "" Then

            Dim clshan As New ClsHan
            clshan.HSK画(gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾈﾝﾄﾞ)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式１０（公）", "")

        Else
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, TNM.Text, "変更申請", "入力処理　様式１０（公）（キャンセル）", "")
        End If

        If gmenu = "" Then
            Response.Redirect("HMENU3.aspx")
        Else
            Response.Redirect(gmenu)
        End If


    End Sub

    ''' <summary>
    ''' Registers a startup script that opens pName in a new 900x750 window named pTitle. The key
    ''' gets a random five-digit suffix (42 gives "Key00042"), so several calls in one request
    ''' register separate scripts instead of being dropped as duplicates.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        Dim rdm As New Random
        Dim rdmvalue As Integer

        rdmvalue = rdm.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType, "Key" + rdmvalue.ToString("00000"), _
            "<script type='text/javascript'>window.open('" + pName + "','" + pTitle + _
            "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines of a browser alert. pMsg2 has its backslashes doubled and
    ''' its line breaks and both quote kinds removed so it fits the single-quoted JavaScript
    ''' literal; "C:\a" becomes "C:\\a" and "it's" becomes "its". The key "Mess1" is fixed, so a
    ''' second call in the same request registers nothing and only the first message appears.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\").Replace(Chr(13), "").Replace(Chr(10), "").Replace("'", "").Replace(ControlChars.Quote, "")
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub
End Class
