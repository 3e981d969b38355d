' Code-behind for a page whose numeric text boxes and ten check boxes map to columns of HENY10114
' for one NENDO/TCD/HCD key held in gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. The register handler
' checks the screen, then runs Data_Update, ClsKousin.H0904更 and Data_Set on one shared connection
' and transaction. If any step fails it rolls back and puts the gupdchk array back into Session.
' The back handler uses 戻るボタン.OnClientClick, which the register handler clears after a commit, to
' choose between the post-registration call and the cancel path. The cancel path can delete the
' row. Each check box unlocks its own pair of text boxes. Two helpers emit client script to open a
' popup window or show an alert.
Imports SELNETIX.cm
Imports SELNETIX.pm
Imports SELNETIX.gm
Imports System.Reflection
Imports System.Web
Imports System.Web.UI.WebControls
Imports SELNETIX.OdbcDbIf

Partial Public Class H0904画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one UPDATE statement for the current key by concatenating every text box value, the
    ''' ten flags and the UPDCHK token. Each Decimal.Parse uses NumberStyles.Number and the current
    ''' culture, so an empty or non-numeric box throws a FormatException before any SQL exists.
    ''' Surrounding spaces and thousands separators are accepted: in an invariant-style culture, "
    ''' 1,234.50 " becomes 1234.50, and a decimal keeps its trailing zero.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim strSQLstring As String = "UPDATE HENY10114 SET "
        ' Only this first assignment has no leading comma, and every later one starts with ",". A
        ' new column must therefore be added after this line, or the SET list will begin with a
        ' comma.
        strSQLstring &= " H0001 =  " & Decimal.Parse(H0001.Text).ToString
        strSQLstring &= ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        strSQLstring &= ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        strSQLstring &= ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        strSQLstring &= ",H0014 =  " & Decimal.Parse(H0014.Text).ToString
        strSQLstring &= ",H0015 =  " & Decimal.Parse(H0015.Text).ToString
        strSQLstring &= ",H0016 =  " & Decimal.Parse(H0016.Text).ToString
        strSQLstring &= ",H0017 =  " & Decimal.Parse(H0017.Text).ToString
        strSQLstring &= ",H0018 =  " & Decimal.Parse(H0018.Text).ToString
        strSQLstring &= ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        strSQLstring &= ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        strSQLstring &= ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        strSQLstring &= ",H0024 =  " & Decimal.Parse(H0024.Text).ToString
        strSQLstring &= ",H0025 =  " & Decimal.Parse(H0025.Text).ToString
        strSQLstring &= ",H0026 =  " & Decimal.Parse(H0026.Text).ToString
        strSQLstring &= ",H0027 =  " & Decimal.Parse(H0027.Text).ToString
        strSQLstring &= ",H0028 =  " & Decimal.Parse(H0028.Text).ToString
        strSQLstring &= ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        strSQLstring &= ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        strSQLstring &= ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        strSQLstring &= ",H0034 =  " & Decimal.Parse(H0034.Text).ToString
        strSQLstring &= ",H0035 =  " & Decimal.Parse(H0035.Text).ToString
        strSQLstring &= ",H0036 =  " & Decimal.Parse(H0036.Text).ToString
        strSQLstring &= ",H0037 =  " & Decimal.Parse(H0037.Text).ToString
        strSQLstring &= ",H0038 =  " & Decimal.Parse(H0038.Text).ToString
        strSQLstring &= ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        strSQLstring &= ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        strSQLstring &= ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        strSQLstring &= ",H0044 =  " & Decimal.Parse(H0044.Text).ToString
        strSQLstring &= ",H0045 =  " & Decimal.Parse(H0045.Text).ToString
        strSQLstring &= ",H0046 =  " & Decimal.Parse(H0046.Text).ToString
        strSQLstring &= ",H0047 =  " & Decimal.Parse(H0047.Text).ToString
        strSQLstring &= ",H0048 =  " & Decimal.Parse(H0048.Text).ToString
        strSQLstring &= ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        strSQLstring &= ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        strSQLstring &= ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        strSQLstring &= ",H0054 =  " & Decimal.Parse(H0054.Text).ToString
        strSQLstring &= ",H0055 =  " & Decimal.Parse(H0055.Text).ToString
        strSQLstring &= ",H0056 =  " & Decimal.Parse(H0056.Text).ToString
        strSQLstring &= ",H0057 =  " & Decimal.Parse(H0057.Text).ToString
        strSQLstring &= ",H0058 =  " & Decimal.Parse(H0058.Text).ToString
        strSQLstring &= ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        strSQLstring &= ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        strSQLstring &= ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        strSQLstring &= ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        strSQLstring &= ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        strSQLstring &= ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        strSQLstring &= ",H0075 =  " & Decimal.Parse(H0075.Text).ToString
        strSQLstring &= ",H0077 =  " & Decimal.Parse(H0077.Text).ToString
        strSQLstring &= ",H0078 =  " & Decimal.Parse(H0078.Text).ToString
        strSQLstring &= ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        strSQLstring &= ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        strSQLstring &= ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        strSQLstring &= ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        strSQLstring &= ",H0085 =  " & Decimal.Parse(H0085.Text).ToString
        strSQLstring &= ",H0087 =  " & Decimal.Parse(H0087.Text).ToString
        strSQLstring &= ",H0088 =  " & Decimal.Parse(H0088.Text).ToString
        strSQLstring &= ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        strSQLstring &= ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        strSQLstring &= ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        strSQLstring &= ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        strSQLstring &= ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        strSQLstring &= ",H0097 =  " & Decimal.Parse(H0097.Text).ToString
        strSQLstring &= ",H0098 =  " & Decimal.Parse(H0098.Text).ToString
        strSQLstring &= ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        strSQLstring &= ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        strSQLstring &= ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        strSQLstring &= ",H0104 =  " & Decimal.Parse(H0104.Text).ToString
        strSQLstring &= ",H0105 =  " & Decimal.Parse(H0105.Text).ToString
        strSQLstring &= ",H0107 =  " & Decimal.Parse(H0107.Text).ToString
        strSQLstring &= ",H0108 =  " & Decimal.Parse(H0108.Text).ToString
        strSQLstring &= ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        strSQLstring &= ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        strSQLstring &= ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        strSQLstring &= ",H0114 =  " & Decimal.Parse(H0114.Text).ToString
        strSQLstring &= ",H0115 =  " & Decimal.Parse(H0115.Text).ToString
        strSQLstring &= ",H0117 =  " & Decimal.Parse(H0117.Text).ToString
        strSQLstring &= ",H0118 =  " & Decimal.Parse(H0118.Text).ToString
        strSQLstring &= ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        strSQLstring &= ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        strSQLstring &= ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        strSQLstring &= ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        strSQLstring &= ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        strSQLstring &= ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        strSQLstring &= ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        strSQLstring &= ",H0136 =  " & Decimal.Parse(H0136.Text).ToString
        strSQLstring &= ",H0137 =  " & Decimal.Parse(H0137.Text).ToString
        strSQLstring &= ",H0138 =  " & Decimal.Parse(H0138.Text).ToString
        strSQLstring &= ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        strSQLstring &= ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        strSQLstring &= ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        strSQLstring &= ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        strSQLstring &= ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        strSQLstring &= ",H0146 =  " & Decimal.Parse(H0146.Text).ToString
        strSQLstring &= ",H0147 =  " & Decimal.Parse(H0147.Text).ToString
        strSQLstring &= ",H0148 =  " & Decimal.Parse(H0148.Text).ToString
        strSQLstring &= ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        strSQLstring &= ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        strSQLstring &= ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        strSQLstring &= ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        strSQLstring &= ",H0163 =  " & Decimal.Parse(H0163.Text).ToString
        strSQLstring &= ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        strSQLstring &= ",H0165 =  " & Decimal.Parse(H0165.Text).ToString
        strSQLstring &= ",H0166 =  " & Decimal.Parse(H0166.Text).ToString
        strSQLstring &= ",H0167 =  " & Decimal.Parse(H0167.Text).ToString
        strSQLstring &= ",H0168 =  " & Decimal.Parse(H0168.Text).ToString
        strSQLstring &= ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        strSQLstring &= ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        strSQLstring &= ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        strSQLstring &= ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        strSQLstring &= ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        strSQLstring &= ",H0176 =  " & Decimal.Parse(H0176.Text).ToString
        strSQLstring &= ",H0177 =  " & Decimal.Parse(H0177.Text).ToString
        strSQLstring &= ",H0178 =  " & Decimal.Parse(H0178.Text).ToString
        strSQLstring &= ",H0181 =  " & Decimal.Parse(H0181.Text).ToString
        strSQLstring &= ",H0182 =  " & Decimal.Parse(H0182.Text).ToString
        strSQLstring &= ",H0191 =  " & Decimal.Parse(H0191.Text).ToString
        strSQLstring &= ",H0192 =  " & Decimal.Parse(H0192.Text).ToString
        strSQLstring &= ",H0193 =  " & Decimal.Parse(H0193.Text).ToString

        ' If(..., 1, 0) yields an Integer, so each flag is written as the bare digit 1 when its
        ' box is ticked and 0 when it is not.
        strSQLstring &= ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        strSQLstring &= ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        strSQLstring &= ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        strSQLstring &= ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        strSQLstring &= ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        strSQLstring &= ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        strSQLstring &= ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        strSQLstring &= ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        strSQLstring &= ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        strSQLstring &= ",入力フラグ10 = " & If(入力10.Checked, 1, 0)

        ' UPDCHK gets the new token gupdchk(0), while the WHERE clause below matches on the old
        ' token gupdchk(1). If the stored UPDCHK no longer equals gupdchk(1), the statement
        ' updates zero rows and does not raise an error.
        strSQLstring &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as quoted text, but TCD and HCD are compared as bare numbers.
        strSQLstring &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        strSQLstring &= "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        ' BETWEEN is inclusive, so an HCD of exactly 300 or 887 still matches. A key outside that
        ' range updates nothing.
        strSQLstring &= "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        ' The semicolon ends the statement, so nothing may be appended after this line.
        strSQLstring &= " AND UPDCHK = '" & gupdchk(1) & "';"

        Return strSQLstring
    End Function

    ''' <summary>
    ''' Runs only Data_Check; this handler opens no connection and starts no transaction of its own.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click

        Data_Check()

    End Sub

    ''' <summary>
    ''' 登録ボタンクリック
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' The connection is created before the Try so that the Finally block can always reach it.
        Dim db_access As New OdbcDbIf
        ' The bound 2 gives three slots, 0 to 2, one for each gupdchk entry.
        Dim SaveUpdChk(2) As String
        Dim methodName As String = MethodBase.GetCurrentMethod().Name

        '画面入力情報チェック
        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' The tokens are copied before the transaction starts, so the Catch block can restore
        ' slots 1 and 2 to what they were whatever the calls inside the Try leave in gupdchk.
        SaveUpdChk(0) = gupdchk(0)
        SaveUpdChk(1) = gupdchk(1)
        SaveUpdChk(2) = gupdchk(2)

        Try
            ' Data_Update, H0904更 and Data_Set all use this one connection and transaction, in
            ' that order. Nothing is committed unless all three return without throwing.
            db_access.Connect("kokuho")
            db_access.BeginTransaction()


            'クリックしたら消しておく
            Data_Update(db_access)
            ' The object is given the same db_access instance, so its writes join the open
            ' transaction. The three key values are copied into it from this page.
            Dim cKousin As New ClsKousin(db_access) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
            cKousin.H0904更(0)
            Data_Set(db_access)
            ' After the commit, the next line empties 戻るボタン.OnClientClick. 戻るボタン_Click reads that
            ' empty value as meaning a registration succeeded.
            db_access.CommitTransaction()
            戻るボタン.OnClientClick = ""


            ' The alert is registered under JMsgBox's fixed key. If another JMsgBox call already
            ' ran in this request, this one does not appear.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' Clearing slot 0 while restoring slots 1 and 2, then storing the whole array in
            ' Session("UpdChk"), means the next attempt starts from the saved old token rather
            ' than from any new one.
            gupdchk(0) = String.Empty
            gupdchk(1) = SaveUpdChk(1)
            gupdchk(2) = SaveUpdChk(2)
            Session("UpdChk") = gupdchk
            ' Rollback comes before logging, so a failure while logging cannot leave the
            ' transaction open.
            db_access.RollbackTransaction()

            Dim remoteAdd As String = HttpContext.Current.Request.UserHostAddress
            ' The browser name is joined directly to its version with no separator between them.
            Dim remoteUA As String = Request.Browser.Browser & Request.Browser.Version

            ' The log line is filled from the error-log format with the client address, browser,
            ' user id, page name, method name, and the exception's source and message.
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, remoteAdd, remoteUA, guserid, "H0904画", methodName, ex.Source, ex.Message))
            ' methodName becomes the first alert line and the exception message the second.
            JMsgBox(methodName, ex.Message)

        Finally
            ' Runs after both a commit and a rollback, so the connection is released on either
            ' path.
            db_access.Disconnect()
        End Try
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' ToString("yyyy") takes the four-digit year of gﾈﾝﾄﾞ, so the file opened is PDF/H090400_
        ' followed by that year and .pdf, in a window titled 計算式表示.
        Window_Open("PDF/H090400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        ' When gLock is 1 the user is sent away at once. Response.Redirect(url) ends the response
        ' by default, so the rest of this handler does not run.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' An empty OnClientClick means a registration committed during this page's life. That
        ' leads to the HS画 call with the 300–887 bounds and a normal log entry; any other value
        ' takes the cancel path.
        If 戻るボタン.OnClientClick = "" Then
            Dim cHAN As New ClsHan
            cHAN.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－４", "")
        Else
            Dim db_access As New OdbcDbIf
            Dim SQLstring As String
            Dim FLG52 As Decimal
            'H0904から来た場合、変更なければ削除 
            SQLstring = "Delete From HENY10114 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' FLG52 is read from 変更有無表 using the same NENDO/TCD/HCD condition as the delete.
            FLG52 = cm.Refer2("変更有無表", "FLG52", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If FLG52 = 0 Then
                db_access.Connect("kokuho")
                ' There is no Catch here, so a failed delete still reaches the caller after the
                ' connection has been closed and disposed.
                Try
                    db_access.ExecuteSql5(SQLstring, -1)
                Finally
                    db_access.Disconnect()
                    db_access.Dispose()
                End Try
            End If
            ' The cancel log entry is written whether or not the delete ran.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－４（キャンセル）", "")
        End If
        ' An empty gmenu falls back to HMENU1.aspx, and any other value is used as the redirect
        ' target unchanged.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten check boxes and chooses the branch from the sender's id. 入力01 to
    ''' 入力10 control the pairs H0017/18, H0037/38, H0057/58, H0077/78, H0097/98, H0117/18, H0137/38,
    ''' H0147/48, H0167/68 and H0177/78. Editable boxes are painted #FFFFFF and locked ones #FFFFC0.
    ''' Focus moves to the first box of the pair even when it has just been locked.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力02.CheckedChanged, 入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged
        Select Case sender.id
            Case "入力01"
                If 入力01.Checked Then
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
                H0017.Focus()
            Case "入力02"
                If 入力02.Checked Then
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
                If 入力03.Checked Then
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
                If 入力04.Checked Then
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
                If 入力05.Checked Then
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
                If 入力06.Checked Then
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
                If 入力07.Checked Then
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
                If 入力08.Checked Then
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
                If 入力09.Checked Then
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
            Case "入力10"
                If 入力10.Checked Then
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
    ''' Opens pName in a new browser window by registering a startup script. The window has
    ''' scrollbars, can be resized, sits at the top-left corner and is sized 900 by 750.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        Dim j As Integer
        Dim rnd As New Random
        ' Next(99999) returns 0 to 99998, and "00000" pads it to five digits, so 42 becomes the
        ' key Key00042. Each call therefore usually gets its own key. If two calls in one request
        ' draw the same number, only the first script is kept, because a repeated type and key is
        ' ignored.
        j = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & j.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 on two lines of one client alert. pMsg2 is altered so it can sit
    ''' inside a single-quoted script string. Backslashes are doubled, and line breaks and both
    ''' kinds of quote are removed. For example, "can't" followed by a line break and "load" becomes
    ''' "cantload".
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(ControlChars.Quote, "")
        ' "\n" is a literal backslash-n in this string, and the browser turns it into a line break
        ' between the two messages. The key "Mess1" is fixed, so only the first call in a request
        ' is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
