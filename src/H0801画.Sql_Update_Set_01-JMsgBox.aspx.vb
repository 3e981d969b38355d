Imports System.Data.Odbc
Imports SELNETIX.ComFunc
Partial Public Class H0801画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds one UPDATE statement for the HENY091 row identified by the page's year, prefecture
    ''' number and insurer number, taking every value from the page's controls. Each numeric box
    ''' goes through Decimal.Parse and then ToString, and is written unquoted. An empty or
    ''' non-numeric box therefore throws FormatException here, before any SQL exists. Digit grouping
    ''' allowed by the current culture is dropped, so "1,234" is written as 1234. The string ends
    ''' with a semicolon and is returned unexecuted.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        ' The first column is appended without a leading comma and every later one with ",col =
        ' value", so a column added before H0001 must take over the comma-less form.
        Dim wSql As String = "UPDATE HENY091 SET "
        wSql = wSql & " H0001 =  " & Decimal.Parse(H0001.Text).ToString
        wSql = wSql & ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        wSql = wSql & ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        wSql = wSql & ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        wSql = wSql & ",H0019 =  " & Decimal.Parse(H0019.Text).ToString
        wSql = wSql & ",H0014 =  " & Decimal.Parse(H0014.Text).ToString
        wSql = wSql & ",H0015 =  " & Decimal.Parse(H0015.Text).ToString
        wSql = wSql & ",H0016 =  " & Decimal.Parse(H0016.Text).ToString
        wSql = wSql & ",H0017 =  " & Decimal.Parse(H0017.Text).ToString
        wSql = wSql & ",H0018 =  " & Decimal.Parse(H0018.Text).ToString
        wSql = wSql & ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        wSql = wSql & ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        wSql = wSql & ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        wSql = wSql & ",H0029 =  " & Decimal.Parse(H0029.Text).ToString
        wSql = wSql & ",H0024 =  " & Decimal.Parse(H0024.Text).ToString
        wSql = wSql & ",H0025 =  " & Decimal.Parse(H0025.Text).ToString
        wSql = wSql & ",H0026 =  " & Decimal.Parse(H0026.Text).ToString
        wSql = wSql & ",H0027 =  " & Decimal.Parse(H0027.Text).ToString
        wSql = wSql & ",H0028 =  " & Decimal.Parse(H0028.Text).ToString
        wSql = wSql & ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        wSql = wSql & ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        wSql = wSql & ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        wSql = wSql & ",H0039 =  " & Decimal.Parse(H0039.Text).ToString
        wSql = wSql & ",H0034 =  " & Decimal.Parse(H0034.Text).ToString
        wSql = wSql & ",H0035 =  " & Decimal.Parse(H0035.Text).ToString
        wSql = wSql & ",H0036 =  " & Decimal.Parse(H0036.Text).ToString
        wSql = wSql & ",H0037 =  " & Decimal.Parse(H0037.Text).ToString
        wSql = wSql & ",H0038 =  " & Decimal.Parse(H0038.Text).ToString
        wSql = wSql & ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        wSql = wSql & ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        wSql = wSql & ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        wSql = wSql & ",H0049 =  " & Decimal.Parse(H0049.Text).ToString
        wSql = wSql & ",H0044 =  " & Decimal.Parse(H0044.Text).ToString
        wSql = wSql & ",H0045 =  " & Decimal.Parse(H0045.Text).ToString
        wSql = wSql & ",H0046 =  " & Decimal.Parse(H0046.Text).ToString
        wSql = wSql & ",H0047 =  " & Decimal.Parse(H0047.Text).ToString
        wSql = wSql & ",H0048 =  " & Decimal.Parse(H0048.Text).ToString
        wSql = wSql & ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        wSql = wSql & ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        wSql = wSql & ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        wSql = wSql & ",H0059 =  " & Decimal.Parse(H0059.Text).ToString
        wSql = wSql & ",H0054 =  " & Decimal.Parse(H0054.Text).ToString
        wSql = wSql & ",H0055 =  " & Decimal.Parse(H0055.Text).ToString
        wSql = wSql & ",H0056 =  " & Decimal.Parse(H0056.Text).ToString
        wSql = wSql & ",H0057 =  " & Decimal.Parse(H0057.Text).ToString
        wSql = wSql & ",H0058 =  " & Decimal.Parse(H0058.Text).ToString
        wSql = wSql & ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        wSql = wSql & ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        wSql = wSql & ",H0063 =  " & Decimal.Parse(H0063.Text).ToString
        wSql = wSql & ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        wSql = wSql & ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        wSql = wSql & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        wSql = wSql & ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        wSql = wSql & ",H0075 =  " & Decimal.Parse(H0075.Text).ToString
        wSql = wSql & ",H0077 =  " & Decimal.Parse(H0077.Text).ToString
        wSql = wSql & ",H0078 =  " & Decimal.Parse(H0078.Text).ToString
        wSql = wSql & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        wSql = wSql & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        wSql = wSql & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        wSql = wSql & ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        wSql = wSql & ",H0085 =  " & Decimal.Parse(H0085.Text).ToString
        wSql = wSql & ",H0087 =  " & Decimal.Parse(H0087.Text).ToString
        wSql = wSql & ",H0088 =  " & Decimal.Parse(H0088.Text).ToString
        wSql = wSql & ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        wSql = wSql & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        wSql = wSql & ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        wSql = wSql & ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        wSql = wSql & ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        wSql = wSql & ",H0097 =  " & Decimal.Parse(H0097.Text).ToString
        wSql = wSql & ",H0098 =  " & Decimal.Parse(H0098.Text).ToString
        wSql = wSql & ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        wSql = wSql & ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        wSql = wSql & ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        wSql = wSql & ",H0104 =  " & Decimal.Parse(H0104.Text).ToString
        wSql = wSql & ",H0105 =  " & Decimal.Parse(H0105.Text).ToString
        wSql = wSql & ",H0107 =  " & Decimal.Parse(H0107.Text).ToString
        wSql = wSql & ",H0108 =  " & Decimal.Parse(H0108.Text).ToString
        wSql = wSql & ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        wSql = wSql & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        wSql = wSql & ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        wSql = wSql & ",H0114 =  " & Decimal.Parse(H0114.Text).ToString
        wSql = wSql & ",H0115 =  " & Decimal.Parse(H0115.Text).ToString
        wSql = wSql & ",H0117 =  " & Decimal.Parse(H0117.Text).ToString
        wSql = wSql & ",H0118 =  " & Decimal.Parse(H0118.Text).ToString
        wSql = wSql & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        wSql = wSql & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        wSql = wSql & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        wSql = wSql & ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        wSql = wSql & ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        wSql = wSql & ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        wSql = wSql & ",H0139 =  " & Decimal.Parse(H0139.Text).ToString
        wSql = wSql & ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        wSql = wSql & ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        wSql = wSql & ",H0136 =  " & Decimal.Parse(H0136.Text).ToString
        wSql = wSql & ",H0137 =  " & Decimal.Parse(H0137.Text).ToString
        wSql = wSql & ",H0138 =  " & Decimal.Parse(H0138.Text).ToString
        wSql = wSql & ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        wSql = wSql & ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        wSql = wSql & ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        wSql = wSql & ",H0149 =  " & Decimal.Parse(H0149.Text).ToString
        wSql = wSql & ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        wSql = wSql & ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        wSql = wSql & ",H0146 =  " & Decimal.Parse(H0146.Text).ToString
        wSql = wSql & ",H0147 =  " & Decimal.Parse(H0147.Text).ToString
        wSql = wSql & ",H0148 =  " & Decimal.Parse(H0148.Text).ToString
        wSql = wSql & ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        wSql = wSql & ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        wSql = wSql & ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        wSql = wSql & ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        wSql = wSql & ",H0163 =  " & Decimal.Parse(H0163.Text).ToString
        wSql = wSql & ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        wSql = wSql & ",H0165 =  " & Decimal.Parse(H0165.Text).ToString
        wSql = wSql & ",H0166 =  " & Decimal.Parse(H0166.Text).ToString
        wSql = wSql & ",H0167 =  " & Decimal.Parse(H0167.Text).ToString
        wSql = wSql & ",H0168 =  " & Decimal.Parse(H0168.Text).ToString
        wSql = wSql & ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        wSql = wSql & ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        wSql = wSql & ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        wSql = wSql & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        wSql = wSql & ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        wSql = wSql & ",H0176 =  " & Decimal.Parse(H0176.Text).ToString
        wSql = wSql & ",H0177 =  " & Decimal.Parse(H0177.Text).ToString
        wSql = wSql & ",H0178 =  " & Decimal.Parse(H0178.Text).ToString
        wSql = wSql & ",H0181 =  " & Decimal.Parse(H0181.Text).ToString
        wSql = wSql & ",H0182 =  " & Decimal.Parse(H0182.Text).ToString
        wSql = wSql & ",H0191 =  " & Decimal.Parse(H0191.Text).ToString
        wSql = wSql & ",H0192 =  " & Decimal.Parse(H0192.Text).ToString
        wSql = wSql & ",H0193 =  " & Decimal.Parse(H0193.Text).ToString
        ' Each checkbox is stored as 1 or 0 in its 入力フラグ column. The same checkboxes decide, in
        ' 入力_CheckedChanged, whether their pair of H boxes is editable. For example, 入力01 controls
        ' H0017 and H0018.
        wSql = wSql & ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        wSql = wSql & ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        wSql = wSql & ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        wSql = wSql & ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        wSql = wSql & ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        wSql = wSql & ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        wSql = wSql & ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        wSql = wSql & ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        wSql = wSql & ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        wSql = wSql & ",入力フラグ10 = " & If(入力10.Checked, 1, 0)
        ' Writes the new check token gupdchk(0) into the row, while the WHERE clause below matches
        ' on the previous token gupdchk(1).
        wSql = wSql & ",UPDCHK = '" & gupdchk(0) & "'"
        ' NENDO is compared as a quoted string of gﾈﾝﾄﾞ, and TCD and HCD as unquoted numbers. The
        ' literal 001 is just the number 1, so the HCD range is 1 to 887 inclusive, and a key
        ' outside it updates no row.
        wSql = wSql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 001 and 887"
        ' If the stored UPDCHK no longer equals gupdchk(1), for example because another save
        ' already replaced it, the statement matches zero rows instead of overwriting.
        wSql = wSql & " AND UPDCHK = '" & gupdchk(1) & "';"
        Return wSql
    End Function

    ''' <summary>
    ''' The check button only runs Data_Check. It opens no connection and writes nothing.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' Saves the page in one transaction on the "kokuho" connection: Data_Update, then
    ''' ClsKousin.H0801更, then Data_Set, all through the same dbsub, and commits only after all
    ''' three succeed.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim dbsub As New OdbcDbIf
        ' Holds a copy of the three check tokens so that the Catch block can put back the values
        ' they had before any database work.
        Dim wupdchk() As String = {String.Empty, String.Empty, String.Empty}
        Dim wMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' When Gamen_Check fails, the method returns before connecting, so no transaction is
        ' opened and Finally is never reached.
        If Not Gamen_Check() Then Exit Sub

        ' The elements are copied one by one rather than assigning the array. An array assignment
        ' would share the same array, and the restore in the Catch block would then bring back
        ' already changed values.
        wupdchk(0) = gupdchk(0) : wupdchk(1) = gupdchk(1) : wupdchk(2) = gupdchk(2)

        Try
            dbsub.Connect("kokuho")             '2015/12/08変更,2020/05/29 Citrix対応
            dbsub.BeginTransaction()

            ' Data_Update receives the open connection, so its writes belong to the transaction
            ' started just above.
            Data_Update(dbsub)
            ' ClsKousin is built on the same dbsub and given the same year and key, so its update
            ' is committed or rolled back together with Data_Update.
            Dim kou As New ClsKousin(dbsub) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
            ' The steps run in a fixed order: this update happens after Data_Update and before
            ' Data_Set.
            kou.H0801更(0)
            'データセット
            Data_Set(dbsub)
            ' Commit comes only after every step. Any exception before this line goes to Catch,
            ' which rolls all of them back.
            dbsub.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' Registers a client-side alert that shows after the postback renders, titled データ登録.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' Empties token 0 and restores tokens 1 and 2 from the snapshot, undoing whatever the
            ' called methods wrote into them. The array is then stored back in Session under
            ' "UpdChk" so the next request sees the restored tokens.
            gupdchk(0) = String.Empty : gupdchk(1) = wupdchk(1) : gupdchk(2) = wupdchk(2)
            Session.Item("UpdChk") = gupdchk
            ' Rolls back the work of Data_Update and ClsKousin together.
            dbsub.RollbackTransaction()
            ' The error log line combines the client IP, the browser name and version, the user,
            ' the page name, this method's name and the exception's source and message, laid out
            ' by cm.ErrorLogMessageFormat.
            Dim ipaddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipaddress, browser, guserid, "H0801画", wMethodName, ex.Source, ex.Message))
            ' Shows the exception message in an alert titled with this method's name. JMsgBox
            ' strips quotes and line breaks from the message first.
            JMsgBox(wMethodName, ex.Message)
            Exit Sub
        Finally
            ' Runs on success and on failure, including after the Exit Sub in Catch, so the
            ' connection is always closed.
            dbsub.Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the specification PDF chosen by the year of gﾈﾝﾄﾞ. For example, a year of 2016 opens
    ''' PDF/H080100_2016.pdf in a window named 計算式表示.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        Call Window_Open("PDF/H080100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' Leaves the page by one of three paths: locked, completed or cancelled. Each path ends in a
    ''' redirect to gmenu, or to HMENU1.aspx when gmenu is empty.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        ' Response.Redirect(url) ends the request. So when pm.gLock is 1, control never reaches
        ' the follow-up processing, the delete or the logging below.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' OnClientClick is emptied at the end of a successful 登録ボタン_Click, so this branch is the
        ' completion path after a save.
        If 戻るボタン.OnClientClick = "" Then                       '2020/04/07 Citrix対応
            Dim hs As New ClsHan                                        '2020/04/07 Citrix対応
            ' The last two arguments, 1 and 887, are the same bounds as the HCD range in the
            ' update's WHERE clause.
            hs.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)       '2020/04/07 Citrix対応
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１", "")          '2016/06/09 
        Else
            ' Cancel path: the HENY091 row for this key may be deleted. Unlike the update, this
            ' delete has no HCD range condition.
            Dim dbsub As New OdbcDbIf                             '2020/04/07 Citrix対応
            Dim delsql As String = "Delete From HENY091 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The delete runs only when cm.Refer2 returns 0 for FLG10 of 変更有無表 under the same year
            ' and key. Otherwise no connection is opened at all.
            If cm.Refer2("変更有無表", "FLG10", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                dbsub.Connect("kokuho")
                Try
                    ' This delete runs on its own connection with no transaction, and the Finally
                    ' block below disconnects and disposes it even if it throws.
                    dbsub.ExecuteSql5(delsql, -1)
                Finally
                    dbsub.Disconnect()
                    dbsub.Dispose()
                End Try
            End If

            ' The cancel log entry is written whether or not the delete ran.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１（キャンセル）", "")          '2016/06/09 
        End If                                                                                                  '2020/04/07 Citrix対応

        ' Final redirect for both the completion and the cancel branches.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    '入力チェックボックス
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力02.CheckedChanged, 入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged, 入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged
        ' sender is an Object, so .id is resolved late-bound at run time. The control id then
        ' picks which pair of boxes to switch. The pairs are H0017/H0018 through H0177/H0178 for
        ' 入力01 to 入力10.
        Dim wid As Object = sender.id
        ' For each checkbox, the same pattern applies. Checked makes its pair editable with a
        ' white background. Unchecked makes the pair read-only with the pale yellow #FFFFC0.
        ' Either way, focus moves to the first box of the pair.
        If wid = "入力01" Then
            If 入力01.Checked Then
                H0017.ReadOnly = False : H0017.Style.Add("background-color", "#FFFFFF")
                H0018.ReadOnly = False : H0018.Style.Add("background-color", "#FFFFFF")
            Else
                H0017.ReadOnly = True : H0017.Style.Add("background-color", "#FFFFC0")
                H0018.ReadOnly = True : H0018.Style.Add("background-color", "#FFFFC0")
            End If
            H0017.Focus()
        ElseIf wid = "入力02" Then
            If 入力02.Checked Then
                H0037.ReadOnly = False : H0037.Style.Add("background-color", "#FFFFFF")
                H0038.ReadOnly = False : H0038.Style.Add("background-color", "#FFFFFF")
            Else
                H0037.ReadOnly = True : H0037.Style.Add("background-color", "#FFFFC0")
                H0038.ReadOnly = True : H0038.Style.Add("background-color", "#FFFFC0")
            End If
            H0037.Focus()
        ElseIf wid = "入力03" Then
            If 入力03.Checked Then
                H0057.ReadOnly = False : H0057.Style.Add("background-color", "#FFFFFF")
                H0058.ReadOnly = False : H0058.Style.Add("background-color", "#FFFFFF")
            Else
                H0057.ReadOnly = True : H0057.Style.Add("background-color", "#FFFFC0")
                H0058.ReadOnly = True : H0058.Style.Add("background-color", "#FFFFC0")
            End If
            H0057.Focus()
        ElseIf wid = "入力04" Then
            If 入力04.Checked Then
                H0077.ReadOnly = False : H0077.Style.Add("background-color", "#FFFFFF")
                H0078.ReadOnly = False : H0078.Style.Add("background-color", "#FFFFFF")
            Else
                H0077.ReadOnly = True : H0077.Style.Add("background-color", "#FFFFC0")
                H0078.ReadOnly = True : H0078.Style.Add("background-color", "#FFFFC0")
            End If
            H0077.Focus()
        ElseIf wid = "入力05" Then
            If 入力05.Checked Then
                H0097.ReadOnly = False : H0097.Style.Add("background-color", "#FFFFFF")
                H0098.ReadOnly = False : H0098.Style.Add("background-color", "#FFFFFF")
            Else
                H0097.ReadOnly = True : H0097.Style.Add("background-color", "#FFFFC0")
                H0098.ReadOnly = True : H0098.Style.Add("background-color", "#FFFFC0")
            End If
            H0097.Focus()
        ElseIf wid = "入力06" Then
            If 入力06.Checked Then
                H0117.ReadOnly = False : H0117.Style.Add("background-color", "#FFFFFF")
                H0118.ReadOnly = False : H0118.Style.Add("background-color", "#FFFFFF")
            Else
                H0117.ReadOnly = True : H0117.Style.Add("background-color", "#FFFFC0")
                H0118.ReadOnly = True : H0118.Style.Add("background-color", "#FFFFC0")
            End If
            H0117.Focus()
        ElseIf wid = "入力07" Then
            If 入力07.Checked Then
                H0137.ReadOnly = False : H0137.Style.Add("background-color", "#FFFFFF")
                H0138.ReadOnly = False : H0138.Style.Add("background-color", "#FFFFFF")
            Else
                H0137.ReadOnly = True : H0137.Style.Add("background-color", "#FFFFC0")
                H0138.ReadOnly = True : H0138.Style.Add("background-color", "#FFFFC0")
            End If
            H0137.Focus()
        ElseIf wid = "入力08" Then
            If 入力08.Checked Then
                H0147.ReadOnly = False : H0147.Style.Add("background-color", "#FFFFFF")
                H0148.ReadOnly = False : H0148.Style.Add("background-color", "#FFFFFF")
            Else
                H0147.ReadOnly = True : H0147.Style.Add("background-color", "#FFFFC0")
                H0148.ReadOnly = True : H0148.Style.Add("background-color", "#FFFFC0")
            End If
            H0147.Focus()
        ElseIf wid = "入力09" Then
            If 入力09.Checked Then
                H0167.ReadOnly = False : H0167.Style.Add("background-color", "#FFFFFF")
                H0168.ReadOnly = False : H0168.Style.Add("background-color", "#FFFFFF")
            Else
                H0167.ReadOnly = True : H0167.Style.Add("background-color", "#FFFFC0")
                H0168.ReadOnly = True : H0168.Style.Add("background-color", "#FFFFC0")
            End If
            H0167.Focus()
        ElseIf wid = "入力10" Then
            If 入力10.Checked Then
                H0177.ReadOnly = False : H0177.Style.Add("background-color", "#FFFFFF")
                H0178.ReadOnly = False : H0178.Style.Add("background-color", "#FFFFFF")
            Else
                H0177.ReadOnly = True : H0177.Style.Add("background-color", "#FFFFC0")
                H0178.ReadOnly = True : H0178.Style.Add("background-color", "#FFFFC0")
            End If
            H0177.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens a browser window at pName when the page loads on the client. The window has
    ''' scrollbars, is resizable and is 900 by 750 at the top-left corner.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim rndm As New Random                                                      'インスタンス作成
        ' Startup scripts with the same type and key are registered only once. A random key such
        ' as Key00042, from Next(99999) giving 0 to 99998 padded to five digits, keeps two calls
        ' in one request from usually colliding.
        Call ClientScript.RegisterStartupScript(Me.GetType(), _
                                                "Key" & rndm.Next(99999).ToString("00000"), _
                                                "<script type='text/javascript'>" & _
                                                     "window.open('" & pName & "'," & _
                                                                 "'" & pTitle & "'," & _
                                                                 "'scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" & _
                                                "</script>")
    End Sub

    ''' <summary>
    ''' Shows pMsg1 and pMsg2 in a JavaScript alert on two lines. The "\n" in the script text is a
    ''' JavaScript escape, not a VB newline.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' pMsg2 is made to fit inside a single-quoted JavaScript string. Backslashes are doubled,
        ' CR and LF are removed, and both quote characters are dropped. For example,
        ' It's<CR><LF>done becomes Itsdone.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace(Chr(34), "")
        ' The key is always "Mess1", and a second registration with the same type and key is
        ' ignored. So only the first JMsgBox call in a request produces an alert.
        Call ClientScript.RegisterClientScriptBlock(Me.GetType(), _
                                                    "Mess1", _
                                                    "<script type='text/javascript'>" & _
                                                       "alert('" & pMsg1 & "\n" & pMsg2 & "'); " & _
                                                    "</script>")
    End Sub

End Class
