' Edits one HENY0912 row from an ASP.NET page of numeric text boxes and ten check boxes, keyed by
' gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. The register button runs Data_Update, ClsKousin.H0802更
' and Data_Set inside one transaction and commits them together. Any failure rolls all of them
' back and restores the gupdchk values. Each check box makes its pair of text boxes editable or
' read-only. The back button reads 戻るボタン.OnClientClick, which the register handler clears after a
' commit, to choose between calling ClsHan.HS画 and deleting the row. Alerts and popup windows are
' sent to the browser as registered script blocks.
Imports System.Data.Odbc
Imports System.Web.UI

Partial Public Class H0802画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds the UPDATE statement as one string. Each text box goes through Decimal.Parse, so an
    ''' empty or non-numeric box throws FormatException, and a value beyond the Decimal range throws
    ''' OverflowException, before any SQL is returned. Parsing also normalises the text: with the
    ''' default number style, "1,234" becomes 1234 in the statement.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim wSql As String = "UPDATE HENY0912 SET "
        ' Only this first assignment has no leading comma. Every later line appends ",column =
        ' value", so this line must stay first in the SET list.
        wSql &= " H0001 =  " & Decimal.Parse(H0001.Text).ToString()
        wSql &= ",H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        wSql &= ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        wSql &= ",H0013 =  " & Decimal.Parse(H0013.Text).ToString()
        wSql &= ",H0014 =  " & Decimal.Parse(H0014.Text).ToString()
        wSql &= ",H0015 =  " & Decimal.Parse(H0015.Text).ToString()
        wSql &= ",H0016 =  " & Decimal.Parse(H0016.Text).ToString()
        wSql &= ",H0017 =  " & Decimal.Parse(H0017.Text).ToString()
        wSql &= ",H0018 =  " & Decimal.Parse(H0018.Text).ToString()
        wSql &= ",H0021 =  " & Decimal.Parse(H0021.Text).ToString()
        wSql &= ",H0022 =  " & Decimal.Parse(H0022.Text).ToString()
        wSql &= ",H0023 =  " & Decimal.Parse(H0023.Text).ToString()
        wSql &= ",H0024 =  " & Decimal.Parse(H0024.Text).ToString()
        wSql &= ",H0025 =  " & Decimal.Parse(H0025.Text).ToString()
        wSql &= ",H0026 =  " & Decimal.Parse(H0026.Text).ToString()
        wSql &= ",H0027 =  " & Decimal.Parse(H0027.Text).ToString()
        wSql &= ",H0028 =  " & Decimal.Parse(H0028.Text).ToString()
        wSql &= ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        wSql &= ",H0032 =  " & Decimal.Parse(H0032.Text).ToString()
        wSql &= ",H0033 =  " & Decimal.Parse(H0033.Text).ToString()
        wSql &= ",H0034 =  " & Decimal.Parse(H0034.Text).ToString()
        wSql &= ",H0035 =  " & Decimal.Parse(H0035.Text).ToString()
        wSql &= ",H0036 =  " & Decimal.Parse(H0036.Text).ToString()
        wSql &= ",H0037 =  " & Decimal.Parse(H0037.Text).ToString()
        wSql &= ",H0038 =  " & Decimal.Parse(H0038.Text).ToString()
        wSql &= ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        wSql &= ",H0042 =  " & Decimal.Parse(H0042.Text).ToString()
        wSql &= ",H0043 =  " & Decimal.Parse(H0043.Text).ToString()
        wSql &= ",H0044 =  " & Decimal.Parse(H0044.Text).ToString()
        wSql &= ",H0045 =  " & Decimal.Parse(H0045.Text).ToString()
        wSql &= ",H0046 =  " & Decimal.Parse(H0046.Text).ToString()
        wSql &= ",H0047 =  " & Decimal.Parse(H0047.Text).ToString()
        wSql &= ",H0048 =  " & Decimal.Parse(H0048.Text).ToString()
        wSql &= ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        wSql &= ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        wSql &= ",H0053 =  " & Decimal.Parse(H0053.Text).ToString()
        wSql &= ",H0054 =  " & Decimal.Parse(H0054.Text).ToString()
        wSql &= ",H0055 =  " & Decimal.Parse(H0055.Text).ToString()
        wSql &= ",H0056 =  " & Decimal.Parse(H0056.Text).ToString()
        wSql &= ",H0057 =  " & Decimal.Parse(H0057.Text).ToString()
        wSql &= ",H0058 =  " & Decimal.Parse(H0058.Text).ToString()
        wSql &= ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        wSql &= ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        wSql &= ",H0063 =  " & Decimal.Parse(H0063.Text).ToString()
        wSql &= ",H0071 =  " & Decimal.Parse(H0071.Text).ToString()
        wSql &= ",H0072 =  " & Decimal.Parse(H0072.Text).ToString()
        wSql &= ",H0073 =  " & Decimal.Parse(H0073.Text).ToString()
        wSql &= ",H0074 =  " & Decimal.Parse(H0074.Text).ToString()
        wSql &= ",H0075 =  " & Decimal.Parse(H0075.Text).ToString()
        wSql &= ",H0077 =  " & Decimal.Parse(H0077.Text).ToString()
        wSql &= ",H0078 =  " & Decimal.Parse(H0078.Text).ToString()
        wSql &= ",H0081 =  " & Decimal.Parse(H0081.Text).ToString()
        wSql &= ",H0082 =  " & Decimal.Parse(H0082.Text).ToString()
        wSql &= ",H0083 =  " & Decimal.Parse(H0083.Text).ToString()
        wSql &= ",H0084 =  " & Decimal.Parse(H0084.Text).ToString()
        wSql &= ",H0085 =  " & Decimal.Parse(H0085.Text).ToString()
        wSql &= ",H0087 =  " & Decimal.Parse(H0087.Text).ToString()
        wSql &= ",H0088 =  " & Decimal.Parse(H0088.Text).ToString()
        wSql &= ",H0091 =  " & Decimal.Parse(H0091.Text).ToString()
        wSql &= ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        wSql &= ",H0093 =  " & Decimal.Parse(H0093.Text).ToString()
        wSql &= ",H0094 =  " & Decimal.Parse(H0094.Text).ToString()
        wSql &= ",H0095 =  " & Decimal.Parse(H0095.Text).ToString()
        wSql &= ",H0097 =  " & Decimal.Parse(H0097.Text).ToString()
        wSql &= ",H0098 =  " & Decimal.Parse(H0098.Text).ToString()
        wSql &= ",H0101 =  " & Decimal.Parse(H0101.Text).ToString()
        wSql &= ",H0102 =  " & Decimal.Parse(H0102.Text).ToString()
        wSql &= ",H0103 =  " & Decimal.Parse(H0103.Text).ToString()
        wSql &= ",H0104 =  " & Decimal.Parse(H0104.Text).ToString()
        wSql &= ",H0105 =  " & Decimal.Parse(H0105.Text).ToString()
        wSql &= ",H0107 =  " & Decimal.Parse(H0107.Text).ToString()
        wSql &= ",H0108 =  " & Decimal.Parse(H0108.Text).ToString()
        wSql &= ",H0111 =  " & Decimal.Parse(H0111.Text).ToString()
        wSql &= ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()
        wSql &= ",H0113 =  " & Decimal.Parse(H0113.Text).ToString()
        wSql &= ",H0114 =  " & Decimal.Parse(H0114.Text).ToString()
        wSql &= ",H0115 =  " & Decimal.Parse(H0115.Text).ToString()
        wSql &= ",H0117 =  " & Decimal.Parse(H0117.Text).ToString()
        wSql &= ",H0118 =  " & Decimal.Parse(H0118.Text).ToString()
        wSql &= ",H0121 =  " & Decimal.Parse(H0121.Text).ToString()
        wSql &= ",H0122 =  " & Decimal.Parse(H0122.Text).ToString()
        wSql &= ",H0123 =  " & Decimal.Parse(H0123.Text).ToString()

        ' The SET list names each column it writes. Columns that are left out, such as those
        ' between H0123 and H0131, keep their stored values.
        wSql &= ",H0131 =  " & Decimal.Parse(H0131.Text).ToString()
        wSql &= ",H0132 =  " & Decimal.Parse(H0132.Text).ToString()
        wSql &= ",H0133 =  " & Decimal.Parse(H0133.Text).ToString()
        wSql &= ",H0134 =  " & Decimal.Parse(H0134.Text).ToString()
        wSql &= ",H0135 =  " & Decimal.Parse(H0135.Text).ToString()
        wSql &= ",H0136 =  " & Decimal.Parse(H0136.Text).ToString()
        wSql &= ",H0137 =  " & Decimal.Parse(H0137.Text).ToString()
        wSql &= ",H0138 =  " & Decimal.Parse(H0138.Text).ToString()
        wSql &= ",H0141 =  " & Decimal.Parse(H0141.Text).ToString()
        wSql &= ",H0142 =  " & Decimal.Parse(H0142.Text).ToString()
        wSql &= ",H0143 =  " & Decimal.Parse(H0143.Text).ToString()
        wSql &= ",H0144 =  " & Decimal.Parse(H0144.Text).ToString()
        wSql &= ",H0145 =  " & Decimal.Parse(H0145.Text).ToString()
        wSql &= ",H0146 =  " & Decimal.Parse(H0146.Text).ToString()
        wSql &= ",H0147 =  " & Decimal.Parse(H0147.Text).ToString()
        wSql &= ",H0148 =  " & Decimal.Parse(H0148.Text).ToString()
        wSql &= ",H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        wSql &= ",H0152 =  " & Decimal.Parse(H0152.Text).ToString()

        wSql &= ",H0161 =  " & Decimal.Parse(H0161.Text).ToString()
        wSql &= ",H0162 =  " & Decimal.Parse(H0162.Text).ToString()
        wSql &= ",H0163 =  " & Decimal.Parse(H0163.Text).ToString()
        wSql &= ",H0164 =  " & Decimal.Parse(H0164.Text).ToString()
        wSql &= ",H0165 =  " & Decimal.Parse(H0165.Text).ToString()
        wSql &= ",H0166 =  " & Decimal.Parse(H0166.Text).ToString()
        wSql &= ",H0167 =  " & Decimal.Parse(H0167.Text).ToString()
        wSql &= ",H0168 =  " & Decimal.Parse(H0168.Text).ToString()

        wSql &= ",H0171 =  " & Decimal.Parse(H0171.Text).ToString()
        wSql &= ",H0172 =  " & Decimal.Parse(H0172.Text).ToString()
        wSql &= ",H0173 =  " & Decimal.Parse(H0173.Text).ToString()
        wSql &= ",H0174 =  " & Decimal.Parse(H0174.Text).ToString()
        wSql &= ",H0175 =  " & Decimal.Parse(H0175.Text).ToString()
        wSql &= ",H0176 =  " & Decimal.Parse(H0176.Text).ToString()
        wSql &= ",H0177 =  " & Decimal.Parse(H0177.Text).ToString()
        wSql &= ",H0178 =  " & Decimal.Parse(H0178.Text).ToString()
        wSql &= ",H0181 =  " & Decimal.Parse(H0181.Text).ToString()
        wSql &= ",H0182 =  " & Decimal.Parse(H0182.Text).ToString()
        wSql &= ",H0191 =  " & Decimal.Parse(H0191.Text).ToString()
        wSql &= ",H0192 =  " & Decimal.Parse(H0192.Text).ToString()
        wSql &= ",H0193 =  " & Decimal.Parse(H0193.Text).ToString()
        ' Each check box becomes a literal 1 or 0. For example, a checked 入力03 appends ",入力フラグ03 =
        ' 1".
        wSql &= ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        wSql &= ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        wSql &= ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        wSql &= ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        wSql &= ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        wSql &= ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        wSql &= ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        wSql &= ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        wSql &= ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        wSql &= ",入力フラグ10 = " & If(入力10.Checked, 1, 0)
        ' UPDCHK is set to gupdchk(0), while the WHERE clause requires the stored UPDCHK to equal
        ' gupdchk(1). If the row's UPDCHK has changed since gupdchk(1) was taken, no row matches
        ' and the statement changes nothing rather than overwriting it.
        wSql &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as a quoted string built from gﾈﾝﾄﾞ's default text conversion. TCD and
        ' HCD are compared as unquoted numbers.
        wSql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        wSql &= "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        ' The row must also have HCD from 1 to 887. The literal 001 is the number 1, so a key
        ' outside that range updates no row.
        wSql &= "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and  HCD between 001 and 887"
        wSql &= " AND UPDCHK = '" & gupdchk(1) & "';"
        Return (wSql)
    End Function


    ''' <summary>
    ''' Only runs Data_Check. No connection or transaction is opened here.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Call Data_Check()
    End Sub
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        ' This handler owns the connection object, and the Finally block below disconnects it on
        ' every path.
        Dim dbSQL As New OdbcDbIf
        Dim gOption() As String = {String.Empty, String.Empty, String.Empty}
        ' This yields "登録ボタン_Click", which becomes the program id in the error log and the title
        ' of the error alert.
        Dim pgmID As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' If the screen check fails, the handler returns before connecting or copying gupdchk.
        If Gamen_Check() = False Then
            Exit Sub
        End If
        ' The copies are taken before the transaction so that the catch block can put gupdchk(1)
        ' and gupdchk(2) back if any step fails.
        gOption(0) = gupdchk(0)                                                 ' 更新日時チェックを退避
        gOption(1) = gupdchk(1)
        gOption(2) = gupdchk(2)
        Try
            '--------------------------------------------------------------------------------------
            ' 反映処理(更新トランザクション開始)
            dbSQL.Connect("kokuho")                     ' トランザクション開始
            ' Data_Update, the ClsKousin update and Data_Set all run on this one connection inside
            ' this transaction. An exception from any of them skips the commit and goes to the
            ' rollback.
            dbSQL.BeginTransaction()

            Call Data_Update(dbSQL)

            '----------------------------------------------------------------------
            ' 更新処理
            Dim Kouzuku As New ClsKousin(dbSQL)
            ' ClsKousin gets the same three key values that this page uses in its WHERE clauses
            ' before H0802更(0) runs.
            Kouzuku.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            Kouzuku.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            Kouzuku.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            Kouzuku.H0802更(0)

            ' Data_Set runs after the ClsKousin update and before the commit, so its work is
            ' committed or rolled back together with theirs.
            Call Data_Set(dbSQL)

            ' Once committed, 戻るボタン.OnClientClick is emptied. 戻るボタン_Click treats an empty value as
            ' a completed registration and so calls HS画 instead of deleting the row.
            dbSQL.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' Exit Sub inside Try still runs the Finally block, so the connection is closed before
            ' the page renders with the alert.
            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
            Exit Sub

        Catch ex As Exception
            ' データベースエラー
            gupdchk(0) = String.Empty
            gupdchk(1) = gOption(1)
            gupdchk(2) = gOption(2)
            Session("UpdChk") = gupdchk
            ' Undoes whatever part of Data_Update, H0802更 or Data_Set had already run.
            dbSQL.RollbackTransaction()
            ' The client address and browser name plus version are collected for the error log.
            ' They fill the format along with the user id, page name, method name, exception
            ' source and message, in that order.
            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserName As String = Request.Browser.Browser + Request.Browser.Version
            Call cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, BrowserName, guserid, "H0802画", pgmID, ex.Source, ex.Message))
            ' Shows the exception message with pgmID as its title. JMsgBox removes quotes and line
            ' breaks from the message first.
            JMsgBox(pgmID, ex.Message)
            Exit Sub
        Finally
            ' Runs after the success path, after the failure path and after both Exit Sub
            ' statements.
            dbSQL.Disconnect()
        End Try

    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' gﾈﾝﾄﾞ is formatted with "yyyy", so it must be a date-type value. Its four-digit year
        ' completes a path of the form "PDF/H080200_<year>.pdf", which opens in a window named
        ' 計算式表示.
        Window_Open("PDF/H080200_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' 戻るボタン押下
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect(url) ends the response by default. While locked, neither the HS画 call
        ' nor the delete below runs.
        If pm.gLock = 1 Then 'ロック中は「元に戻す」の処理を行わない
            ' An empty gmenu falls back to HMENU1.aspx; otherwise the user returns to the page
            ' stored in gmenu.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means 登録ボタン_Click committed a registration, since that handler
        ' clears the value after its commit.
        If 戻るボタン.OnClientClick = "" Then
            Dim cH0802 As New ClsHan
            ' After a registration, HS画 is called with the three keys and the fixed arguments
            ' shown, and the action is logged as 変更申請.
            cH0802.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－２", "")
        Else
            ' Cancel path: the DELETE matches only NENDO, TCD and HCD. Unlike the update, it has
            ' no UPDCHK or HCD range condition.
            Dim dbSQL7 As New OdbcDbIf
            Dim DELETE7_SQL As String = ""
            DELETE7_SQL = "Delete From HENY0912 Where NENDO ='" & gﾈﾝﾄﾞ & "'"
            DELETE7_SQL &= " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            DELETE7_SQL &= " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            If cm.Refer2("変更有無表", _
                              "FLG37", _
                              "NENDO ='" & gﾈﾝﾄﾞ & "'" & _
                              " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & _
                              " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then 'DELETE（金額更新機能にて'H0802画'がTrueになっていない）
                dbSQL7.Connect("kokuho")
                ' The connection is disconnected and disposed even if the delete throws. That
                ' exception then leaves the handler, so neither the cancel log nor the redirect
                ' happens.
                Try
                    dbSQL7.ExecuteSql5(DELETE7_SQL, -1)
                Finally
                    dbSQL7.Disconnect()
                    dbSQL7.Dispose()
                End Try
            End If
            ' The cancel is logged whether or not the lookup allowed the delete.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－２（キャンセル）", "")
        End If

        ' Both branches end here with the same menu choice as the locked case.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten check boxes. sender is typed Object, so sender.id is resolved at
    ''' run time and matched against the control IDs.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles _
     入力01.CheckedChanged, 入力02.CheckedChanged, 入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged, _
     入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged

        ' Each box controls a fixed pair: 入力01 controls H0017/H0018, 入力02 controls H0037/H0038,
        ' and so on up to 入力10, which controls H0177/H0178. Checked makes both boxes editable with
        ' background #FFFFFF; unchecked makes them read-only with #FFFFC0. ASP.NET ignores posted
        ' text for a read-only TextBox, so an unchecked pair keeps its server-side values, and
        ' Sql_Update_Set_01 writes those values.
        Select Case sender.id
            Case "入力01"
                If 入力01.Checked = True Then
                    H0017.ReadOnly = False
                    H0017.Style.Add("background-color", "#FFFFFF")
                    H0018.ReadOnly = False
                    H0018.Style.Add("background-color", "#FFFFFF")
                Else
                    H0017.ReadOnly = True
                    H0017.Style.Add("background-color", "#FFFFC0")
                    H0018.ReadOnly = True
                    H0018.Style.Add("background-color", "#FFFFC0")
                End If
                ' Focus goes to the first box of the pair in both states, including when it has
                ' just become read-only.
                H0017.Focus()
            Case "入力02"
                If 入力02.Checked = True Then
                    H0037.ReadOnly = False
                    H0037.Style.Add("background-color", "#FFFFFF")
                    H0038.ReadOnly = False
                    H0038.Style.Add("background-color", "#FFFFFF")
                Else
                    H0037.ReadOnly = True
                    H0037.Style.Add("background-color", "#FFFFC0")
                    H0038.ReadOnly = True
                    H0038.Style.Add("background-color", "#FFFFC0")
                End If
                H0037.Focus()
            Case "入力03"
                If 入力03.Checked = True Then
                    H0057.ReadOnly = False
                    H0057.Style.Add("background-color", "#FFFFFF")
                    H0058.ReadOnly = False
                    H0058.Style.Add("background-color", "#FFFFFF")
                Else
                    H0057.ReadOnly = True
                    H0057.Style.Add("background-color", "#FFFFC0")
                    H0058.ReadOnly = True
                    H0058.Style.Add("background-color", "#FFFFC0")
                End If
                H0057.Focus()
            Case "入力04"
                If 入力04.Checked = True Then
                    H0077.ReadOnly = False
                    H0077.Style.Add("background-color", "#FFFFFF")
                    H0078.ReadOnly = False
                    H0078.Style.Add("background-color", "#FFFFFF")
                Else
                    H0077.ReadOnly = True
                    H0077.Style.Add("background-color", "#FFFFC0")
                    H0078.ReadOnly = True
                    H0078.Style.Add("background-color", "#FFFFC0")
                End If
                H0077.Focus()
            Case "入力05"
                If 入力05.Checked = True Then
                    H0097.ReadOnly = False
                    H0097.Style.Add("background-color", "#FFFFFF")
                    H0098.ReadOnly = False
                    H0098.Style.Add("background-color", "#FFFFFF")
                Else
                    H0097.ReadOnly = True
                    H0097.Style.Add("background-color", "#FFFFC0")
                    H0098.ReadOnly = True
                    H0098.Style.Add("background-color", "#FFFFC0")
                End If
                H0097.Focus()
            Case "入力06"
                If 入力06.Checked = True Then
                    H0117.ReadOnly = False
                    H0117.Style.Add("background-color", "#FFFFFF")
                    H0118.ReadOnly = False
                    H0118.Style.Add("background-color", "#FFFFFF")
                Else
                    H0117.ReadOnly = True
                    H0117.Style.Add("background-color", "#FFFFC0")
                    H0118.ReadOnly = True
                    H0118.Style.Add("background-color", "#FFFFC0")
                End If
                H0117.Focus()
            Case "入力07"
                If 入力07.Checked = True Then
                    H0137.ReadOnly = False
                    H0137.Style.Add("background-color", "#FFFFFF")
                    H0138.ReadOnly = False
                    H0138.Style.Add("background-color", "#FFFFFF")
                Else
                    H0137.ReadOnly = True
                    H0137.Style.Add("background-color", "#FFFFC0")
                    H0138.ReadOnly = True
                    H0138.Style.Add("background-color", "#FFFFC0")
                End If
                H0137.Focus()
            Case "入力08"
                If 入力08.Checked = True Then
                    H0147.ReadOnly = False
                    H0147.Style.Add("background-color", "#FFFFFF")
                    H0148.ReadOnly = False
                    H0148.Style.Add("background-color", "#FFFFFF")
                Else
                    H0147.ReadOnly = True
                    H0147.Style.Add("background-color", "#FFFFC0")
                    H0148.ReadOnly = True
                    H0148.Style.Add("background-color", "#FFFFC0")
                End If
                H0147.Focus()
            Case "入力09"
                If 入力09.Checked = True Then
                    H0167.ReadOnly = False
                    H0167.Style.Add("background-color", "#FFFFFF")
                    H0168.ReadOnly = False
                    H0168.Style.Add("background-color", "#FFFFFF")
                Else
                    H0167.ReadOnly = True
                    H0167.Style.Add("background-color", "#FFFFC0")
                    H0168.ReadOnly = True
                    H0168.Style.Add("background-color", "#FFFFC0")
                End If
                H0167.Focus()
            ' An ID that matches none of the cases changes nothing.
            Case "入力10"
                If 入力10.Checked = True Then
                    H0177.ReadOnly = False
                    H0177.Style.Add("background-color", "#FFFFFF")
                    H0178.ReadOnly = False
                    H0178.Style.Add("background-color", "#FFFFFF")
                Else
                    H0177.ReadOnly = True
                    H0177.Style.Add("background-color", "#FFFFC0")
                    H0178.ReadOnly = True
                    H0178.Style.Add("background-color", "#FFFFC0")
                End If
                H0177.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Opens pName in a new browser window by registering a startup script, with 印刷画面 as the
    ''' default window name.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        Dim wKey As Integer

        Dim r As New Random
        ' Next(99999) returns 0 to 99998, and the "00000" format pads it, so 42 becomes
        ' "Key00042". A different key lets more than one popup be registered in one request,
        ' because a second registration with the same type and key is ignored.
        wKey = r.Next(99999)

        ' A startup script runs after the page has loaded. pTitle is the window name, so a later
        ' open with the same name reuses that window at the fixed 900 by 750 size.
        ClientScript.RegisterStartupScript( _
            Me.GetType(), _
            "Key" + wKey.ToString("00000"), _
            "<script type='text/javascript'>window.open('" + pName + "','" + pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub


    ''' <summary>
    ''' Shows pMsg1 and pMsg2 in one browser alert. pMsg2 is first cleaned so that it fits inside
    ''' the single-quoted script string.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Backslashes are doubled, and line breaks and both kinds of quote are dropped. For
        ' example, a'b\c becomes ab\\c in the script, and the alert shows ab\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, so only the first alert registered in a request is emitted.
        ' The "\n" in the VB string reaches JavaScript as an escape sequence and puts pMsg1 and
        ' pMsg2 on separate lines.
        ClientScript.RegisterClientScriptBlock( _
            Me.GetType(), "Mess1", _
            "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub

End Class
