' Saves one screen's numeric inputs to table HENY09F32 and handles the other buttons and check
' boxes on the screen. The update statement is built from text boxes whose IDs match the column
' names. The register handler opens one ODBC transaction around Data_Update, the two ClsKousin
' steps and Data_Set, then clears the back button's OnClientClick. The back handler reads that
' empty value as a finished save. Otherwise it treats the exit as a cancel and may delete the rows
' in HENY09F31 and HENY09F32. The gupdchk array carries the check-box state: entry 0 is written to
' UPDCHK and entry 2 must match the stored UPDCHK.
Option Strict Off
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc

Partial Public Class H083F画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' 権限メニュー制御
    ''' </summary>
    ''' <remarks></remarks>
    Dim gmenu As String

    '構造体の設定

    ''' <summary>
    ''' UPDATE文
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Sql_Update_Set_02() As String


        ' Each Decimal.Parse throws FormatException on an empty or non-numeric box, so the inputs
        ' must be validated before this is called. Parsing allows thousand separators, so "1,234"
        ' becomes 1234 in the SQL.
        Sql_Update_Set_02 = ""
        ' Only the first SET item has no leading comma; every later item starts with one, so new
        ' columns must follow that pattern.
        Sql_Update_Set_02 = Sql_Update_Set_02 & "UPDATE " & "HENY09F32" & " SET "
        Sql_Update_Set_02 = Sql_Update_Set_02 & " " & "H0151" & " =  " & Decimal.Parse(H0151.Text).ToString
        ' Each row group takes columns 1 to 6, 8 and 9 of its series (H1141 to H1149 without
        ' H1147). The same pattern repeats for H2, H3 and H4.
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1141" & " =  " & Decimal.Parse(H1141.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1142" & " =  " & Decimal.Parse(H1142.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1143" & " =  " & Decimal.Parse(H1143.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1144" & " =  " & Decimal.Parse(H1144.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1145" & " =  " & Decimal.Parse(H1145.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1146" & " =  " & Decimal.Parse(H1146.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1148" & " =  " & Decimal.Parse(H1148.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H1149" & " =  " & Decimal.Parse(H1149.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2141" & " =  " & Decimal.Parse(H2141.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2142" & " =  " & Decimal.Parse(H2142.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2143" & " =  " & Decimal.Parse(H2143.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2144" & " =  " & Decimal.Parse(H2144.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2145" & " =  " & Decimal.Parse(H2145.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2146" & " =  " & Decimal.Parse(H2146.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2148" & " =  " & Decimal.Parse(H2148.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H2149" & " =  " & Decimal.Parse(H2149.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3141" & " =  " & Decimal.Parse(H3141.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3142" & " =  " & Decimal.Parse(H3142.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3143" & " =  " & Decimal.Parse(H3143.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3144" & " =  " & Decimal.Parse(H3144.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3145" & " =  " & Decimal.Parse(H3145.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3148" & " =  " & Decimal.Parse(H3148.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H3149" & " =  " & Decimal.Parse(H3149.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4141" & " =  " & Decimal.Parse(H4141.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4142" & " =  " & Decimal.Parse(H4142.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4143" & " =  " & Decimal.Parse(H4143.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4144" & " =  " & Decimal.Parse(H4144.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4145" & " =  " & Decimal.Parse(H4145.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4148" & " =  " & Decimal.Parse(H4148.Text).ToString
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "H4149" & " =  " & Decimal.Parse(H4149.Text).ToString
        'チェックボックス制御対応にて追加
        Sql_Update_Set_02 = Sql_Update_Set_02 & "," & "UPDCHK" & " = " & "'" & gupdchk(0) & "'"

        ' NENDO is compared as a quoted string, while TCD and HCD below are concatenated unquoted
        ' as numbers.
        Sql_Update_Set_02 = Sql_Update_Set_02 & "  where " & "NENDO" & " =  " & "'" & gﾈﾝﾄﾞ & "'"
        Sql_Update_Set_02 = Sql_Update_Set_02 & "   and   " & "TCD" & " =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        Sql_Update_Set_02 = Sql_Update_Set_02 & "   and   " & "HCD" & " =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' 001 and 887 are numeric literals, so the range is 1 to 887, the same upper bound passed
        ' to HS画 by the back button.
        Sql_Update_Set_02 = Sql_Update_Set_02 & "  and   HCD between 001 and 887"
        'チェックボックス制御対応にて追加
        Sql_Update_Set_02 = Sql_Update_Set_02 & " AND " & "UPDCHK = '" & gupdchk(2) & "'"

        ' The trailing semicolon ends the statement.
        Sql_Update_Set_02 = Sql_Update_Set_02 & " AND " & "DIV = 0;"

    End Function
    ''' <summary>
    ''' チェック処理
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        ' Only validates; nothing is written to the database here.
        Data_Check()        'データのエラーチェック
    End Sub
    ''' <summary>
    ''' 登録処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim odbObj As New OdbcDbIf
        ' Snapshot of gupdchk, used to restore the session state if the save fails.
        Dim wUpdChk() As String = {String.Empty, String.Empty, String.Empty}
        Dim csFuncName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Returns before any connection is opened when the screen check fails.
        If Gamen_Check() = False Then
            Exit Sub
        End If
        wUpdChk(0) = gupdchk(0)
        wUpdChk(1) = gupdchk(1)
        wUpdChk(2) = gupdchk(2)
        ' Connect sits inside the Try, so the Finally block also calls Disconnect when connecting
        ' fails.
        Try
            odbObj.Connect()
            'トランザクション開始
            odbObj.BeginTransaction()

            ' All four steps share odbObj and its transaction, so the commit runs only after every
            ' step has succeeded. Any exception rolls all of them back together.
            Data_Update(odbObj)
            Dim ks As New ClsKousin(odbObj)
            ks.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            ks.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ks.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ks.H083F更1(0)
            ks.H083F更2(0)

            Data_Set(odbObj)

            'コミット
            odbObj.CommitTransaction()
            戻るボタン.OnClientClick = ""

            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' ロールバック
            gupdchk(0) = String.Empty
            gupdchk(1) = wUpdChk(1)
            gupdchk(2) = wUpdChk(2)

            Session("UpdChk") = gupdchk
            odbObj.RollbackTransaction()

            Dim userHostAdress As String = HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            ' The error log records the client address, the browser name and version, the user,
            ' the screen, the method and the exception.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAdress, browser, guserid, "H083F画", csFuncName, ex.Source, ex.Message))

            ' The exception text reaches the user through the alert helper, which strips quotes
            ' and line breaks.
            JMsgBox(csFuncName, ex.Message)    'エラーの表示
        Finally
            '切断
            odbObj.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' 資料ファイル(PDF)表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' The PDF name comes from gﾈﾝﾄﾞ formatted with the "yyyy" pattern, giving PDF/H080300F_
        ' followed by four digits and .pdf.
        Call Window_Open("PDF/H080300F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")


    End Sub
    ''' <summary>
    ''' "前の画面に戻る"ボタンアクション ;
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect(String) ends the response, so when gLock is 1 none of the code below
        ' runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' A non-empty OnClientClick means no save has succeeded, so this exit is handled as a
        ' cancel.
        If 戻るボタン.OnClientClick = "" Then
            Dim hs As New ClsHan
            hs.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)

            'ログ出力
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－３附表", "")
        Else
            ''編集途中で、キャンセルボタン時に一時保存データを削除    
            Dim cndObj As New OdbcDbIf
            Dim LsCnd As String
            ' Both DELETE statements go into one batch, separated by semicolons, and use the same
            ' key as the UPDATE.
            LsCnd = "Delete From HENY09F31 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            LsCnd = LsCnd & "Delete From HENY09F32 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            Dim FLG08 As Decimal
            ' The temporary rows are deleted only when the FLG08 value found for this key is 0.
            FLG08 = cm.Refer2("変更有無表", "FLG08", "NENDO ='" & gﾈﾝﾄﾞ & "'" & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")

            If FLG08 = 0 Then
                'Delete処理
                cndObj.Connect()
                Try
                    ' The connection is closed and disposed in Finally even if the delete batch
                    ' throws.
                    cndObj.ExecuteSql5(LsCnd, -1)
                Finally
                    cndObj.Disconnect()
                    cndObj.Dispose()
                End Try
            End If

            'ログ出力
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－３附表（キャンセル）", "")
        End If
        ' With no menu path stored in gmenu, the fallback is HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles _
        入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged,
        入力14.CheckedChanged, 入力15.CheckedChanged, 入力16.CheckedChanged, 入力17.CheckedChanged, 入力18.CheckedChanged,
        入力23.CheckedChanged, 入力24.CheckedChanged, 入力25.CheckedChanged, 入力26.CheckedChanged, 入力27.CheckedChanged, 入力32.CheckedChanged,
        入力33.CheckedChanged, 入力34.CheckedChanged, 入力35.CheckedChanged, 入力36.CheckedChanged


        ' sender.id is late-bound under Option Strict Off. The last two characters select the row:
        ' 入力14 gives 14, so the boxes are H001814 and H001914.
        Dim bNum As Integer = CInt(Right(sender.id, 2))

        ' A checked box makes the row's two boxes editable with a white background; unchecked
        ' makes them read-only with background #FFFFC0.
        If CType(Page.FindControl("入力" & bNum.ToString("00")), CheckBox).Checked Then
            CType(Page.FindControl("H" & "0018" & bNum.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H" & "0018" & bNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Page.FindControl("H" & "0019" & bNum.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H" & "0019" & bNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Page.FindControl("H" & "0018" & bNum.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H" & "0018" & bNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Page.FindControl("H" & "0019" & bNum.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H" & "0019" & bNum.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        ' Focus moves to the H0018 box whether the row was enabled or disabled.
        CType(Page.FindControl("H" & "0018" & bNum.ToString("00")), TextBox).Focus()

    End Sub
    ''' <summary>
    ''' 印刷プレビュー
    ''' </summary>
    ''' <param name="pName"></param>
    ''' <param name="pTitle"></param>
    ''' <remarks></remarks>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        ' Next(99999) returns 0 to 99998, padded to five digits, e.g. 42 gives Key00042. A fresh
        ' key keeps a second window script in the same request from being ignored as a duplicate
        ' registration.
        Dim wRandomNum As New System.Random
        Dim wKey As Integer
        wKey = wRandomNum.Next(99999)
        'ポートレートで表示
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & wKey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")

    End Sub
    ''' <summary>
    ''' 標準のJAVAメッセージボックス処理：vbOKOnly Information
    ''' </summary>
    ''' <param name="pMsg1">Message Box Title</param>
    ''' <param name="pMsg2">Message Box Contents</param>
    ''' <remarks></remarks>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' Backslashes are doubled and carriage returns, line feeds and both quote characters are
        ' removed, so the text stays one JavaScript string literal. For example, a'b\c becomes
        ' ab\\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The fixed key "Mess1" lets only the first alert registered in a request appear; later
        ' calls with the same key are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
