' Edits one row of HENY0913, selected by gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, using the numeric
' text boxes and the ten 入力 check boxes on this page. Sql_Update_Set_01 turns the controls into
' one UPDATE statement, guarded by two gupdchk stamps. 登録ボタン_Click first runs Gamen_Check. Inside
' one ODBC transaction it then calls Data_Update, ClsKousin.H0803更 and Data_Set before committing,
' and reports the outcome through JMsgBox. A successful save clears 戻るボタン.OnClientClick, and
' 戻るボタン_Click reads that empty value to choose between the ClsHan path and deleting the row.
Imports System.Data.Odbc
Imports System.Web
Imports System.Web.UI

Partial Public Class H0803画
    Inherits System.Web.UI.Page

#Region " SQLコマンド文字列変数 "

    ''' <summary>
    ''' Returns the full UPDATE text. The function name doubles as the accumulator, so each +=
    ''' appends to the value that is returned. Every text box goes through Decimal.Parse, so an
    ''' empty or non-numeric box throws FormatException out of this function before any SQL exists.
    ''' For example, " 1,234 " parses under a culture whose group separator is a comma and is
    ''' written back as 1234. "12.50" keeps its scale and is written as 12.50.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String

        Sql_Update_Set_01 = "UPDATE HENY0913 SET "
        ' Every later column starts with a leading comma and this one has none, so H0001 must stay
        ' first if lines are reordered or removed.
        Sql_Update_Set_01 += " H0001 =  " & Decimal.Parse(H0001.Text).ToString()
        Sql_Update_Set_01 += ",H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        Sql_Update_Set_01 += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        Sql_Update_Set_01 += ",H0013 =  " & Decimal.Parse(H0013.Text).ToString()
        Sql_Update_Set_01 += ",H0014 =  " & Decimal.Parse(H0014.Text).ToString()
        Sql_Update_Set_01 += ",H0015 =  " & Decimal.Parse(H0015.Text).ToString()
        Sql_Update_Set_01 += ",H0016 =  " & Decimal.Parse(H0016.Text).ToString()
        Sql_Update_Set_01 += ",H0017 =  " & Decimal.Parse(H0017.Text).ToString()
        Sql_Update_Set_01 += ",H0018 =  " & Decimal.Parse(H0018.Text).ToString()
        Sql_Update_Set_01 += ",H0021 =  " & Decimal.Parse(H0021.Text).ToString()
        Sql_Update_Set_01 += ",H0022 =  " & Decimal.Parse(H0022.Text).ToString()
        Sql_Update_Set_01 += ",H0023 =  " & Decimal.Parse(H0023.Text).ToString()
        Sql_Update_Set_01 += ",H0024 =  " & Decimal.Parse(H0024.Text).ToString()
        Sql_Update_Set_01 += ",H0025 =  " & Decimal.Parse(H0025.Text).ToString()
        Sql_Update_Set_01 += ",H0026 =  " & Decimal.Parse(H0026.Text).ToString()
        Sql_Update_Set_01 += ",H0027 =  " & Decimal.Parse(H0027.Text).ToString()
        Sql_Update_Set_01 += ",H0028 =  " & Decimal.Parse(H0028.Text).ToString()
        Sql_Update_Set_01 += ",H0031 =  " & Decimal.Parse(H0031.Text).ToString()
        Sql_Update_Set_01 += ",H0032 =  " & Decimal.Parse(H0032.Text).ToString()
        Sql_Update_Set_01 += ",H0033 =  " & Decimal.Parse(H0033.Text).ToString()
        Sql_Update_Set_01 += ",H0034 =  " & Decimal.Parse(H0034.Text).ToString()
        Sql_Update_Set_01 += ",H0035 =  " & Decimal.Parse(H0035.Text).ToString()
        Sql_Update_Set_01 += ",H0036 =  " & Decimal.Parse(H0036.Text).ToString()
        Sql_Update_Set_01 += ",H0037 =  " & Decimal.Parse(H0037.Text).ToString()
        Sql_Update_Set_01 += ",H0038 =  " & Decimal.Parse(H0038.Text).ToString()
        Sql_Update_Set_01 += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        Sql_Update_Set_01 += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString()
        Sql_Update_Set_01 += ",H0043 =  " & Decimal.Parse(H0043.Text).ToString()
        Sql_Update_Set_01 += ",H0044 =  " & Decimal.Parse(H0044.Text).ToString()
        Sql_Update_Set_01 += ",H0045 =  " & Decimal.Parse(H0045.Text).ToString()
        Sql_Update_Set_01 += ",H0046 =  " & Decimal.Parse(H0046.Text).ToString()
        Sql_Update_Set_01 += ",H0047 =  " & Decimal.Parse(H0047.Text).ToString()
        Sql_Update_Set_01 += ",H0048 =  " & Decimal.Parse(H0048.Text).ToString()
        Sql_Update_Set_01 += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        Sql_Update_Set_01 += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        Sql_Update_Set_01 += ",H0053 =  " & Decimal.Parse(H0053.Text).ToString()
        Sql_Update_Set_01 += ",H0054 =  " & Decimal.Parse(H0054.Text).ToString()
        Sql_Update_Set_01 += ",H0055 =  " & Decimal.Parse(H0055.Text).ToString()
        Sql_Update_Set_01 += ",H0056 =  " & Decimal.Parse(H0056.Text).ToString()
        Sql_Update_Set_01 += ",H0057 =  " & Decimal.Parse(H0057.Text).ToString()
        Sql_Update_Set_01 += ",H0058 =  " & Decimal.Parse(H0058.Text).ToString()
        Sql_Update_Set_01 += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        Sql_Update_Set_01 += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        Sql_Update_Set_01 += ",H0063 =  " & Decimal.Parse(H0063.Text).ToString()
        Sql_Update_Set_01 += ",H0071 =  " & Decimal.Parse(H0071.Text).ToString()
        Sql_Update_Set_01 += ",H0072 =  " & Decimal.Parse(H0072.Text).ToString()
        Sql_Update_Set_01 += ",H0073 =  " & Decimal.Parse(H0073.Text).ToString()
        Sql_Update_Set_01 += ",H0074 =  " & Decimal.Parse(H0074.Text).ToString()
        Sql_Update_Set_01 += ",H0075 =  " & Decimal.Parse(H0075.Text).ToString()
        Sql_Update_Set_01 += ",H0077 =  " & Decimal.Parse(H0077.Text).ToString()
        Sql_Update_Set_01 += ",H0078 =  " & Decimal.Parse(H0078.Text).ToString()
        Sql_Update_Set_01 += ",H0081 =  " & Decimal.Parse(H0081.Text).ToString()
        Sql_Update_Set_01 += ",H0082 =  " & Decimal.Parse(H0082.Text).ToString()
        Sql_Update_Set_01 += ",H0083 =  " & Decimal.Parse(H0083.Text).ToString()
        Sql_Update_Set_01 += ",H0084 =  " & Decimal.Parse(H0084.Text).ToString()
        Sql_Update_Set_01 += ",H0085 =  " & Decimal.Parse(H0085.Text).ToString()
        Sql_Update_Set_01 += ",H0087 =  " & Decimal.Parse(H0087.Text).ToString()
        Sql_Update_Set_01 += ",H0088 =  " & Decimal.Parse(H0088.Text).ToString()
        Sql_Update_Set_01 += ",H0091 =  " & Decimal.Parse(H0091.Text).ToString()
        Sql_Update_Set_01 += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString()
        Sql_Update_Set_01 += ",H0093 =  " & Decimal.Parse(H0093.Text).ToString()
        Sql_Update_Set_01 += ",H0094 =  " & Decimal.Parse(H0094.Text).ToString()
        Sql_Update_Set_01 += ",H0095 =  " & Decimal.Parse(H0095.Text).ToString()
        Sql_Update_Set_01 += ",H0097 =  " & Decimal.Parse(H0097.Text).ToString()
        Sql_Update_Set_01 += ",H0098 =  " & Decimal.Parse(H0098.Text).ToString()
        Sql_Update_Set_01 += ",H0101 =  " & Decimal.Parse(H0101.Text).ToString()
        Sql_Update_Set_01 += ",H0102 =  " & Decimal.Parse(H0102.Text).ToString()
        Sql_Update_Set_01 += ",H0103 =  " & Decimal.Parse(H0103.Text).ToString()
        Sql_Update_Set_01 += ",H0104 =  " & Decimal.Parse(H0104.Text).ToString()
        Sql_Update_Set_01 += ",H0105 =  " & Decimal.Parse(H0105.Text).ToString()
        Sql_Update_Set_01 += ",H0107 =  " & Decimal.Parse(H0107.Text).ToString()
        Sql_Update_Set_01 += ",H0108 =  " & Decimal.Parse(H0108.Text).ToString()
        Sql_Update_Set_01 += ",H0111 =  " & Decimal.Parse(H0111.Text).ToString()
        Sql_Update_Set_01 += ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()
        Sql_Update_Set_01 += ",H0113 =  " & Decimal.Parse(H0113.Text).ToString()
        Sql_Update_Set_01 += ",H0114 =  " & Decimal.Parse(H0114.Text).ToString()
        Sql_Update_Set_01 += ",H0115 =  " & Decimal.Parse(H0115.Text).ToString()
        Sql_Update_Set_01 += ",H0117 =  " & Decimal.Parse(H0117.Text).ToString()
        Sql_Update_Set_01 += ",H0118 =  " & Decimal.Parse(H0118.Text).ToString()
        Sql_Update_Set_01 += ",H0121 =  " & Decimal.Parse(H0121.Text).ToString()
        Sql_Update_Set_01 += ",H0122 =  " & Decimal.Parse(H0122.Text).ToString()
        Sql_Update_Set_01 += ",H0123 =  " & Decimal.Parse(H0123.Text).ToString()
        Sql_Update_Set_01 += ",H0131 =  " & Decimal.Parse(H0131.Text).ToString()
        Sql_Update_Set_01 += ",H0132 =  " & Decimal.Parse(H0132.Text).ToString()
        Sql_Update_Set_01 += ",H0133 =  " & Decimal.Parse(H0133.Text).ToString()
        Sql_Update_Set_01 += ",H0134 =  " & Decimal.Parse(H0134.Text).ToString()
        Sql_Update_Set_01 += ",H0135 =  " & Decimal.Parse(H0135.Text).ToString()
        Sql_Update_Set_01 += ",H0136 =  " & Decimal.Parse(H0136.Text).ToString()
        Sql_Update_Set_01 += ",H0137 =  " & Decimal.Parse(H0137.Text).ToString()
        Sql_Update_Set_01 += ",H0138 =  " & Decimal.Parse(H0138.Text).ToString()
        Sql_Update_Set_01 += ",H0141 =  " & Decimal.Parse(H0141.Text).ToString()
        Sql_Update_Set_01 += ",H0142 =  " & Decimal.Parse(H0142.Text).ToString()
        Sql_Update_Set_01 += ",H0143 =  " & Decimal.Parse(H0143.Text).ToString()
        Sql_Update_Set_01 += ",H0144 =  " & Decimal.Parse(H0144.Text).ToString()
        Sql_Update_Set_01 += ",H0145 =  " & Decimal.Parse(H0145.Text).ToString()
        Sql_Update_Set_01 += ",H0146 =  " & Decimal.Parse(H0146.Text).ToString()
        Sql_Update_Set_01 += ",H0147 =  " & Decimal.Parse(H0147.Text).ToString()
        Sql_Update_Set_01 += ",H0148 =  " & Decimal.Parse(H0148.Text).ToString()
        Sql_Update_Set_01 += ",H0151 =  " & Decimal.Parse(H0151.Text).ToString()
        Sql_Update_Set_01 += ",H0152 =  " & Decimal.Parse(H0152.Text).ToString()
        Sql_Update_Set_01 += ",H0161 =  " & Decimal.Parse(H0161.Text).ToString()
        Sql_Update_Set_01 += ",H0162 =  " & Decimal.Parse(H0162.Text).ToString()
        Sql_Update_Set_01 += ",H0163 =  " & Decimal.Parse(H0163.Text).ToString()
        Sql_Update_Set_01 += ",H0164 =  " & Decimal.Parse(H0164.Text).ToString()
        Sql_Update_Set_01 += ",H0165 =  " & Decimal.Parse(H0165.Text).ToString()
        Sql_Update_Set_01 += ",H0166 =  " & Decimal.Parse(H0166.Text).ToString()
        Sql_Update_Set_01 += ",H0167 =  " & Decimal.Parse(H0167.Text).ToString()
        Sql_Update_Set_01 += ",H0168 =  " & Decimal.Parse(H0168.Text).ToString()
        Sql_Update_Set_01 += ",H0171 =  " & Decimal.Parse(H0171.Text).ToString()
        Sql_Update_Set_01 += ",H0172 =  " & Decimal.Parse(H0172.Text).ToString()
        Sql_Update_Set_01 += ",H0173 =  " & Decimal.Parse(H0173.Text).ToString()
        Sql_Update_Set_01 += ",H0174 =  " & Decimal.Parse(H0174.Text).ToString()
        Sql_Update_Set_01 += ",H0175 =  " & Decimal.Parse(H0175.Text).ToString()
        Sql_Update_Set_01 += ",H0176 =  " & Decimal.Parse(H0176.Text).ToString()
        Sql_Update_Set_01 += ",H0177 =  " & Decimal.Parse(H0177.Text).ToString()
        Sql_Update_Set_01 += ",H0178 =  " & Decimal.Parse(H0178.Text).ToString()
        Sql_Update_Set_01 += ",H0181 =  " & Decimal.Parse(H0181.Text).ToString()
        Sql_Update_Set_01 += ",H0182 =  " & Decimal.Parse(H0182.Text).ToString()
        Sql_Update_Set_01 += ",H0191 =  " & Decimal.Parse(H0191.Text).ToString()
        Sql_Update_Set_01 += ",H0192 =  " & Decimal.Parse(H0192.Text).ToString()
        Sql_Update_Set_01 += ",H0193 =  " & Decimal.Parse(H0193.Text).ToString()
        ' Each check box is stored as the integer 1 when checked and 0 otherwise. 入力フラグ01 to 10
        ' follow 入力01 to 入力10 in order; these are the same boxes that 入力_CheckedChanged uses to
        ' lock or unlock H0017/H0018, H0037/H0038 and the other pairs.
        Sql_Update_Set_01 += ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        Sql_Update_Set_01 += ",入力フラグ10 = " & If(入力10.Checked, 1, 0)
        ' The new stamp gupdchk(0) is written into UPDCHK, while the WHERE clause below matches
        ' the stored value against gupdchk(1). The row only changes if it still carries the
        ' expected stamp, and afterwards it carries the new one.
        Sql_Update_Set_01 += ",UPDCHK = '" & gupdchk(0) & "'"

        ' NENDO is compared as a quoted string made from gﾈﾝﾄﾞ's default string conversion,
        ' whereas TCD and HCD are compared as bare numbers.
        Sql_Update_Set_01 += "  where NENDO =  '" & gﾈﾝﾄﾞ & "'"
        Sql_Update_Set_01 += "  and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString()
        Sql_Update_Set_01 += "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString()
        ' HCD is already fixed by the equality above, so this range only lets the update match
        ' when gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ lies between 1 and 887. The literal 001 is read as the number 1, and
        ' outside that range no row matches.
        Sql_Update_Set_01 += " and  HCD between 001 and 887"
        ' If UPDCHK no longer equals gupdchk(1), the statement matches zero rows rather than
        ' raising an error.
        Sql_Update_Set_01 += " AND UPDCHK = '" & gupdchk(1) & "';"

    End Function

