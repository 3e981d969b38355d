' Saves the screen's values to table HENY08003 as part of one ODBC transaction, and handles the
' page's check, save, spec and back buttons. Sql_Update_Set_03 turns every bound text box into a
' SET clause: numeric boxes go through Decimal.Parse, and text boxes are quoted. Its WHERE clause
' matches the row by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ and by the UPDCHK token gupdchk(3),
' and it writes gupdchk(0) as the new token. The save handler runs Data_Update, the ClsKousin
' steps and Data_Set in that order on one connection, and on failure rolls back and restores the
' tokens in Session. The back handler reads the back button's OnClientClick, which a successful
' save empties, to choose between the ClsHan call and deleting the HENY08001 to HENY08003 rows.
' Window_Open and JMsgBox only register client script that runs when the response reaches the
' browser.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing.Color

Partial Public Class H07画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' HENY08003(変更データ)更新SQL文字列生成
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Sql_Update_Set_03() As String

        '作成データ設定
        Sql_Update_Set_03 = "UPDATE HENY08003 SET "
        ' Decimal.Parse accepts surrounding spaces and group separators, so under a culture with
        ' comma grouping the text "1,200" becomes 1200 in the SQL. Empty or non-numeric text
        ' throws FormatException, and no string is returned at all.
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            " H1221 =  " & Decimal.Parse(H1221.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2021 =  " & Decimal.Parse(H2021.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2022 =  " & Decimal.Parse(H2022.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2023 =  " & Decimal.Parse(H2023.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2031 =  " & Decimal.Parse(H2031.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2032 =  " & Decimal.Parse(H2032.Text).ToString
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H2033 =  " & Decimal.Parse(H2033.Text).ToString
        ' Each of the fifteen groups 01 to 15 holds one text column H2040nn and eight numeric
        ' columns. The text value goes through cm.SanitizeSQL and is wrapped in single quotes,
        ' while the numeric values are written bare. The last clause of the chain stores
        ' gupdchk(0) as the row's new UPDCHK value.
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            ",H204001 = '" & cm.SanitizeSQL(H204001.Text) & "'" & _
            ",H204101 =  " & Decimal.Parse(H204101.Text).ToString & _
            ",H204201 =  " & Decimal.Parse(H204201.Text).ToString & _
            ",H204301 =  " & Decimal.Parse(H204301.Text).ToString & _
            ",H204401 =  " & Decimal.Parse(H204401.Text).ToString & _
            ",H204801 =  " & Decimal.Parse(H204801.Text).ToString & _
            ",H204901 =  " & Decimal.Parse(H204901.Text).ToString & _
            ",H204601 =  " & Decimal.Parse(H204601.Text).ToString & _
            ",H204701 =  " & Decimal.Parse(H204701.Text).ToString & _
            ",H204002 = '" & cm.SanitizeSQL(H204002.Text) & "'" & _
            ",H204102 =  " & Decimal.Parse(H204102.Text).ToString & _
            ",H204202 =  " & Decimal.Parse(H204202.Text).ToString & _
            ",H204302 =  " & Decimal.Parse(H204302.Text).ToString & _
            ",H204402 =  " & Decimal.Parse(H204402.Text).ToString & _
            ",H204802 =  " & Decimal.Parse(H204802.Text).ToString & _
            ",H204902 =  " & Decimal.Parse(H204902.Text).ToString & _
            ",H204602 =  " & Decimal.Parse(H204602.Text).ToString & _
            ",H204702 =  " & Decimal.Parse(H204702.Text).ToString & _
            ",H204003 = '" & cm.SanitizeSQL(H204003.Text) & "'" & _
            ",H204103 =  " & Decimal.Parse(H204103.Text).ToString & _
            ",H204203 =  " & Decimal.Parse(H204203.Text).ToString & _
            ",H204303 =  " & Decimal.Parse(H204303.Text).ToString & _
            ",H204403 =  " & Decimal.Parse(H204403.Text).ToString & _
            ",H204803 =  " & Decimal.Parse(H204803.Text).ToString & _
            ",H204903 =  " & Decimal.Parse(H204903.Text).ToString & _
            ",H204603 =  " & Decimal.Parse(H204603.Text).ToString & _
            ",H204703 =  " & Decimal.Parse(H204703.Text).ToString & _
            ",H204004 = '" & cm.SanitizeSQL(H204004.Text) & "'" & _
            ",H204104 =  " & Decimal.Parse(H204104.Text).ToString & _
            ",H204204 =  " & Decimal.Parse(H204204.Text).ToString & _
            ",H204304 =  " & Decimal.Parse(H204304.Text).ToString & _
            ",H204404 =  " & Decimal.Parse(H204404.Text).ToString & _
            ",H204804 =  " & Decimal.Parse(H204804.Text).ToString & _
            ",H204904 =  " & Decimal.Parse(H204904.Text).ToString & _
            ",H204604 =  " & Decimal.Parse(H204604.Text).ToString & _
            ",H204704 =  " & Decimal.Parse(H204704.Text).ToString & _
            ",H204005 = '" & cm.SanitizeSQL(H204005.Text) & "'" & _
            ",H204105 =  " & Decimal.Parse(H204105.Text).ToString & _
            ",H204205 =  " & Decimal.Parse(H204205.Text).ToString & _
            ",H204305 =  " & Decimal.Parse(H204305.Text).ToString & _
            ",H204405 =  " & Decimal.Parse(H204405.Text).ToString & _
            ",H204805 =  " & Decimal.Parse(H204805.Text).ToString & _
            ",H204905 =  " & Decimal.Parse(H204905.Text).ToString & _
            ",H204605 =  " & Decimal.Parse(H204605.Text).ToString & _
            ",H204705 =  " & Decimal.Parse(H204705.Text).ToString & _
            ",H204006 = '" & cm.SanitizeSQL(H204006.Text) & "'" & _
            ",H204106 =  " & Decimal.Parse(H204106.Text).ToString & _
            ",H204206 =  " & Decimal.Parse(H204206.Text).ToString & _
            ",H204306 =  " & Decimal.Parse(H204306.Text).ToString & _
            ",H204406 =  " & Decimal.Parse(H204406.Text).ToString & _
            ",H204806 =  " & Decimal.Parse(H204806.Text).ToString & _
            ",H204906 =  " & Decimal.Parse(H204906.Text).ToString & _
            ",H204606 =  " & Decimal.Parse(H204606.Text).ToString & _
            ",H204706 =  " & Decimal.Parse(H204706.Text).ToString & _
            ",H204007 = '" & cm.SanitizeSQL(H204007.Text) & "'" & _
            ",H204107 =  " & Decimal.Parse(H204107.Text).ToString & _
            ",H204207 =  " & Decimal.Parse(H204207.Text).ToString & _
            ",H204307 =  " & Decimal.Parse(H204307.Text).ToString & _
            ",H204407 =  " & Decimal.Parse(H204407.Text).ToString & _
            ",H204807 =  " & Decimal.Parse(H204807.Text).ToString & _
            ",H204907 =  " & Decimal.Parse(H204907.Text).ToString & _
            ",H204607 =  " & Decimal.Parse(H204607.Text).ToString & _
            ",H204707 =  " & Decimal.Parse(H204707.Text).ToString & _
            ",H204008 = '" & cm.SanitizeSQL(H204008.Text) & "'" & _
            ",H204108 =  " & Decimal.Parse(H204108.Text).ToString & _
            ",H204208 =  " & Decimal.Parse(H204208.Text).ToString & _
            ",H204308 =  " & Decimal.Parse(H204308.Text).ToString & _
            ",H204408 =  " & Decimal.Parse(H204408.Text).ToString & _
            ",H204808 =  " & Decimal.Parse(H204808.Text).ToString & _
            ",H204908 =  " & Decimal.Parse(H204908.Text).ToString & _
            ",H204608 =  " & Decimal.Parse(H204608.Text).ToString & _
            ",H204708 =  " & Decimal.Parse(H204708.Text).ToString & _
            ",H204009 = '" & cm.SanitizeSQL(H204009.Text) & "'" & _
            ",H204109 =  " & Decimal.Parse(H204109.Text).ToString & _
            ",H204209 =  " & Decimal.Parse(H204209.Text).ToString & _
            ",H204309 =  " & Decimal.Parse(H204309.Text).ToString & _
            ",H204409 =  " & Decimal.Parse(H204409.Text).ToString & _
            ",H204809 =  " & Decimal.Parse(H204809.Text).ToString & _
            ",H204909 =  " & Decimal.Parse(H204909.Text).ToString & _
            ",H204609 =  " & Decimal.Parse(H204609.Text).ToString & _
            ",H204709 =  " & Decimal.Parse(H204709.Text).ToString & _
            ",H204010 = '" & cm.SanitizeSQL(H204010.Text) & "'" & _
            ",H204110 =  " & Decimal.Parse(H204110.Text).ToString & _
            ",H204210 =  " & Decimal.Parse(H204210.Text).ToString & _
            ",H204310 =  " & Decimal.Parse(H204310.Text).ToString & _
            ",H204410 =  " & Decimal.Parse(H204410.Text).ToString & _
            ",H204810 =  " & Decimal.Parse(H204810.Text).ToString & _
            ",H204910 =  " & Decimal.Parse(H204910.Text).ToString & _
            ",H204610 =  " & Decimal.Parse(H204610.Text).ToString & _
            ",H204710 =  " & Decimal.Parse(H204710.Text).ToString & _
            ",H204011 = '" & cm.SanitizeSQL(H204011.Text) & "'" & _
            ",H204111 =  " & Decimal.Parse(H204111.Text).ToString & _
            ",H204211 =  " & Decimal.Parse(H204211.Text).ToString & _
            ",H204311 =  " & Decimal.Parse(H204311.Text).ToString & _
            ",H204411 =  " & Decimal.Parse(H204411.Text).ToString & _
            ",H204811 =  " & Decimal.Parse(H204811.Text).ToString & _
            ",H204911 =  " & Decimal.Parse(H204911.Text).ToString & _
            ",H204611 =  " & Decimal.Parse(H204611.Text).ToString & _
            ",H204711 =  " & Decimal.Parse(H204711.Text).ToString & _
            ",H204012 = '" & cm.SanitizeSQL(H204012.Text) & "'" & _
            ",H204112 =  " & Decimal.Parse(H204112.Text).ToString & _
            ",H204212 =  " & Decimal.Parse(H204212.Text).ToString & _
            ",H204312 =  " & Decimal.Parse(H204312.Text).ToString & _
            ",H204412 =  " & Decimal.Parse(H204412.Text).ToString & _
            ",H204812 =  " & Decimal.Parse(H204812.Text).ToString & _
            ",H204912 =  " & Decimal.Parse(H204912.Text).ToString & _
            ",H204612 =  " & Decimal.Parse(H204612.Text).ToString & _
            ",H204712 =  " & Decimal.Parse(H204712.Text).ToString & _
            ",H204013 = '" & cm.SanitizeSQL(H204013.Text) & "'" & _
            ",H204113 =  " & Decimal.Parse(H204113.Text).ToString & _
            ",H204213 =  " & Decimal.Parse(H204213.Text).ToString & _
            ",H204313 =  " & Decimal.Parse(H204313.Text).ToString & _
            ",H204413 =  " & Decimal.Parse(H204413.Text).ToString & _
            ",H204813 =  " & Decimal.Parse(H204813.Text).ToString & _
            ",H204913 =  " & Decimal.Parse(H204913.Text).ToString & _
            ",H204613 =  " & Decimal.Parse(H204613.Text).ToString & _
            ",H204713 =  " & Decimal.Parse(H204713.Text).ToString & _
            ",H204014 = '" & cm.SanitizeSQL(H204014.Text) & "'" & _
            ",H204114 =  " & Decimal.Parse(H204114.Text).ToString & _
            ",H204214 =  " & Decimal.Parse(H204214.Text).ToString & _
            ",H204314 =  " & Decimal.Parse(H204314.Text).ToString & _
            ",H204414 =  " & Decimal.Parse(H204414.Text).ToString & _
            ",H204814 =  " & Decimal.Parse(H204814.Text).ToString & _
            ",H204914 =  " & Decimal.Parse(H204914.Text).ToString & _
            ",H204614 =  " & Decimal.Parse(H204614.Text).ToString & _
            ",H204714 =  " & Decimal.Parse(H204714.Text).ToString & _
            ",H204015 = '" & cm.SanitizeSQL(H204015.Text) & "'" & _
            ",H204115 =  " & Decimal.Parse(H204115.Text).ToString & _
            ",H204215 =  " & Decimal.Parse(H204215.Text).ToString & _
            ",H204315 =  " & Decimal.Parse(H204315.Text).ToString & _
            ",H204415 =  " & Decimal.Parse(H204415.Text).ToString & _
            ",H204815 =  " & Decimal.Parse(H204815.Text).ToString & _
            ",H204915 =  " & Decimal.Parse(H204915.Text).ToString & _
            ",H204615 =  " & Decimal.Parse(H204615.Text).ToString & _
            ",H204715 =  " & Decimal.Parse(H204715.Text).ToString & _
            ",H2201 =  " & Decimal.Parse(H2201.Text).ToString & _
            ",H2203 =  " & Decimal.Parse(H2203.Text).ToString & _
            ",H2204 =  " & Decimal.Parse(H2204.Text).ToString & _
            ",H2208 =  " & Decimal.Parse(H2208.Text).ToString & _
            ",H2209 =  " & Decimal.Parse(H2209.Text).ToString & _
            ",H2207 =  " & Decimal.Parse(H2207.Text).ToString & _
            ",H2211 =  " & Decimal.Parse(H2211.Text).ToString & _
            ",H2213 =  " & Decimal.Parse(H2213.Text).ToString & _
            ",H2214 =  " & Decimal.Parse(H2214.Text).ToString & _
            ",H2218 =  " & Decimal.Parse(H2218.Text).ToString & _
            ",H2219 =  " & Decimal.Parse(H2219.Text).ToString & _
            ",H2217 =  " & Decimal.Parse(H2217.Text).ToString & _
            ",H2221 =  " & Decimal.Parse(H2221.Text).ToString & _
            ",H3221 =  " & Decimal.Parse(H3221.Text).ToString & _
            ",H4221 =  " & Decimal.Parse(H4221.Text).ToString & _
            ",UPDCHK = '" & gupdchk(0) & "'"

        '作成データのキー設定
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            "  where NENDO =  '" & gﾈﾝﾄﾞ & "'" & _
            "   and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & _
            "   and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
            "  and   HCD between 001 and 299"

        ' The key clause also requires HCD between 1 and 299, since the literal 001 is the number
        ' 1, so an HCD outside that range matches no row. The UPDCHK test compares against
        ' gupdchk(3), not against the gupdchk(0) written in SET. If the stored token no longer
        ' equals gupdchk(3), for example after another session saved the same row, the statement
        ' changes nothing.
        Sql_Update_Set_03 = Sql_Update_Set_03 & _
            " AND UPDCHK = '" & gupdchk(3) & "';"
    End Function

    ''' <summary>
    ''' Only runs the validation, and writes nothing to the database.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' Saves every change in one transaction. If any step throws, all steps are undone and the
    ''' token array in Session is put back to its state before the click.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim KoshinDB As OdbcDbIf = New OdbcDbIf
        Dim padr As String
        Dim pbrowser As String
        ' Four slots, one for each gupdchk entry, so the catch block can restore them.
        Dim bupdchk() As String = {String.Empty, String.Empty, String.Empty, String.Empty}
        Dim ClsName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Returns before the Try, so no connection is opened and the Finally block does not run.
        If Gamen_Check() = False Then Exit Sub

        '★排他制御
        bupdchk(0) = gupdchk(0)
        ' Copied before any database step, so the catch block can restore entries 1 to 3 as they
        ' were before the click.
        bupdchk(1) = gupdchk(1)
        bupdchk(2) = gupdchk(2)
        bupdchk(3) = gupdchk(3)

        '★データ更新
        Try

            ' Every later step uses this same connection, so all writes from Data_Update through
            ' Data_Set belong to one transaction.
            KoshinDB.Connect("kokuho")
            KoshinDB.BeginTransaction()

            ' Data_Update runs first. The ClsKousin steps and Data_Set follow, inside the same
            ' transaction.
            Data_Update(KoshinDB)

            ' ClsKousin receives the same KoshinDB, so its writes join the open transaction. Its
            ' three key fields must be set before the H07更 calls.
            Dim JUD As New ClsKousin(KoshinDB)
            JUD.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            JUD.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            JUD.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' The six steps run in this fixed order, and each receives 0.
            JUD.H07更13(0)
            JUD.H07更23(0)
            JUD.H07更33(0)
            JUD.H07更43(0)
            JUD.H07更5(0)
            JUD.H07更6(0)

            Data_Set(KoshinDB)

            ' Reached only if no step threw. Emptying OnClientClick afterwards tells 戻るボタン_Click
            ' that this visit saved data.
            KoshinDB.CommitTransaction()
            戻るボタン.OnClientClick = ""

            ' The alert is registered as script and appears once the page renders.
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()
        Catch ex As Exception
            ' Entry 0 is cleared rather than restored, while entries 1 to 3 get the saved copies.
            ' Writing the array to Session("UpdChk") carries these values to the next request.
            gupdchk(0) = String.Empty
            gupdchk(1) = bupdchk(1)
            gupdchk(2) = bupdchk(2)
            gupdchk(3) = bupdchk(3)
            Session("UpdChk") = gupdchk

            ' Undoes everything from Data_Update through Data_Set, because all of them ran on this
            ' transaction.
            KoshinDB.RollbackTransaction()
            ' The log line records the client address, the browser name with its version, the
            ' user, the page, this method's name found by reflection, and the exception's source
            ' and message.
            padr = HttpContext.Current.Request.UserHostAddress
            pbrowser = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, padr, pbrowser, guserid, "H07画", ClsName, ex.Source, ex.Message))
            ' Uses the method name as the alert title. JMsgBox strips quotes and line breaks from
            ' the message.
            JMsgBox(ClsName, ex.Message)
        Finally
            ' Runs on both success and failure once the Try block has been entered.
            KoshinDB.Disconnect()
        End Try
        Exit Sub

    End Sub

    ''' <summary>
    ''' gﾈﾝﾄﾞ is formatted with "yyyy", so the file name is PDF/H070A00_ followed by its four-digit
    ''' year and .pdf. The PDF opens in a window named 計算式表示.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        Window_Open("PDF/H070A00_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' 「戻る」ボタンクリック時の処理です。　
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        Dim cn As ClsHan

        ' When pm.gLock is 1, the handler redirects before anything else. Response.Redirect with
        ' only a URL ends the response, so the save-or-cancel branch below does not run.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' 登録ボタン_Click empties OnClientClick after the commit, so an empty value means data was
        ' saved during this page visit. Otherwise this is a cancel, and the pending change rows
        ' are deleted.
        If 戻るボタン.OnClientClick = "" Then
            ' Reached only after a save in this visit. It passes the page's three key values
            ' together with the fixed arguments 0, 0, 1 and 299.
            cn = New ClsHan
            '★HENYOデータ作成（Cancelのため）
            cn.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)

            ' Logged without the キャンセル suffix, unlike the other branch.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－Ａ・Ｂ", "")
        Else
            Dim KoshinDB As OdbcDbIf = New OdbcDbIf
            Dim Delsql As String

            ' Three DELETE statements share the same key and are joined by semicolons, so one call
            ' sends them as a single batch.
            Delsql = "Delete From HENY08001 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            Delsql = Delsql & "Delete From HENY08002 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            Delsql = Delsql & "Delete From HENY08003 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The rows are deleted only when cm.Refer2 returns 0 for column FLG20 of 変更有無表 under
            ' this key. In every other case the rows stay, but the cancel is still logged.
            If cm.Refer2("変更有無表", "FLG20", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                Try
                    KoshinDB.Connect("kokuho")
                    ' Runs outside any transaction.
                    KoshinDB.ExecuteSql5(Delsql, -1)
                Finally
                    ' There is no Catch, so a failing delete leaves the handler through this
                    ' Finally block. The log entry and redirect below are then skipped.
                    KoshinDB.Disconnect()
                    KoshinDB.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－Ａ・Ｂ（キャンセル）", "")
        End If

        ' Both branches end here and return to gmenu, or to HMENU1.aspx when gmenu is empty.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub


    ''' <summary>
    ''' 印刷確認画面起動　
    ''' </summary>
    ''' <param name="pName">
    ''' 起動するaspxファイルパス 
    ''' </param>
    ''' <param name="pTitle">
    ''' 省略可:確認画面タイトル
    ''' </param>
    ''' <remarks></remarks>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        ' Random.Next(99999) yields 0 to 99998, formatted to five digits, so 42 gives the key
        ' "Key00042". Different keys let several windows be opened in one response. If two keys do
        ' collide, ClientScriptManager ignores the second registration for the same type and key.
        Dim key As New Random
        ' pName and pTitle go into single-quoted JavaScript strings exactly as given. pTitle
        ' becomes the window name, and the window is 900 by 750.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & key.Next(99999).ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    ''' <summary>
    ''' メッセージボックス
    ''' </summary>
    ''' <param name="pMsg1"></param>
    ''' <param name="pMsg2"></param>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled first, so the later steps don't create escapes. Line breaks and
        ' both kinds of quote are then removed, so the text cannot end the JavaScript string. For
        ' example, C:\a 'x' becomes C:\\a x. Only pMsg2 is cleaned this way.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, so only the first JMsgBox call in a response is registered.
        ' The \n inside the literal puts pMsg1 and pMsg2 on separate lines of the alert.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub

End Class
