' Runs a page that saves numeric input into HENY101F22 and lets the user leave, either keeping or
' deleting the rows. The register button checks the input, then runs Data_Update, the two
' ClsKousin steps and Data_Set in one transaction, and commits only if all of them succeed. The
' gupdchk array is also stored in Session("UpdChk") and holds the lock values: element 0 is
' written as the new UPDCHK, and element 2 must equal the row's current UPDCHK. Clearing
' 戻るボタン.OnClientClick after a successful save tells the back button to keep the data rather than
' delete it.
Imports System.Reflection.MethodBase
Imports System.Web
Partial Public Class H092F画
    Inherits System.Web.UI.Page

#Region "共通変数宣言"
    ''' <summary>
    ''' Where the back button redirects; when it is empty, HMENU1.aspx is used instead.
    ''' </summary>
    Private gmenu As String                     'メニュー画面
#End Region

#Region "コントロール"
#End Region

#Region "更新更新関係"
    ''' <summary>
    ''' Builds one UPDATE by parsing each text box as Decimal and writing it back as text, so input
    ''' such as " 12 " becomes 12 in the SQL. Decimal.Parse throws on empty or non-numeric text, so
    ''' the input must pass the checks before this runs.
    ''' </summary>
    Private Function Sql_Update_Set_02() As String
        Dim sStr As String = ""

        sStr &= "UPDATE HENY101F22 SET "
        sStr &= " H0151 =  " & Decimal.Parse(H0151.Text).ToString
        sStr &= ",H1141 =  " & Decimal.Parse(H1141.Text).ToString
        sStr &= ",H1142 =  " & Decimal.Parse(H1142.Text).ToString
        sStr &= ",H1143 =  " & Decimal.Parse(H1143.Text).ToString
        sStr &= ",H1144 =  " & Decimal.Parse(H1144.Text).ToString
        sStr &= ",H1145 =  " & Decimal.Parse(H1145.Text).ToString
        sStr &= ",H1146 =  " & Decimal.Parse(H1146.Text).ToString
        sStr &= ",H1148 =  " & Decimal.Parse(H1148.Text).ToString
        sStr &= ",H1149 =  " & Decimal.Parse(H1149.Text).ToString
        sStr &= ",H2141 =  " & Decimal.Parse(H2141.Text).ToString
        sStr &= ",H2142 =  " & Decimal.Parse(H2142.Text).ToString
        sStr &= ",H2143 =  " & Decimal.Parse(H2143.Text).ToString
        sStr &= ",H2144 =  " & Decimal.Parse(H2144.Text).ToString
        sStr &= ",H2145 =  " & Decimal.Parse(H2145.Text).ToString
        sStr &= ",H2146 =  " & Decimal.Parse(H2146.Text).ToString
        sStr &= ",H2148 =  " & Decimal.Parse(H2148.Text).ToString
        sStr &= ",H2149 =  " & Decimal.Parse(H2149.Text).ToString
        sStr &= ",H3141 =  " & Decimal.Parse(H3141.Text).ToString
        sStr &= ",H3142 =  " & Decimal.Parse(H3142.Text).ToString
        sStr &= ",H3143 =  " & Decimal.Parse(H3143.Text).ToString
        sStr &= ",H3144 =  " & Decimal.Parse(H3144.Text).ToString
        sStr &= ",H3145 =  " & Decimal.Parse(H3145.Text).ToString
        sStr &= ",H3148 =  " & Decimal.Parse(H3148.Text).ToString
        sStr &= ",H3149 =  " & Decimal.Parse(H3149.Text).ToString
        sStr &= ",H4141 =  " & Decimal.Parse(H4141.Text).ToString
        sStr &= ",H4142 =  " & Decimal.Parse(H4142.Text).ToString
        sStr &= ",H4143 =  " & Decimal.Parse(H4143.Text).ToString
        sStr &= ",H4144 =  " & Decimal.Parse(H4144.Text).ToString
        sStr &= ",H4145 =  " & Decimal.Parse(H4145.Text).ToString
        sStr &= ",H4148 =  " & Decimal.Parse(H4148.Text).ToString
        sStr &= ",H4149 =  " & Decimal.Parse(H4149.Text).ToString

        ' The new stamp is written here, while the WHERE clause requires the stored UPDCHK to
        ' equal gupdchk(2). A row that changed after loading therefore matches nothing and stays
        ' as it is.
        sStr &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' Targets the row by NENDO, TCD and HCD, and only when HCD lies between 300 and 887; any
        ' other HCD updates no row.
        sStr &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" _
              & "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString _
              & "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString _
              & "  and   HCD between 300 and 887"

        '排他制御
        sStr &= " AND UPDCHK = '" & gupdchk(2) & "'"

        sStr &= " AND DIV = 0;"

        Return sStr
    End Function