#End Region

    ''' <summary>
    ''' Only forwards to Data_Check; no database connection is opened here.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' Nothing runs unless Gamen_Check returns True. The update, the ClsKousin step and Data_Set
    ''' then share one connection and one transaction, which is either committed or rolled back as a
    ''' whole.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim odbc As New OdbcDbIf
        ' A copy of the three gupdchk entries, taken before the transaction, so the Catch block
        ' can put the stamps back.
        Dim wUpdChk() As String = {String.Empty, String.Empty, String.Empty}
        ' The running method's name, 登録ボタン_Click, is used both in the error log entry and as the
        ' alert title.
        Dim wProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        If Gamen_Check() = True Then
            wUpdChk(0) = gupdchk(0)
            wUpdChk(1) = gupdchk(1)
            wUpdChk(2) = gupdchk(2)
            Try
                ' The connection is opened inside the Try, so the Finally block disconnects it on
                ' both success and failure.
                odbc.Connect("kokuho")
                odbc.BeginTransaction()

                Data_Update(odbc)

                ' ClsKousin is given the same odbc object, so its work runs inside the transaction
                ' begun above. The three key values are handed over so it works on the same row
                ' keys as the update.
                Dim cls As New ClsKousin(odbc)
                cls.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
                cls.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
                cls.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ

                cls.H0803更(0)

                Data_Set(odbc)

                ' After the commit, OnClientClick on 戻るボタン is emptied. 戻るボタン_Click checks for this
                ' empty value and then takes the ClsHan branch instead of deleting the HENY0913
                ' row.
                odbc.CommitTransaction()
                戻るボタン.OnClientClick = ""

                ' Each path through this handler calls JMsgBox exactly once, which matters because
                ' JMsgBox registers its script under a fixed key.
                JMsgBox("データ登録", "入力したデータを登録しました。")

                戻るボタン.Focus()


            Catch ex As Exception

                ' Whatever the calls inside the Try left in gupdchk is overwritten. Entry 0 is
                ' cleared, and entries 1 and 2 return to the values copied before the transaction.
                ' Entry 1 is the stamp Sql_Update_Set_01 compares in its WHERE clause.
                gupdchk(0) = String.Empty
                gupdchk(1) = wUpdChk(1)
                gupdchk(2) = wUpdChk(2)
                ' The restored array is also stored back in Session("UpdChk").
                Session("UpdChk") = gupdchk

                ' Undoes the work begun after BeginTransaction on this connection.
                odbc.RollbackTransaction()

                Dim ipadr As String = HttpContext.Current.Request.UserHostAddress
                Dim browser As String = Request.Browser.Browser + Request.Browser.Version

                ' The log line records client address, browser name plus version, guserid, the
                ' page name, this method, and the exception's source and message.
                cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipadr, browser, guserid, "H0803画", wProc, ex.Source, ex.Message))

                ' The exception message becomes the alert body. JMsgBox strips quotes and line
                ' breaks from it so it fits inside a JavaScript string.
                JMsgBox(wProc, ex.Message)
                ' Exit Sub still runs the Finally block, so the connection is disconnected before
                ' leaving.
                Exit Sub
            Finally

                odbc.Disconnect()

            End Try

        End If

    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' gﾈﾝﾄﾞ is formatted with "yyyy", so the file opened is PDF/H080300_ followed by the
        ' four-digit year and .pdf, in a browser window named 計算式表示.
        Window_Open("PDF/H080300_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub


    ''' <summary>
    ''' Leaves the page for gmenu, or for HMENU1.aspx when gmenu is empty. When pm.gLock is 1 it
    ''' leaves at once. Otherwise it first either calls ClsHan.HS画 or deletes the HENY0913 row, and
    ''' writes a Log_Put entry for whichever case ran.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        If pm.gLock = 1 Then
            If gmenu = "" Then
                ' Response.Redirect with one argument ends the response, so nothing after these
                ' redirects runs when pm.gLock is 1.
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' 登録ボタン_Click empties OnClientClick after a commit, and the property is kept in view
        ' state, so a save from an earlier postback is still seen here. Any non-empty value leads
        ' to the delete branch.
        If 戻るボタン.OnClientClick = "" Then

            Dim han As New ClsHan
            ' The last argument, 887, is the same upper HCD bound that Sql_Update_Set_01 limits
            ' its update to.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－３", "")

        Else

            Dim odbc As New OdbcDbIf

            'DBからデータ削除
            Dim wSql As String = "Delete From HENY0913 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The row is only deleted when FLG40 read from 変更有無表 for the same NENDO, TCD and HCD
            ' equals 0.
            Dim UpFlg = cm.Refer2("変更有無表", "FLG40", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If UpFlg = 0 Then
                ' There is no Catch here. A failed delete still disconnects and disposes odbc, but
                ' the exception then propagates, so the cancel log entry and the redirect below
                ' are not reached.
                Try
                    odbc.Connect("kokuho")
                    odbc.ExecuteSql5(wSql, -1)
                Finally
                    odbc.Disconnect()
                    odbc.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－３（キャンセル）", "")

        End If

        ' Reached after either branch whenever pm.gLock is not 1.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If


    End Sub

    ''' <summary>
    ''' One handler serves all ten 入力 check boxes. sender.id is read late-bound, so the Case strings
    ''' must match the control IDs exactly.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力02.CheckedChanged,
                                                                            入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged,
                                                                            入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged,
                                                                            入力09.CheckedChanged, 入力10.CheckedChanged
        ' Each case maps one check box to two text boxes: 入力01 to H0017/H0018, 入力02 to
        ' H0037/H0038, and so on up to 入力10 to H0177/H0178. Checked makes both boxes editable with
        ' a white background; unchecked makes them read-only with background #FFFFC0. Focus goes
        ' to the first box of the pair either way.
        Select Case sender.id
            Case "入力01"
                ' A read-only TextBox ignores values posted from the browser. While unchecked,
                ' these boxes therefore keep their server-side Text, which is what
                ' Sql_Update_Set_01 later writes.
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
    ''' Opens pName in a new browser window named pTitle, 900 by 750 pixels at the top left, through
    ''' a startup script that runs when the page loads.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        ' Random().Next(99999) gives 0 to 99998, and the "00000" format yields keys such as
        ' Key00042. A second call in the same response is then usually registered under a
        ' different key rather than ignored as a duplicate.
        Dim num As Integer = New Random().Next(99999)

        ' pName and pTitle are placed inside single-quoted JavaScript strings, so neither may
        ' contain a single quote.
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & num.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows a browser alert with pMsg1 on the first line and pMsg2 on the second. pMsg1 is
    ''' inserted unchanged, so it must not contain a single quote or a line break.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' 改行コードを取り除く
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' Before this line, pMsg2 has its backslashes doubled and its quotes dropped along with
        ' the line breaks. For example, It's C:\x becomes Its C:\\x, which JavaScript reads back
        ' as a single backslash. The "\n" here is a literal backslash-n in VB, and JavaScript
        ' turns it into the line break between the two messages. The key Mess1 is fixed, so only
        ' the first JMsgBox in a response is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub

End Class
