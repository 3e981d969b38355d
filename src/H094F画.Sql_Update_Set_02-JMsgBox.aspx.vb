' Handles the buttons of an entry page: it builds an UPDATE for HENY101F42 from the page's text
' boxes, saves in one ODBC transaction, opens a PDF, returns to a menu and switches which row text
' boxes can be edited. 登録ボタン_Click runs Gamen_Check, then Data_Update, two ClsKousin steps and
' Data_Set on one connection, and then commits, or rolls back and restores gupdchk. The fields
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ key every SQL statement here, and gmenu picks the page to
' return to. Clearing 戻るボタン.OnClientClick after a commit is what later tells 戻るボタン_Click to keep
' the data rather than delete it.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls
Partial Public Class H094F画
    Inherits System.Web.UI.Page

    Dim guserid As String
    ''' <summary>
    ''' Key values that every WHERE clause in this page filters on, and that are passed on to
    ''' ClsKousin and HS画.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝﾄﾞ As Date
    Dim gmenu As String

    ' グループごとに更新設定
    Private Function Sql_Update_Set_02() As String

        Dim pSql As String

        ' Decimal.Parse throws FormatException on an empty or non-numeric box, so every box must
        ' hold a number before this runs. With the default number style, text such as "1,200"
        ' under a culture that groups with commas parses to 1200 and is written back as 1200.
        pSql = ""
        pSql &= "UPDATE HENY101F42 SET "
        pSql &= " H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        pSql &= ",H1141 =  " & Decimal.Parse(H1141.Text).ToString()
        pSql &= ",H1142 =  " & Decimal.Parse(H1142.Text).ToString()
        pSql &= ",H1143 =  " & Decimal.Parse(H1143.Text).ToString()
        pSql &= ",H1144 =  " & Decimal.Parse(H1144.Text).ToString()
        pSql &= ",H1145 =  " & Decimal.Parse(H1145.Text).ToString()
        pSql &= ",H1146 =  " & Decimal.Parse(H1146.Text).ToString()
        pSql &= ",H1148 =  " & Decimal.Parse(H1148.Text).ToString()
        pSql &= ",H1149 =  " & Decimal.Parse(H1149.Text).ToString()
        pSql &= ",H2141 =  " & Decimal.Parse(H2141.Text).ToString()
        pSql &= ",H2142 =  " & Decimal.Parse(H2142.Text).ToString()
        pSql &= ",H2143 =  " & Decimal.Parse(H2143.Text).ToString()
        pSql &= ",H2144 =  " & Decimal.Parse(H2144.Text).ToString()
        pSql &= ",H2145 =  " & Decimal.Parse(H2145.Text).ToString()
        pSql &= ",H2146 =  " & Decimal.Parse(H2146.Text).ToString()
        pSql &= ",H2148 =  " & Decimal.Parse(H2148.Text).ToString()
        pSql &= ",H2149 =  " & Decimal.Parse(H2149.Text).ToString()
        pSql &= ",H3141 =  " & Decimal.Parse(H3141.Text).ToString()
        pSql &= ",H3142 =  " & Decimal.Parse(H3142.Text).ToString()
        pSql &= ",H3143 =  " & Decimal.Parse(H3143.Text).ToString()
        pSql &= ",H3144 =  " & Decimal.Parse(H3144.Text).ToString()
        pSql &= ",H3145 =  " & Decimal.Parse(H3145.Text).ToString()
        pSql &= ",H3148 =  " & Decimal.Parse(H3148.Text).ToString()
        pSql &= ",H3149 =  " & Decimal.Parse(H3149.Text).ToString()
        pSql &= ",H4141 =  " & Decimal.Parse(H4141.Text).ToString()
        pSql &= ",H4142 =  " & Decimal.Parse(H4142.Text).ToString()
        pSql &= ",H4143 =  " & Decimal.Parse(H4143.Text).ToString()
        pSql &= ",H4144 =  " & Decimal.Parse(H4144.Text).ToString()
        pSql &= ",H4145 =  " & Decimal.Parse(H4145.Text).ToString()
        pSql &= ",H4148 =  " & Decimal.Parse(H4148.Text).ToString()
        pSql &= ",H4149 =  " & Decimal.Parse(H4149.Text).ToString()
        ' UPDCHK is set to gupdchk(0), but the WHERE clause needs the row to still hold
        ' gupdchk(2). If another save has changed UPDCHK since it was read, no row matches and
        ' nothing changes.
        pSql &= ",UPDCHK = '" & gupdchk(0) & "'"
        pSql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        pSql &= "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        pSql &= "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' This range test is added on top of the HCD equality, so a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 300 to
        ' 887 updates no row.
        pSql &= "  and   HCD between 300 and 887"
        pSql &= " AND UPDCHK = '" & gupdchk(2) & "'"
        pSql &= " AND DIV = 0"
        pSql &= ";"

        Return pSql

    End Function

    ' チェックボタンクリック
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub


    ' 登録ボタンクリック
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim dbAccess As New OdbcDbIf
        ' Copy of all three gupdchk slots taken before the save, so the Catch block can put slots
        ' 1 and 2 back.
        Dim savupdchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim ProcName As String

        ProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name

        ' A failed check ends the click before any connection is opened, so the Finally disconnect
        ' never runs for it.
        If Gamen_Check() = False Then
            Exit Sub
        End If

        savupdchk(0) = gupdchk(0)
        savupdchk(1) = gupdchk(1)
        savupdchk(2) = gupdchk(2)

        Try

            dbAccess.Connect("kokuho")
            dbAccess.BeginTransaction()

            Data_Update(dbAccess)

            ' Kousin gets the open dbAccess after BeginTransaction, and the page's key fields,
            ' before its two calls run between Data_Update and Data_Set.
            Dim Kousin As New ClsKousin(dbAccess)
            Kousin.gﾈﾝﾄﾞ = Me.gﾈﾝﾄﾞ
            Kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            Kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            Kousin.H094F更1(0)
            Kousin.H094F更2(0)

            Data_Set(dbAccess)

            ' After the commit the return button's client script is cleared; 戻るボタン_Click reads an
            ' empty OnClientClick as a completed registration.
            dbAccess.CommitTransaction()
            戻るボタン.OnClientClick = ""
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception

            ' Slot 0 is blanked rather than restored, while slots 1 and 2 get their values from
            ' before the save. The array is then stored back under Session UpdChk so the next
            ' request sees it.
            gupdchk(0) = String.Empty
            gupdchk(1) = savupdchk(1)
            gupdchk(2) = savupdchk(2)

            Session.Item("UpdChk") = gupdchk

            dbAccess.RollbackTransaction()

            Dim UserHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser & Request.Browser.Version

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, Browser, guserid, "H094F画", ProcName, ex.Source, ex.Message))

            JMsgBox(ProcName, ex.Message)

        Finally

            ' Runs after both commit and rollback.
            dbAccess.Disconnect()

        End Try

    End Sub


    ' 仕様ボタンクリック
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The four-digit year of gﾈﾝﾄﾞ goes into the PDF file name, so each year opens its own
        ' document.
        Window_Open("PDF/H090400F_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub


    ' 戻るボタンクリック
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' When pm.gLock is 1 the page redirects at once. Response.Redirect ends the response by
        ' default, so the keep-or-delete branch below never runs.
        If pm.gLock = 1 Then '排他設定
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means a registration was committed on this page, so HS画 runs and
        ' a normal log entry follows. Otherwise the rows entered for this key in HENY101F41 and
        ' HENY101F42 are discarded.
        If 戻るボタン.OnClientClick = "" Then

            Dim han As New ClsHan
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－４附表", "")

        Else

            ' データ破棄
            Dim dbAccess As New OdbcDbIf
            Dim sSql As String

            sSql = "Delete From HENY101F41 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            sSql = sSql & "Delete From HENY101F42 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The delete runs only when the Refer2 lookup of FLG16 in 変更有無表 for this key gives 0;
            ' the cancel log entry is written either way.
            If cm.Refer2("変更有無表", "FLG16", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                dbAccess.Connect("kokuho")
                Try
                    ' Both DELETE statements go as one semicolon-separated string. Finally frees
                    ' the connection even if they fail, but the exception is not caught here.
                    dbAccess.ExecuteSql5(sSql, -1)
                Finally
                    dbAccess.Disconnect()
                    dbAccess.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－４附表（キャンセル）", "")

        End If

        ' 画面遷移
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub


    ' チェックボックスのチェック状態を更新
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力12.CheckedChanged, 入力13.CheckedChanged, 入力14.CheckedChanged, 入力19.CheckedChanged, 入力20.CheckedChanged, 入力21.CheckedChanged, 入力26.CheckedChanged, 入力27.CheckedChanged, 入力28.CheckedChanged
        ' The last two characters of the sender's ID give the row number, and the Integer
        ' conversion fails on a non-numeric suffix. For example, 入力12 yields 12, which is
        ' formatted back as "12" to find H001812 and H001912.
        Dim index As Integer = Right(sender.id, 2)
        ' A checked box makes both text boxes editable with a white background; an unchecked one
        ' locks them with a pale yellow background.
        If CType(Page.FindControl("入力" & index.ToString("00")), CheckBox).Checked = True Then
            CType(Page.FindControl("H0018" & index.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0018" & index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
            CType(Page.FindControl("H0019" & index.ToString("00")), TextBox).ReadOnly = False
            CType(Page.FindControl("H0019" & index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFFF")
        Else
            CType(Page.FindControl("H0018" & index.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0018" & index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
            CType(Page.FindControl("H0019" & index.ToString("00")), TextBox).ReadOnly = True
            CType(Page.FindControl("H0019" & index.ToString("00")), TextBox).Style.Add("background-color", "#FFFFC0")
        End If
        ' Focus moves to the H0018 box even when it has just been made read-only.
        CType(Page.FindControl("H0018" & index.ToString("00")), TextBox).Focus()
    End Sub


    ' PDFをウィンドウオープン
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        Dim oMsg As String
        Dim rnd = New Random()
        ' Next(99999) gives 0 to 99998. A random key lets several windows be opened in one
        ' request, because RegisterStartupScript ignores a second script with the same type and
        ' key; two calls can still draw the same number.
        Dim k = rnd.Next(99999)

        oMsg = "<script type='text/javascript'>"
        oMsg = oMsg & "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')"
        oMsg = oMsg & "</script>"

        ClientScript.RegisterStartupScript(Me.GetType, "Key" & k.ToString("00000"), oMsg)

    End Sub


    ' ダイアログを表示
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        Dim oMsg As String

        ' Backslashes are doubled, and CR, LF and both kinds of quote removed, so pMsg2 cannot end
        ' the JavaScript string literal. pMsg1 is not processed.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        oMsg = "<script type='text/javascript'>"
        oMsg = oMsg & "alert('" & pMsg1 & "\n" & pMsg2 & "'); "
        oMsg = oMsg & "</script>"

        ' The fixed key Mess1 means only the first message registered in a request is sent to the
        ' browser.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", oMsg)

    End Sub


End Class