#End Region

#Region "チェックボタン押下処理"
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        '入力チェック
        Data_Check()
    End Sub
#End Region

#Region "登録ボタン押手処理"
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim MyDB As New OdbcDbIf
        ' Keeps copies of the three lock values so that the catch block can restore them if the
        ' save fails.
        Dim Up_Wk() As String = {String.Empty, String.Empty, String.Empty}
        Dim sMTD As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '入力チェック
        If Gamen_Check() = False Then Exit Sub

        '戻り値退避
        Up_Wk(0) = gupdchk(0)
        Up_Wk(1) = gupdchk(1)
        Up_Wk(2) = gupdchk(2)

        ' All the database work shares one connection and one transaction. An exception from any
        ' step rolls everything back, and Finally always disconnects.
        Try
            'DBコネクト
            MyDB.Connect("kokuho")
            'トランザクション開始
            MyDB.BeginTransaction()
            '情報更新
            Data_Update(MyDB)

            '更新処理
            Dim KousinDB As New ClsKousin(MyDB) With {
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ,
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            }
            ' Both steps run with argument 0 after the page's own update, inside the same
            ' transaction.
            KousinDB.H092F更1(0)
            KousinDB.H092F更2(0)

            '画面展開
            Data_Set(MyDB)
            'コミット
            MyDB.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' JMsgBox registers an alert that shows after the page renders. The empty
            ' OnClientClick set just before is what 戻るボタン_Click reads as "saved".
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception
            '更新チェック項目設定
            gupdchk(0) = String.Empty
            ' Element 0 is cleared, elements 1 and 2 return to their saved values, and the array
            ' goes back into session, so a retry checks against the original stamp.
            gupdchk(1) = Up_Wk(1)
            gupdchk(2) = Up_Wk(2)
            Session("UpdChk") = gupdchk
            'ロールバック
            MyDB.RollbackTransaction()

            ' The client address and the browser name and version are written to the error log
            ' together with the method name.
            Dim ip As String = HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ip,
                        browser, guserid, "H092F画", sMTD, ex.Source, ex.Message))

            ' Shows the exception text to the user, after JMsgBox removes its quotes and line
            ' breaks.
            JMsgBox(sMTD, ex.Message)

        Finally
            'DB切断
            MyDB.Disconnect()
        End Try

    End Sub
#End Region

#Region "計算式別ウインド表示処理"
    ''' <summary>
    ''' The four-digit year of gﾈﾝﾄﾞ, formatted as yyyy, selects which PDF is opened.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        '計算式別ウインド表示
        Window_Open("PDF/H090200F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub
#End Region

#Region "戻るボタン押下処理"
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect ends the response by default, so when pm.gLock is 1 the rest of this
        ' handler does not run.
        If pm.gLock = 1 Then
            '対象データなし
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' Relies on OnClientClick keeping its value across postbacks. It is empty only after a
        ' successful save, and any other value leads to the delete branch below.
        If 戻るボタン.OnClientClick = "" Then
            Dim han As New ClsHan
            '##################################
            '　算定対象の場合所属機関入力判定用
            '##################################
            With han
                ' Uses the same key and the same HCD range of 300 to 887 as the update.
                .HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            End With
            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式９－２附表", "")
        Else
            '削除
            Dim MyDB As New OdbcDbIf
            ' The two DELETE statements are joined into a single batch and sent in one call.
            Dim pSQL As String = "Delete From HENY101F21 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            pSQL &= "Delete From HENY101F22 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            '確定している場合は削除しない
            If cm.Refer2("変更有無表", "FLG14", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' The rows are deleted only when Refer2 returns 0 for FLG14. No transaction wraps
                ' the batch, and the connection is closed and disposed even if it throws.
                MyDB.Connect("kokuho")
                Try
                    MyDB.ExecuteSql5(pSQL, -1)
                Finally
                    MyDB.Disconnect()
                    MyDB.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, CStr(gﾈﾝﾄﾞ), CStr(gﾈﾝﾄﾞ), HNM.Text, "変更申請", "入力処理　様式９－２附表（キャンセル）", "")

        End If


        ' Both branches end here; an empty gmenu falls back to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub
#End Region

#Region "共通処理"
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        ' Random.Next(99999) gives 0 to 99998, padded to five digits. This gives each open its own
        ' script key, because registrations with a repeated key are ignored.
        Dim iKey As Integer = New Random().Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & iKey.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' Doubles backslashes and removes CR, LF, single quotes and double quotes so that the text
        ' fits inside the single-quoted JavaScript string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' Because the key Mess1 is fixed, only the first JMsgBox call in a request is registered,
        ' and any later calls in the same response are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
#End Region

End Class
