Option Strict Off
Option Explicit On
Imports System.Web
Imports System.Web.UI

Partial Public Class H0902画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one UPDATE statement for table HENY10112 from the page's text boxes and check boxes,
    ''' and returns it as a single string without running it. Every H box is written, including the
    ''' read-only ones, so their displayed text reaches the table too. Each column here reads a
    ''' control of the same name, so adding a column needs a matching control on the page.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim SqlCmd As String = ""

        '実績入力作業
        SqlCmd = "UPDATE HENY10112 SET "
        ' decimal.Parse throws when a box is empty or holds non-numeric text, so the statement is
        ' never built and no SQL exists to run. Values are parsed and formatted with the current
        ' culture. Example: under a culture that uses commas for thousands, "1,234" parses to 1234
        ' and is written as " H0001 =  1234".
        SqlCmd += " H0001 =  " & decimal.Parse(H0001.Text).ToString
        SqlCmd += ",H0011 =  " & decimal.Parse(H0011.Text).ToString
        SqlCmd += ",H0012 =  " & decimal.Parse(H0012.Text).ToString
        SqlCmd += ",H0013 =  " & decimal.Parse(H0013.Text).ToString
        SqlCmd += ",H0014 =  " & decimal.Parse(H0014.Text).ToString
        SqlCmd += ",H0015 =  " & decimal.Parse(H0015.Text).ToString
        SqlCmd += ",H0016 =  " & decimal.Parse(H0016.Text).ToString
        SqlCmd += ",H0017 =  " & decimal.Parse(H0017.Text).ToString
        SqlCmd += ",H0018 =  " & decimal.Parse(H0018.Text).ToString
        SqlCmd += ",H0021 =  " & decimal.Parse(H0021.Text).ToString
        SqlCmd += ",H0022 =  " & decimal.Parse(H0022.Text).ToString
        SqlCmd += ",H0023 =  " & decimal.Parse(H0023.Text).ToString
        SqlCmd += ",H0024 =  " & decimal.Parse(H0024.Text).ToString
        SqlCmd += ",H0025 =  " & decimal.Parse(H0025.Text).ToString
        SqlCmd += ",H0026 =  " & decimal.Parse(H0026.Text).ToString
        SqlCmd += ",H0027 =  " & decimal.Parse(H0027.Text).ToString
        SqlCmd += ",H0028 =  " & decimal.Parse(H0028.Text).ToString
        SqlCmd += ",H0031 =  " & decimal.Parse(H0031.Text).ToString
        SqlCmd += ",H0032 =  " & decimal.Parse(H0032.Text).ToString
        SqlCmd += ",H0033 =  " & decimal.Parse(H0033.Text).ToString
        SqlCmd += ",H0034 =  " & decimal.Parse(H0034.Text).ToString
        SqlCmd += ",H0035 =  " & decimal.Parse(H0035.Text).ToString
        SqlCmd += ",H0036 =  " & decimal.Parse(H0036.Text).ToString
        SqlCmd += ",H0037 =  " & decimal.Parse(H0037.Text).ToString
        SqlCmd += ",H0038 =  " & decimal.Parse(H0038.Text).ToString
        SqlCmd += ",H0041 =  " & decimal.Parse(H0041.Text).ToString
        SqlCmd += ",H0042 =  " & decimal.Parse(H0042.Text).ToString
        SqlCmd += ",H0043 =  " & decimal.Parse(H0043.Text).ToString
        SqlCmd += ",H0044 =  " & decimal.Parse(H0044.Text).ToString
        SqlCmd += ",H0045 =  " & decimal.Parse(H0045.Text).ToString
        SqlCmd += ",H0046 =  " & decimal.Parse(H0046.Text).ToString
        SqlCmd += ",H0047 =  " & decimal.Parse(H0047.Text).ToString
        SqlCmd += ",H0048 =  " & decimal.Parse(H0048.Text).ToString
        SqlCmd += ",H0051 =  " & decimal.Parse(H0051.Text).ToString
        SqlCmd += ",H0052 =  " & decimal.Parse(H0052.Text).ToString
        SqlCmd += ",H0053 =  " & decimal.Parse(H0053.Text).ToString
        SqlCmd += ",H0054 =  " & decimal.Parse(H0054.Text).ToString
        SqlCmd += ",H0055 =  " & decimal.Parse(H0055.Text).ToString
        SqlCmd += ",H0056 =  " & decimal.Parse(H0056.Text).ToString
        SqlCmd += ",H0057 =  " & decimal.Parse(H0057.Text).ToString
        SqlCmd += ",H0058 =  " & decimal.Parse(H0058.Text).ToString
        SqlCmd += ",H0061 =  " & decimal.Parse(H0061.Text).ToString
        SqlCmd += ",H0062 =  " & decimal.Parse(H0062.Text).ToString
        SqlCmd += ",H0071 =  " & decimal.Parse(H0071.Text).ToString
        SqlCmd += ",H0072 =  " & decimal.Parse(H0072.Text).ToString
        SqlCmd += ",H0073 =  " & decimal.Parse(H0073.Text).ToString
        SqlCmd += ",H0074 =  " & decimal.Parse(H0074.Text).ToString
        SqlCmd += ",H0075 =  " & decimal.Parse(H0075.Text).ToString
        SqlCmd += ",H0077 =  " & decimal.Parse(H0077.Text).ToString
        SqlCmd += ",H0078 =  " & decimal.Parse(H0078.Text).ToString
        SqlCmd += ",H0081 =  " & decimal.Parse(H0081.Text).ToString
        SqlCmd += ",H0082 =  " & decimal.Parse(H0082.Text).ToString
        SqlCmd += ",H0083 =  " & decimal.Parse(H0083.Text).ToString
        SqlCmd += ",H0084 =  " & decimal.Parse(H0084.Text).ToString
        SqlCmd += ",H0085 =  " & decimal.Parse(H0085.Text).ToString
        SqlCmd += ",H0087 =  " & decimal.Parse(H0087.Text).ToString
        SqlCmd += ",H0088 =  " & decimal.Parse(H0088.Text).ToString
        SqlCmd += ",H0091 =  " & decimal.Parse(H0091.Text).ToString
        SqlCmd += ",H0092 =  " & decimal.Parse(H0092.Text).ToString
        SqlCmd += ",H0093 =  " & decimal.Parse(H0093.Text).ToString
        SqlCmd += ",H0094 =  " & decimal.Parse(H0094.Text).ToString
        SqlCmd += ",H0095 =  " & decimal.Parse(H0095.Text).ToString
        SqlCmd += ",H0097 =  " & decimal.Parse(H0097.Text).ToString
        SqlCmd += ",H0098 =  " & decimal.Parse(H0098.Text).ToString
        SqlCmd += ",H0101 =  " & decimal.Parse(H0101.Text).ToString
        SqlCmd += ",H0102 =  " & decimal.Parse(H0102.Text).ToString
        SqlCmd += ",H0103 =  " & decimal.Parse(H0103.Text).ToString
        SqlCmd += ",H0104 =  " & decimal.Parse(H0104.Text).ToString
        SqlCmd += ",H0105 =  " & decimal.Parse(H0105.Text).ToString
        SqlCmd += ",H0107 =  " & decimal.Parse(H0107.Text).ToString
        SqlCmd += ",H0108 =  " & decimal.Parse(H0108.Text).ToString
        SqlCmd += ",H0111 =  " & decimal.Parse(H0111.Text).ToString
        SqlCmd += ",H0112 =  " & decimal.Parse(H0112.Text).ToString
        SqlCmd += ",H0113 =  " & decimal.Parse(H0113.Text).ToString
        SqlCmd += ",H0114 =  " & decimal.Parse(H0114.Text).ToString
        SqlCmd += ",H0115 =  " & decimal.Parse(H0115.Text).ToString
        SqlCmd += ",H0117 =  " & decimal.Parse(H0117.Text).ToString
        SqlCmd += ",H0118 =  " & decimal.Parse(H0118.Text).ToString
        SqlCmd += ",H0121 =  " & decimal.Parse(H0121.Text).ToString
        SqlCmd += ",H0122 =  " & decimal.Parse(H0122.Text).ToString
        SqlCmd += ",H0131 =  " & decimal.Parse(H0131.Text).ToString
        SqlCmd += ",H0132 =  " & decimal.Parse(H0132.Text).ToString
        SqlCmd += ",H0133 =  " & decimal.Parse(H0133.Text).ToString
        SqlCmd += ",H0134 =  " & decimal.Parse(H0134.Text).ToString
        SqlCmd += ",H0135 =  " & decimal.Parse(H0135.Text).ToString
        SqlCmd += ",H0136 =  " & decimal.Parse(H0136.Text).ToString
        SqlCmd += ",H0137 =  " & decimal.Parse(H0137.Text).ToString
        SqlCmd += ",H0138 =  " & decimal.Parse(H0138.Text).ToString
        SqlCmd += ",H0141 =  " & decimal.Parse(H0141.Text).ToString
        SqlCmd += ",H0142 =  " & decimal.Parse(H0142.Text).ToString
        SqlCmd += ",H0143 =  " & decimal.Parse(H0143.Text).ToString
        SqlCmd += ",H0144 =  " & decimal.Parse(H0144.Text).ToString
        SqlCmd += ",H0145 =  " & decimal.Parse(H0145.Text).ToString
        SqlCmd += ",H0146 =  " & decimal.Parse(H0146.Text).ToString
        SqlCmd += ",H0147 =  " & decimal.Parse(H0147.Text).ToString
        SqlCmd += ",H0148 =  " & decimal.Parse(H0148.Text).ToString
        SqlCmd += ",H0151 =  " & decimal.Parse(H0151.Text).ToString
        SqlCmd += ",H0152 =  " & decimal.Parse(H0152.Text).ToString
        SqlCmd += ",H0161 =  " & decimal.Parse(H0161.Text).ToString
        SqlCmd += ",H0162 =  " & decimal.Parse(H0162.Text).ToString
        SqlCmd += ",H0163 =  " & decimal.Parse(H0163.Text).ToString
        SqlCmd += ",H0164 =  " & decimal.Parse(H0164.Text).ToString
        SqlCmd += ",H0165 =  " & decimal.Parse(H0165.Text).ToString
        SqlCmd += ",H0166 =  " & decimal.Parse(H0166.Text).ToString
        SqlCmd += ",H0167 =  " & decimal.Parse(H0167.Text).ToString
        SqlCmd += ",H0168 =  " & decimal.Parse(H0168.Text).ToString
        SqlCmd += ",H0171 =  " & decimal.Parse(H0171.Text).ToString
        SqlCmd += ",H0172 =  " & decimal.Parse(H0172.Text).ToString
        SqlCmd += ",H0173 =  " & decimal.Parse(H0173.Text).ToString
        SqlCmd += ",H0174 =  " & decimal.Parse(H0174.Text).ToString
        SqlCmd += ",H0175 =  " & decimal.Parse(H0175.Text).ToString
        SqlCmd += ",H0176 =  " & decimal.Parse(H0176.Text).ToString
        SqlCmd += ",H0177 =  " & decimal.Parse(H0177.Text).ToString
        SqlCmd += ",H0178 =  " & decimal.Parse(H0178.Text).ToString
        SqlCmd += ",H0181 =  " & decimal.Parse(H0181.Text).ToString
        SqlCmd += ",H0182 =  " & decimal.Parse(H0182.Text).ToString
        SqlCmd += ",H0191 =  " & decimal.Parse(H0191.Text).ToString
        SqlCmd += ",H0192 =  " & decimal.Parse(H0192.Text).ToString
        SqlCmd += ",H0193 =  " & decimal.Parse(H0193.Text).ToString
        ' Each check box becomes 1 or 0. These are the same ten boxes whose CheckedChanged handler
        ' below unlocks a pair of fields, so the flags saved here record which pairs were opened
        ' for input.
        SqlCmd += ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        SqlCmd += ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        SqlCmd += ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        SqlCmd += ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        SqlCmd += ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        SqlCmd += ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        SqlCmd += ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        SqlCmd += ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        SqlCmd += ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        SqlCmd += ",入力フラグ10 = " & If(入力10.Checked, 1, 0)

        '最終更新日をキープ
        SqlCmd += ",UPDCHK = '" & gupdchk(0) & "'"

        ' The row is picked by year, prefecture and insurer. The extra range test means an insurer
        ' outside 300 to 887 matches no row, so the statement updates nothing rather than raising
        ' an error. Example: insurer 5 makes "HCD = 5 and HCD between 300 and 887" false.
        SqlCmd += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        ' UPDCHK is set to gupdchk(0) above, and this test requires the row to still carry the
        ' stamp gupdchk(1). If another save changed UPDCHK in the meantime, zero rows match. The
        ' trailing semicolon ends the statement.
        SqlCmd += " AND UPDCHK = '" & gupdchk(1) & "';"

        ' Assigning to the function name sets the return value.
        Sql_Update_Set_01 = SqlCmd
    End Function

    ''' <summary>
    ''' チェックボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        '★★★入力チェック
        Call Data_Check()
    End Sub

    ''' <summary>
    ''' 登録ボタン押下処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        'ODBCオブジェクト
        Dim pCn As New OdbcDbIf
        ' Holds the three check stamps from before the save, so the Catch block can put them back
        ' after a rollback.
        Dim tmpary() As String = {String.Empty, String.Empty, String.Empty}
        ' Yields "登録ボタン_Click", which is used as the message title and as the method name in the
        ' error log.
        Dim CurrentMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '★★★入力チェック
        If Gamen_Check() = True Then
            ' These copies are taken only after Gamen_Check passes. When it fails, nothing is
            ' connected or written and the handler ends.
            tmpary(0) = gupdchk(0)
            tmpary(1) = gupdchk(1)
            tmpary(2) = gupdchk(2)
            ' Data_Update, the H0902更 call and the reload through Data_Set all share one
            ' connection and transaction, so a failure in any of them rolls back every write made
            ' before it. After the commit, the back button's confirm is cleared. 戻るボタン_Click reads
            ' that empty value as the sign that registration succeeded.
            Try

                'コネクション取得
                pCn.Connect("kokuho")
                '開始
                pCn.BeginTransaction()

                'データの更新
                Data_Update(pCn)

                '更新関数に変更
                Dim kousin As ClsKousin = New ClsKousin(pCn)
                ' ClsKousin receives the same year, prefecture and insurer keys that the page
                ' itself uses, and they are copied in before H0902更 runs.
                kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                '実行
                kousin.H0902更(0)

                '戻る側も更新
                Data_Set(pCn)
                'コミット
                pCn.CommitTransaction()
                戻るボタン.OnClientClick = ""
                '完了
                Call JMsgBox("データ登録", "入力したデータを登録しました。")

                戻るボタン.Focus()

            Catch ex As Exception
                ' On failure the new stamp is cleared and the two earlier stamps are restored. The
                ' array is then stored in the session, so Page_Load reads these values into
                ' gupdchk on the next request.
                gupdchk(0) = String.Empty
                gupdchk(1) = tmpary(1)
                gupdchk(2) = tmpary(2)
                Session("UpdChk") = gupdchk

                'ロールバック
                pCn.RollbackTransaction()

                ' The client address and the browser name and version are logged together with the
                ' user id, page name, method, and the exception's source and message, using
                ' cm.ErrorLogMessageFormat.
                Dim MyIpAddress As String = HttpContext.Current.Request.UserHostAddress
                Dim MyBrowserInfo As String = Request.Browser.Browser + Request.Browser.Version
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, MyIpAddress, MyBrowserInfo, guserid, "H0902画", CurrentMethod, ex.Source, ex.Message))

                ' The exception message is shown through JMsgBox, which strips quotes and line
                ' breaks from it first.
                Call JMsgBox(CurrentMethod, ex.Message)

            Finally
                ' Runs after a commit as well as after a rollback. Because Connect sits inside the
                ' Try, Disconnect also runs when connecting itself threw.
                pCn.Disconnect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' 計算式表示
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The file name comes from the year's four digits. For example, a year date of 2020/04/01
        ' opens "PDF/H090200_2020.pdf" in a popup window named 計算式表示.
        Window_Open("PDF/H090200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
    ''' <summary>
    ''' Leaves the page for the menu. Before that, it decides what to do with the working rows in
    ''' HENY10112: pass them on when registration has succeeded, or delete them when it has not.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        Dim SqlCmd As String
        'メニューから呼ばれたら
        If pm.gLock = 1 Then
            ' Response.Redirect with only a URL ends the response. In a locked period the code
            ' below therefore never runs, and no copy or delete happens. An empty gmenu falls back
            ' to HMENU1.aspx.
            If gmenu = "" Then
                '自画面以外のメニュー呼び出しに戻る
                Response.Redirect("HMENU1.aspx")
            Else
                '自画面以外のメニュー呼び出しに戻る
                Response.Redirect(gmenu)
            End If
        End If

        '戻るボタンのonClientclickが設定されていなければデータ作成済とみなし
        '一時テーブルのデータを申請テーブルにコピーする。

        If 戻るボタン.OnClientClick = "" Then
            ' OnClientClick becomes empty after a successful commit in 登録ボタン_Click, or in
            ' Page_Load for a locked period; the locked case never reaches this line because of
            ' the redirect above. OnClientClick is kept in view state, so the value survives
            ' postbacks.
            Dim cls_H0902 As ClsHan = New ClsHan
            ' The 300 and 887 passed here are the same insurer bounds as the range test in the
            ' UPDATE.
            Call cls_H0902.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－２", "")
        Else
            ' Cancel path: the user is leaving without a successful registration. The working rows
            ' for this year, prefecture and insurer are removed, but only when FLG46 in 変更有無表 is 0
            ' for that key.
            Dim pCn As New OdbcDbIf

            '---------------------
            '一時テーブルのデータを消す
            '----------------------
            SqlCmd = "Delete From " & "HENY10112"
            ' Uses the same key columns as the UPDATE's WHERE clause but has no insurer range or
            ' stamp check, so every row for the key is deleted.
            SqlCmd += " Where NENDO ='" & gﾈﾝﾄﾞ & "'"
            SqlCmd += " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            SqlCmd += " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            '変更有無表のFLG46を確認し、0の場合のみ削除する
            If cm.Refer2("変更有無表", "FLG46", "NENDO ='" & gﾈﾝﾄﾞ & "'" &
                         " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ &
                         " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                'ODBCに接続
                pCn.Connect("kokuho")

                ' There is no Catch. An error from ExecuteSql5 still disconnects and disposes the
                ' connection, then leaves the handler before the log entry and the redirect below.
                Try
                    'SQLを実行します。
                    pCn.ExecuteSql5(SqlCmd, -1)
                Finally
                    pCn.Disconnect()
                    pCn.Dispose()
                End Try
            End If

            ' This entry is written whenever the cancel path completes, whether or not the delete
            ' ran.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－２（キャンセル）", "")
        End If
        ' Both branches reach this point, and the redirect ends the response.
        If gmenu = "" Then
            '自画面以外のメニュー呼び出しに戻る
            Response.Redirect("HMENU1.aspx")
        Else
            '自画面以外のメニュー呼び出しに戻る
            Response.Redirect(gmenu)
        End If

    End Sub

    ''' <summary>
    ''' 入力チェック切替時イベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub 入力_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles _
        入力01.CheckedChanged, 入力02.CheckedChanged, 入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged,
        入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged
        ' sender is Object, so .id is resolved late under Option Strict Off. Each check box
        ' controls one pair of fields, the boxes ending in 7 and 8 of its group: 入力01 opens H0017
        ' and H0018, 入力02 opens H0037 and H0038, and so on up to 入力10 with H0177 and H0178.
        ' Checked makes the pair editable on white. Unchecked locks it with the pale yellow used
        ' for read-only fields.
        Select Case sender.id
            Case "入力01"
                If 入力01.Checked Then
                    H0017.ReadOnly = False : H0017.Style.Add("background-color", "#FFFFFF")
                    H0018.ReadOnly = False : H0018.Style.Add("background-color", "#FFFFFF")
                Else
                    H0017.ReadOnly = True : H0017.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0018.ReadOnly = True : H0018.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                ' Focus goes to the first field of the pair in both states, so after locking it
                ' lands on a read-only box.
                H0017.Focus()
            Case "入力02"
                If 入力02.Checked Then
                    H0037.ReadOnly = False : H0037.Style.Add("background-color", "#FFFFFF")
                    H0038.ReadOnly = False : H0038.Style.Add("background-color", "#FFFFFF")
                Else
                    H0037.ReadOnly = True : H0037.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0038.ReadOnly = True : H0038.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0037.Focus()
            Case "入力03"
                If 入力03.Checked Then
                    H0057.ReadOnly = False : H0057.Style.Add("background-color", "#FFFFFF")
                    H0058.ReadOnly = False : H0058.Style.Add("background-color", "#FFFFFF")
                Else
                    H0057.ReadOnly = True : H0057.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0058.ReadOnly = True : H0058.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0057.Focus()
            Case "入力04"
                If 入力04.Checked Then
                    H0077.ReadOnly = False : H0077.Style.Add("background-color", "#FFFFFF")
                    H0078.ReadOnly = False : H0078.Style.Add("background-color", "#FFFFFF")
                Else
                    H0077.ReadOnly = True : H0077.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0078.ReadOnly = True : H0078.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0077.Focus()
            Case "入力05"
                If 入力05.Checked Then
                    H0097.ReadOnly = False : H0097.Style.Add("background-color", "#FFFFFF")
                    H0098.ReadOnly = False : H0098.Style.Add("background-color", "#FFFFFF")
                Else
                    H0097.ReadOnly = True : H0097.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0098.ReadOnly = True : H0098.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0097.Focus()
            Case "入力06"
                If 入力06.Checked Then
                    H0117.ReadOnly = False : H0117.Style.Add("background-color", "#FFFFFF")
                    H0118.ReadOnly = False : H0118.Style.Add("background-color", "#FFFFFF")
                Else
                    H0117.ReadOnly = True : H0117.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0118.ReadOnly = True : H0118.Style.Add("background-color", "#FFFFC0")   '入力不能とする

                End If
                H0117.Focus()
            Case "入力07"
                If 入力07.Checked Then
                    H0137.ReadOnly = False : H0137.Style.Add("background-color", "#FFFFFF")
                    H0138.ReadOnly = False : H0138.Style.Add("background-color", "#FFFFFF")
                Else
                    H0137.ReadOnly = True : H0137.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0138.ReadOnly = True : H0138.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0137.Focus()
            Case "入力08"
                If 入力08.Checked Then
                    H0147.ReadOnly = False : H0147.Style.Add("background-color", "#FFFFFF")
                    H0148.ReadOnly = False : H0148.Style.Add("background-color", "#FFFFFF")
                Else
                    H0147.ReadOnly = True : H0147.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0148.ReadOnly = True : H0148.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0147.Focus()
            Case "入力09"
                If 入力09.Checked Then
                    H0167.ReadOnly = False : H0167.Style.Add("background-color", "#FFFFFF")
                    H0168.ReadOnly = False : H0168.Style.Add("background-color", "#FFFFFF")
                Else
                    H0167.ReadOnly = True : H0167.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0168.ReadOnly = True : H0168.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0167.Focus()
            Case "入力10"
                If 入力10.Checked Then
                    H0177.ReadOnly = False : H0177.Style.Add("background-color", "#FFFFFF")
                    H0178.ReadOnly = False : H0178.Style.Add("background-color", "#FFFFFF")
                Else
                    H0177.ReadOnly = True : H0177.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                    H0178.ReadOnly = True : H0178.Style.Add("background-color", "#FFFFC0")   '入力不能とする
                End If
                H0177.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' 印刷画面を開く
    ''' </summary>
    ''' <param name="pName">String:対象アドレス</param>
    ''' <param name="pTitle">String:ウィンドウタイトル（省略可）</param>
    ''' <remarks></remarks>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")
        ' Random.Next(99999) gives a number from 0 to 99998, padded to five digits; for example,
        ' 42 becomes "Key00042". A startup script registered under a type and key already used is
        ' skipped, so a new key on each call lets more than one window open in a response, unless
        ' two draws happen to match.
        Dim rn As New Random
        Dim num As Integer
        Dim objJS As System.Text.StringBuilder
        Dim typ As Type = Me.GetType()
        num = rn.Next(99999)
        objJS = New System.Text.StringBuilder
        objJS.Append("<script type='text/javascript'>")
        ' The second argument of window.open names the window, so a later call with the same
        ' pTitle reuses that window instead of opening another.
        objJS.Append("window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')")
        objJS.Append("</script>")
        ' Startup scripts are emitted at the end of the form, so the popup opens once the page has
        ' rendered.
        ClientScript.RegisterStartupScript(typ, "Key" + num.ToString("00000"), objJS.ToString())
    End Sub
    ''' <summary>
    ''' Shows two messages in one browser alert. They are separated by the "\n" escape, which the
    ''' script reads as a line break.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' The second message goes inside a single-quoted script string, so backslashes are doubled
        ' and line breaks and both quote characters are removed; pMsg1 is inserted unchanged.
        ' Example: C:\a 'b' becomes C:\\a b, which the alert shows as C:\a b.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "")
        pMsg2 = pMsg2.Replace("'", "")
        pMsg2 = pMsg2.Replace("""", "")

        ' The key "Mess1" is fixed, and a script block with the same type and key is registered
        ' only once per response. Only the first JMsgBox call in a request is therefore shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
