' Code-behind for an ASP.NET input page that edits one row of table HENY10113, keyed by gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ. Sql_Update_Set_01 turns the numeric text boxes and ten checkbox
' flags into an UPDATE guarded by the UPDCHK value in gupdchk. The register button runs
' Gamen_Check, then Data_Update, ClsKousin and Data_Set inside one transaction. After a commit it
' clears 戻るボタン.OnClientClick, which 戻るボタン_Click later reads to choose between calling HS画 and
' deleting the row. The checkbox handler unlocks pairs of fields, and Window_Open and JMsgBox
' reach the browser only through registered client scripts.
Imports System.Data.Odbc
Imports Microsoft.Reporting.WebForms

Partial Public Class H0903画
    Inherits System.Web.UI.Page

    '2016/01/18 Ⅲ単年度　項目追加　帳票追加　↓

    '------------------------------------------
    '更新処理SQLセット　様式９－１　併設投資
    '------------------------------------------
    Private Function Sql_Update_Set_01() As String

        ' Returns the UPDATE text without running it, with one SET entry per text box in a fixed
        ' column order. Each value passes through Decimal.Parse then ToString, so only text that
        ' parses as a decimal reaches the SQL, and an empty or non-numeric box throws
        ' FormatException before any string is returned. For example, under a culture whose group
        ' separator is a comma, "1,200" becomes 1200.
        Dim sql As String
        sql = "UPDATE HENY10113" & " SET "
        ' Only the first entry lacks a leading comma; every later entry starts with ",", so a new
        ' column must be added in the same form to keep the SET list valid.
        sql = sql & " H0001 =  " & Decimal.Parse(H0001.Text).ToString()
        sql = sql & ",H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        sql = sql & ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        sql = sql & ",H0013 =  " & Decimal.Parse(H0013.Text).ToString()
        sql = sql & ",H0014 =  " & Decimal.Parse(H0014.Text).ToString()
        sql = sql & ",H0015 =  " & Decimal.Parse(H0015.Text).ToString()
        sql = sql & ",H0016 =  " & Decimal.Parse(H0016.Text).ToString()
        sql = sql & ",H0017 =  " & Decimal.Parse(H0017.Text).ToString()
        sql = sql & ",H0018 =  " & Decimal.Parse(H0018.Text).ToString()
        sql = sql & ",H0021 =  " & Decimal.Parse(H0021.Text).ToString()
        sql = sql & ",H0022 =  " & Decimal.Parse(H0022.Text).ToString()
        sql = sql & ",H0023 =  " & Decimal.Parse(H0023.Text).ToString()
        sql = sql & ",H0024 =  " & Decimal.Parse(H0024.Text).ToString()
        sql = sql & ",H0025 =  " & Decimal.Parse(H0025.Text).ToString()
        sql = sql & ",H0026 =  " & Decimal.Parse(H0026.Text).ToString()
        sql = sql & ",H0027 =  " & Decimal.Parse(H0027.Text).ToString()
        sql = sql & ",H0028 =  " & Decimal.Parse(H0028.Text).ToString()
        sql = sql & ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        sql = sql & ",H0032 =  " & Decimal.Parse(H0032.Text).ToString()
        sql = sql & ",H0033 =  " & Decimal.Parse(H0033.Text).ToString()
        sql = sql & ",H0034 =  " & Decimal.Parse(H0034.Text).ToString()
        sql = sql & ",H0035 =  " & Decimal.Parse(H0035.Text).ToString()
        sql = sql & ",H0036 =  " & Decimal.Parse(H0036.Text).ToString()
        sql = sql & ",H0037 =  " & Decimal.Parse(H0037.Text).ToString()
        sql = sql & ",H0038 =  " & Decimal.Parse(H0038.Text).ToString()
        sql = sql & ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        sql = sql & ",H0042 =  " & Decimal.Parse(H0042.Text).ToString()
        sql = sql & ",H0043 =  " & Decimal.Parse(H0043.Text).ToString()
        sql = sql & ",H0044 =  " & Decimal.Parse(H0044.Text).ToString()
        sql = sql & ",H0045 =  " & Decimal.Parse(H0045.Text).ToString()
        sql = sql & ",H0046 =  " & Decimal.Parse(H0046.Text).ToString()
        sql = sql & ",H0047 =  " & Decimal.Parse(H0047.Text).ToString()
        sql = sql & ",H0048 =  " & Decimal.Parse(H0048.Text).ToString()
        sql = sql & ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        sql = sql & ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        sql = sql & ",H0053 =  " & Decimal.Parse(H0053.Text).ToString()
        sql = sql & ",H0054 =  " & Decimal.Parse(H0054.Text).ToString()
        sql = sql & ",H0055 =  " & Decimal.Parse(H0055.Text).ToString()
        sql = sql & ",H0056 =  " & Decimal.Parse(H0056.Text).ToString()
        sql = sql & ",H0057 =  " & Decimal.Parse(H0057.Text).ToString()
        sql = sql & ",H0058 =  " & Decimal.Parse(H0058.Text).ToString()
        sql = sql & ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        sql = sql & ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        sql = sql & ",H0071 =  " & Decimal.Parse(H0071.Text).ToString()
        sql = sql & ",H0072 =  " & Decimal.Parse(H0072.Text).ToString()
        sql = sql & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString()
        sql = sql & ",H0074 =  " & Decimal.Parse(H0074.Text).ToString()
        sql = sql & ",H0075 =  " & Decimal.Parse(H0075.Text).ToString()
        sql = sql & ",H0077 =  " & Decimal.Parse(H0077.Text).ToString()
        sql = sql & ",H0078 =  " & Decimal.Parse(H0078.Text).ToString()
        sql = sql & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString()
        sql = sql & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString()
        sql = sql & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString()
        sql = sql & ",H0084 =  " & Decimal.Parse(H0084.Text).ToString()
        sql = sql & ",H0085 =  " & Decimal.Parse(H0085.Text).ToString()
        sql = sql & ",H0087 =  " & Decimal.Parse(H0087.Text).ToString()
        sql = sql & ",H0088 =  " & Decimal.Parse(H0088.Text).ToString()
        sql = sql & ",H0091 =  " & Decimal.Parse(H0091.Text).ToString()
        sql = sql & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        sql = sql & ",H0093 =  " & Decimal.Parse(H0093.Text).ToString()
        sql = sql & ",H0094 =  " & Decimal.Parse(H0094.Text).ToString()
        sql = sql & ",H0095 =  " & Decimal.Parse(H0095.Text).ToString()
        sql = sql & ",H0097 =  " & Decimal.Parse(H0097.Text).ToString()
        sql = sql & ",H0098 =  " & Decimal.Parse(H0098.Text).ToString()
        sql = sql & ",H0101 =  " & Decimal.Parse(H0101.Text).ToString()
        sql = sql & ",H0102 =  " & Decimal.Parse(H0102.Text).ToString()
        sql = sql & ",H0103 =  " & Decimal.Parse(H0103.Text).ToString()
        sql = sql & ",H0104 =  " & Decimal.Parse(H0104.Text).ToString()
        sql = sql & ",H0105 =  " & Decimal.Parse(H0105.Text).ToString()
        sql = sql & ",H0107 =  " & Decimal.Parse(H0107.Text).ToString()
        sql = sql & ",H0108 =  " & Decimal.Parse(H0108.Text).ToString()
        sql = sql & ",H0111 =  " & Decimal.Parse(H0111.Text).ToString()
        sql = sql & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()
        sql = sql & ",H0113 =  " & Decimal.Parse(H0113.Text).ToString()
        sql = sql & ",H0114 =  " & Decimal.Parse(H0114.Text).ToString()
        sql = sql & ",H0115 =  " & Decimal.Parse(H0115.Text).ToString()
        sql = sql & ",H0117 =  " & Decimal.Parse(H0117.Text).ToString()
        sql = sql & ",H0118 =  " & Decimal.Parse(H0118.Text).ToString()
        sql = sql & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString()
        sql = sql & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString()
        sql = sql & ",H0131 =  " & Decimal.Parse(H0131.Text).ToString()
        sql = sql & ",H0132 =  " & Decimal.Parse(H0132.Text).ToString()
        sql = sql & ",H0133 =  " & Decimal.Parse(H0133.Text).ToString()
        sql = sql & ",H0134 =  " & Decimal.Parse(H0134.Text).ToString()
        sql = sql & ",H0135 =  " & Decimal.Parse(H0135.Text).ToString()
        sql = sql & ",H0136 =  " & Decimal.Parse(H0136.Text).ToString()
        sql = sql & ",H0137 =  " & Decimal.Parse(H0137.Text).ToString()
        sql = sql & ",H0138 =  " & Decimal.Parse(H0138.Text).ToString()
        sql = sql & ",H0141 =  " & Decimal.Parse(H0141.Text).ToString()
        sql = sql & ",H0142 =  " & Decimal.Parse(H0142.Text).ToString()
        sql = sql & ",H0143 =  " & Decimal.Parse(H0143.Text).ToString()
        sql = sql & ",H0144 =  " & Decimal.Parse(H0144.Text).ToString()
        sql = sql & ",H0145 =  " & Decimal.Parse(H0145.Text).ToString()
        sql = sql & ",H0146 =  " & Decimal.Parse(H0146.Text).ToString()
        sql = sql & ",H0147 =  " & Decimal.Parse(H0147.Text).ToString()
        sql = sql & ",H0148 =  " & Decimal.Parse(H0148.Text).ToString()
        sql = sql & ",H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        sql = sql & ",H0152 =  " & Decimal.Parse(H0152.Text).ToString()

        sql = sql & ",H0161 =  " & Decimal.Parse(H0161.Text).ToString()
        sql = sql & ",H0162 =  " & Decimal.Parse(H0162.Text).ToString()
        sql = sql & ",H0163 =  " & Decimal.Parse(H0163.Text).ToString()
        sql = sql & ",H0164 =  " & Decimal.Parse(H0164.Text).ToString()
        sql = sql & ",H0165 =  " & Decimal.Parse(H0165.Text).ToString()
        sql = sql & ",H0166 =  " & Decimal.Parse(H0166.Text).ToString()
        sql = sql & ",H0167 =  " & Decimal.Parse(H0167.Text).ToString()
        sql = sql & ",H0168 =  " & Decimal.Parse(H0168.Text).ToString()
        sql = sql & ",H0171 =  " & Decimal.Parse(H0171.Text).ToString()
        sql = sql & ",H0172 =  " & Decimal.Parse(H0172.Text).ToString()
        sql = sql & ",H0173 =  " & Decimal.Parse(H0173.Text).ToString()
        sql = sql & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString()
        sql = sql & ",H0175 =  " & Decimal.Parse(H0175.Text).ToString()
        sql = sql & ",H0176 =  " & Decimal.Parse(H0176.Text).ToString()
        sql = sql & ",H0177 =  " & Decimal.Parse(H0177.Text).ToString()
        sql = sql & ",H0178 =  " & Decimal.Parse(H0178.Text).ToString()
        sql = sql & ",H0181 =  " & Decimal.Parse(H0181.Text).ToString()
        sql = sql & ",H0182 =  " & Decimal.Parse(H0182.Text).ToString()

        sql = sql & ",H0191 =  " & Decimal.Parse(H0191.Text).ToString()
        sql = sql & ",H0192 =  " & Decimal.Parse(H0192.Text).ToString()
        sql = sql & ",H0193 =  " & Decimal.Parse(H0193.Text).ToString()

        ' Each checkbox becomes the integer 1 or 0, written unquoted. These are the same ten boxes
        ' whose CheckedChanged handler below unlocks the paired fields.
        sql = sql & ",入力フラグ01 = " & If(入力01.Checked = True, 1, 0)
        sql = sql & ",入力フラグ02 = " & If(入力02.Checked = True, 1, 0)
        sql = sql & ",入力フラグ03 = " & If(入力03.Checked = True, 1, 0)
        sql = sql & ",入力フラグ04 = " & If(入力04.Checked = True, 1, 0)
        sql = sql & ",入力フラグ05 = " & If(入力05.Checked = True, 1, 0)
        sql = sql & ",入力フラグ06 = " & If(入力06.Checked = True, 1, 0)
        sql = sql & ",入力フラグ07 = " & If(入力07.Checked = True, 1, 0)
        sql = sql & ",入力フラグ08 = " & If(入力08.Checked = True, 1, 0)
        sql = sql & ",入力フラグ09 = " & If(入力09.Checked = True, 1, 0)
        sql = sql & ",入力フラグ10 = " & If(入力10.Checked = True, 1, 0)

        ' Optimistic concurrency: UPDCHK is set to gupdchk(0), but the WHERE clause below still
        ' requires the row to hold gupdchk(1). For example, with gupdchk(1)="A" and
        ' gupdchk(0)="B", the row becomes "B" only if it is still "A"; if another session has
        ' changed it, no row matches.
        sql = sql & ",UPDCHK = '" & gupdchk(0) & "'"

        ' NENDO is compared as a quoted string, while TCD and HCD are compared as unquoted
        ' numbers. The extra HCD range means a gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ outside 300–887 updates nothing, and
        ' the same 300 and 887 bounds are passed to HS画 in 戻るボタン_Click.
        sql = sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" &
                    "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString &
                    "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString &
                    " and  HCD between 300 and 887"
        ' The UPDCHK condition is the last clause, and the statement ends with a semicolon.
        sql = sql & " AND UPDCHK = '" & gupdchk(1) & "';"

        Return sql
    End Function

    ''' <summary>
    ''' Only delegates to Data_Check; it opens no connection or transaction here and does not
    ''' redirect.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    '登録ボタン
    '------------------------------------------------------------------------------------------------------------------'
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' Created before the Try so that the Finally block can reach it whatever fails inside.
        Dim cn As New OdbcDbIf()
        ' Snapshot of the three gupdchk entries, taken so the Catch block can put them back after
        ' a failed attempt.
        Dim wUpdChk As String() = {String.Empty, String.Empty, String.Empty}

        ' The method name labels both the error log entry and the alert title.
        Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name

        ' Nothing is written unless Gamen_Check returns True, and there is no Else branch.
        If Gamen_Check() Then
            '--------------------------------------------------------
            '画面表示時の更新日時を取得
            '--------------------------------------------------------
            wUpdChk(0) = gupdchk(0)   '開き中データを取得
            ' The snapshot is taken before the Try, because code inside it may change gupdchk. The
            ' Catch resets entry 0 to empty and restores entries 1 and 2 from these copies.
            wUpdChk(1) = gupdchk(1)   '開き中データを取得
            wUpdChk(2) = gupdchk(2)   '開き中データを取得
            Try
                cn.Connect("kokuho")
                ' A single transaction covers Data_Update, the ClsKousin call and Data_Set, so an
                ' exception in any of them rolls back all three.
                cn.BeginTransaction()

                ' Receives the open connection, so its work falls inside the transaction begun
                ' above.
                Data_Update(cn)

                '画面遷移を有効にする

                Dim wkupd As New ClsKousin(cn)   '更新日付セット
                ' ClsKousin shares the same connection and gets the same three key values that the
                ' UPDATE uses.
                wkupd.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                wkupd.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                wkupd.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                wkupd.H0903更(0)   'ｾｯﾄ   2016/02/03

                '再表示
                Data_Set(cn)

                ' The commit comes only after Data_Set returns. The OnClientClick cleared next is
                ' the flag 戻るボタン_Click tests: empty means a register succeeded, so leaving the
                ' page runs HS画 instead of the delete branch.
                cn.CommitTransaction()
                戻るボタン.OnClientClick = ""

                'メッセージ表示
                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()

            Catch ex As Exception
                'エラーの場合、更新前にもどす
                gupdchk(0) = String.Empty
                ' The restored array is written to Session("UpdChk") as well as kept in gupdchk.
                gupdchk(1) = wUpdChk(1)     '取得前の更新を元に戻す
                gupdchk(2) = wUpdChk(2)     '取得前の更新を元に戻す
                Session("UpdChk") = gupdchk   '取得前の更新を元に戻す

                'ロールバック
                cn.RollbackTransaction()

                ' The client address and browser name plus version are combined with user id, page
                ' name, method, exception source and message through cm.ErrorLogMessageFormat.
                Dim userip As String = System.Web.HttpContext.Current.Request.UserHostAddress
                Dim browse As String = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userip, browse, guserid, "H0903画", methodName, ex.Source, ex.Message))

                ' JMsgBox strips quotes and line breaks from ex.Message before showing it.
                JMsgBox(methodName, ex.Message)
            Finally
                ' Runs after both commit and rollback, so the connection is released on every path
                ' through the Try.
                cn.Disconnect()
            End Try
        End If
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The PDF name is built from gﾈﾝﾄﾞ formatted with "yyyy", so for year Y it opens
        ' PDF/H090300_Y.pdf. "計算式表示" becomes the browser window name.
        Window_Open("PDF/H090300_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        Dim sql As String

        ' When pm.gLock is 1 the page leaves at once; Response.Redirect(url) ends the response, so
        ' the log and delete steps below are skipped.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")    '自身を呼び出したメニューに戻る。
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means a register committed during this page's life. In that case
        ' HS画 gets the key values plus 0, 0, 300 and 887, the same HCD range as the UPDATE;
        ' otherwise the cancel branch runs.
        If 戻るボタン.OnClientClick = "" Then
            Dim hansyutu As New ClsHan
            '　領域内全体版　　2014/05/30
            hansyutu.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－３", "")
        Else
            Dim cn As New OdbcDbIf
            'データキャンセル（制度導入年までは削除しないで、Update Ver3.3.5 2015/03/17）
            sql = "Delete From HENY10113"
            sql = sql & " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
            sql = sql & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            sql = sql & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            '制度導入年チェック
            If cm.Refer2("変更有無表", "FLG49", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then  '制度導入
                'データ削除
                cn.Connect("kokuho")
                ' ExecuteSql5 runs outside any transaction. Disconnect and Dispose run whether it
                ' throws or not, but an exception still propagates, so the cancel log and redirect
                ' below are skipped.
                Try
                    cn.ExecuteSql5(sql, -1)
                Finally
                    cn.Disconnect()
                    cn.Dispose()
                End Try
            End If
            ' The cancel entry is logged even when Refer2 returned nonzero and nothing was
            ' deleted.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－３（キャンセル）", "")
        End If

        ' Every path that reaches here redirects, to gmenu if set or else to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")    '自身を呼び出したメニューに戻る。
        Else
            Response.Redirect(gmenu)

        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten checkboxes. Each box controls one pair of text boxes:
    ''' 01→H0017/H0018, 02→H0037/H0038, 03→H0057/H0058, 04→H0077/H0078, 05→H0097/H0098,
    ''' 06→H0117/H0118, 07→H0137/H0138, 08→H0147/H0148, 09→H0167/H0168, 10→H0177/H0178.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力02.CheckedChanged, _
    入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged

        ' sender.id is resolved late-bound and compared with exact ID strings; there is no Case
        ' Else, so any other sender changes nothing.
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
                ' Checked makes both fields editable with a white background, and unchecked makes
                ' them read-only with #FFFFC0. ASP.NET does not take posted text into a read-only
                ' TextBox, so locked fields keep their earlier Text for the UPDATE. Focus moves to
                ' the first field either way.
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
    ''' Registers a startup script that opens pName in a new browser window whose name is pTitle;
    ''' the default pTitle is 印刷画面.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        Dim rnd As Random = New Random()

        Dim key As Integer
        ' rnd.Next(99999) yields 0–99998, formatted to five digits, so several scripts in one
        ' response usually get distinct keys. RegisterStartupScript ignores a second script with
        ' the same type and key, so a repeated number drops that window.
        key = rnd.Next(99999)
        ' The script runs after the form is rendered and opens a 900×750 resizable, scrolling
        ' window at the top-left. A later call with the same pTitle targets the same named window.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + key.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 as two lines of a JavaScript alert. The fixed key "Mess1" means only
    ''' the first call in a response registers a script, and later calls in that response are
    ''' ignored.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)
        ' Makes pMsg2 fit inside the single-quoted alert literal by doubling backslashes and
        ' removing CR, LF, single quotes and double quotes. For example, C:\x 'a'<CR><LF>b becomes
        ' C:\\x ab. pMsg1 is inserted unchanged.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The VB string "\n" is a literal backslash and n, which JavaScript reads as the line
        ' break between the two messages.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub

End Class
