' Handles a data-entry page whose figures are written to HENY092F12 for the row picked by gﾈﾝﾄﾞ,
' gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, and which then leaves for a menu page. Registration runs
' Gamen_Check and then, in one transaction, Data_Update, the two ClsKousin steps, Data_Set and the
' commit. The gupdchk array is shared state: element 2 must still match the stored UPDCHK, and
' element 0 becomes the new value. A successful registration clears the back button's
' OnClientClick, and the back handler uses that to choose between rebuilding via ClsHan and
' deleting the rows from HENY092F11 and HENY092F12.
Option Explicit On
Imports SELNETIX.clsDbUtility
Imports System.Data.OleDb
Imports System.Web.UI
Imports System.Web
Imports System.Math
Partial Public Class H081FZ画
    Inherits System.Web.UI.Page

    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    ''' <summary>
    ''' The Date is concatenated straight into the SQL NENDO literals, so their text comes from the
    ''' default Date-to-String conversion; the PDF name uses only its four-digit year.
    ''' </summary>
    Private gﾈﾝﾄﾞ As Date
    Private gmenu As String
    Private gﾈﾝｹﾞﾂ As Date
    Private gdiv As Integer
    Private gikbn1 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn2 As Integer           'ﾒﾆｭｰ表示制御
    Private gikbn3 As Integer           'ﾒﾆｭｰ表示制御
    Private gskbn1 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn2 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gskbn3 As String        'ﾒﾆｭｰ表示制御(支部名)
    Private gchkkey As String      '排他制御用キー(年度＋月＋都道府県コード＋保険者コード)
    ''' <summary>
    ''' A gLock value of 1 makes the back button redirect at once, skipping both the rebuild path
    ''' and the delete path.
    ''' </summary>
    Private pm As ClsCommon.Param_Struct

    Protected WithEvents NENDO As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents H0151 As Global.System.Web.UI.WebControls.TextBox

    '****************************************************************
    '　　　       ＳＱＬ文（UPDATE）   ＰＧＭ－ＩＤ：  　        
    '****************************************************************
    Private Function Sql_Update_Set_02() As String
        Dim sql As String = ""
        sql &= "UPDATE HENY092F12 SET "
        ' Decimal.Parse throws on empty or non-numeric text, so one bad box stops the whole
        ' statement from being built; under a culture with comma grouping, "1,200" parses to 1200
        ' and is written as 1200.
        sql &= " H0151 =  " & Decimal.Parse(H0151.Text).ToString
        sql &= ",H1501 =  " & Decimal.Parse(H1501.Text).ToString
        sql &= ",H1502 =  " & Decimal.Parse(H1502.Text).ToString
        sql &= ",H1503 =  " & Decimal.Parse(H1503.Text).ToString
        sql &= ",H1311 =  " & Decimal.Parse(H1311.Text).ToString
        sql &= ",H1504 =  " & Decimal.Parse(H1504.Text).ToString
        sql &= ",H1505 =  " & Decimal.Parse(H1505.Text).ToString
        sql &= ",H1506 =  " & Decimal.Parse(H1506.Text).ToString
        sql &= ",H1508 =  " & Decimal.Parse(H1508.Text).ToString
        sql &= ",H1509 =  " & Decimal.Parse(H1509.Text).ToString
        sql &= ",H2501 =  " & Decimal.Parse(H2501.Text).ToString
        sql &= ",H2502 =  " & Decimal.Parse(H2502.Text).ToString
        sql &= ",H2503 =  " & Decimal.Parse(H2503.Text).ToString
        sql &= ",H2311 =  " & Decimal.Parse(H2311.Text).ToString
        sql &= ",H2504 =  " & Decimal.Parse(H2504.Text).ToString
        sql &= ",H2505 =  " & Decimal.Parse(H2505.Text).ToString
        sql &= ",H2506 =  " & Decimal.Parse(H2506.Text).ToString
        sql &= ",H2508 =  " & Decimal.Parse(H2508.Text).ToString
        sql &= ",H2509 =  " & Decimal.Parse(H2509.Text).ToString
        sql &= ",H3501 =  " & Decimal.Parse(H3501.Text).ToString
        sql &= ",H3502 =  " & Decimal.Parse(H3502.Text).ToString
        sql &= ",H3503 =  " & Decimal.Parse(H3503.Text).ToString
        sql &= ",H3504 =  " & Decimal.Parse(H3504.Text).ToString
        sql &= ",H3505 =  " & Decimal.Parse(H3505.Text).ToString
        sql &= ",H3508 =  " & Decimal.Parse(H3508.Text).ToString
        sql &= ",H3509 =  " & Decimal.Parse(H3509.Text).ToString
        sql &= ",H4501 =  " & Decimal.Parse(H4501.Text).ToString
        sql &= ",H4502 =  " & Decimal.Parse(H4502.Text).ToString
        sql &= ",H4503 =  " & Decimal.Parse(H4503.Text).ToString
        sql &= ",H4504 =  " & Decimal.Parse(H4504.Text).ToString
        sql &= ",H4505 =  " & Decimal.Parse(H4505.Text).ToString
        sql &= ",H4508 =  " & Decimal.Parse(H4508.Text).ToString
        sql &= ",H4509 =  " & Decimal.Parse(H4509.Text).ToString


        ' UPDCHK is set to gupdchk(0) in the same statement, so the next save must present that
        ' value.
        sql &= ",UPDCHK = '" & gupdchk(0) & "'"
        ' The literals 001 and 299 are numeric, so the row is only touched when HCD lies between 1
        ' and 299.
        sql &= "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " _
           & "  and   TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " _
           & "  and   HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & _
          "  and   HCD between 001 and 299"
        ' If another session has changed UPDCHK since gupdchk(2) was read, no row matches and
        ' nothing is updated.
        sql &= " AND UPDCHK = '" & gupdchk(2) & "'"
        sql &= " AND DIV = 0;"
        Return sql

    End Function
    '**************************************************
    '処理名：チェックボタンクリック
    '機能　：入力データのチェックを行う
    '引数　：なし
    '戻り値：なし
    '**************************************************
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As System.EventArgs) Handles ﾁｪｯｸボタン.Click
        ' Only validates; nothing is written to the database here.
        Data_Check()
    End Sub
    '**************************************************
    '処理名：登録ボタンクリック
    '機能　：入力データを登録する
    '引数　：なし
    '戻り値：なし
    '**************************************************
    Protected Sub 登録ボタン_Click(sender As Object, e As System.EventArgs) Handles 登録ボタン.Click

        Dim db_afk As New OdbcDbIf
        ' Keeps the incoming check values so the catch block can restore elements 1 and 2 after a
        ' rollback.
        Dim UpdChkBuff() As String = {String.Empty, String.Empty, String.Empty}
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        ' Returns before any connection is opened, so a failed screen check leaves the database
        ' untouched.
        If Not Gamen_Check() Then Exit Sub

        UpdChkBuff(0) = gupdchk(0)
        UpdChkBuff(1) = gupdchk(1)
        UpdChkBuff(2) = gupdchk(2)

        Try
            db_afk.Connect("kokuho")
            db_afk.BeginTransaction()

            Data_Update(db_afk)

            Dim ck As New ClsKousin(db_afk)

            ck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            ck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            ck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            ' Both update steps run on the same connection and transaction as Data_Update, so the
            ' rollback below undoes them too.
            ck.H081FZ更1(0)
            ck.H081FZ更2(0)

            ' Runs after the updates and before the commit, inside the same transaction.
            Data_Set(db_afk)

            ' Nothing is kept until this point; any exception earlier in the block rolls back all
            ' four steps.
            db_afk.CommitTransaction()
            戻るボタン.OnClientClick = ""
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch pEx As Exception
            ' Clearing element 0 and writing the array back to the session lets a retry start from
            ' the restored check values.
            gupdchk(0) = String.Empty
            gupdchk(1) = UpdChkBuff(1)
            gupdchk(2) = UpdChkBuff(2)
            Session("UpdChk") = gupdchk
            db_afk.RollbackTransaction()

            ' The client address is what the log records as the computer name.
            Dim ComputerName As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserVer As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ComputerName, BrowserVer, guserid, "H081FZ画", MethodName, pEx.Source, pEx.Message))

            ' The failing method name becomes the alert title, and the exception text becomes the
            ' alert body.
            JMsgBox(MethodName, pEx.Message)
        Finally
            ' Runs on both success and failure, after the commit or the rollback.
            db_afk.Disconnect()
        End Try
    End Sub
    '**************************************************
    '処理名：仕様ボタンクリック
    '機能　：仕様画面を表示
    '引数　：なし
    '戻り値：なし
    '**************************************************
    Protected Sub 仕様ボタン_Click(sender As Object, e As System.EventArgs) Handles 仕様ボタン.Click
        ' The PDF path is "PDF/H080100FZ_" followed by the four-digit year of gﾈﾝﾄﾞ and ".pdf".
        Window_Open("PDF/H080100FZ_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub
    '**************************************************
    '処理名：戻るボタンクリック
    '機能　：前の画面に戻る
    '引数　：なし
    '戻り値：なし
    '**************************************************
    Protected Sub 戻るボタン_Click(sender As Object, e As System.EventArgs) Handles 戻るボタン.Click
        ' Response.Redirect(url) ends the response by default, so neither branch below runs when
        ' locked.
        If pm.gLock = 1 Then

            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick, as set after a successful registration, selects the rebuild
        ' path; otherwise the cancel path runs.
        If 戻るボタン.OnClientClick = "" Then
            '追加（更新しないでもどるとｲﾝﾃﾞｯｸｽがデリートされる）
            Dim cm As New ClsHan
            cm.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 299)
            '追加-------------------------
            Me.cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１附表続紙", "")
        Else
            Dim db_afk As New OdbcDbIf
            Dim sql_afk As String
            ' Both deletes go into one string as two semicolon-separated statements with the same
            ' year and codes.
            sql_afk = "Delete From HENY092F11 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            sql_afk = sql_afk & "Delete From HENY092F12 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' 計劃作成時、キャンセルは表示しない
            If cm.Refer2("変更有無表", "FLG63", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                ' The deletes run only when Refer2 returns 0; the cancel is logged either way.
                Try
                    db_afk.Connect("kokuho")
                    db_afk.ExecuteSql5(sql_afk, -1)
                Finally
                    ' Disconnect and Dispose run even if the delete throws, but the exception
                    ' still propagates, which skips the log and the redirect.
                    db_afk.Disconnect()
                    db_afk.Dispose()
                End Try
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式８－１附表続紙（キャンセル）", "")
        End If

        ' Reached after either path; an empty gmenu falls back to HMENU1.aspx.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub
    '**************************************************
    '処理名：ウィンドウオープン
    '機能　：ウィンドウをオープンする
    '引数　：pName     : 遷移先ファイル名
    '　　　　pTitle    : ウィンドウタイトル
    '戻り値：なし
    '**************************************************
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")

        '----------　追加　画面ｷｬｯｼｭ対策　20130731
        Dim Rnd As New Random
        Dim s As Integer
        ' The key is a random number of at most five digits, so a script can be registered under a
        ' new key; RegisterStartupScript ignores a second script with the same type and key.
        s = Rnd.Next(99999)
        '----------　追加　画面ｷｬｯｼｭ対策　20130731


        ClientScript.RegisterStartupScript(Me.GetType(), "Key" + s.ToString("00000"), _
        "<script type='text/javascript'>" _
        & "window.open('" + pName + "','" + pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" _
        & "</script>")
    End Sub
    '**************************************************
    '処理名：Ｊａｖａｓｃｒｉｐｔアラートメッセージ
    '機能　：メッセージを表示する
    '引数　：pMsg1     : タイトル
    '　　　　pMsg2     : メッセージ内容
    '戻り値：なし
    '**************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)       'Java ｸﾞﾛｰﾊﾞﾙﾒｿｯﾄﾞ
        ' Backslashes are doubled, and line breaks and both quote kinds are removed, so the text
        ' fits inside the single-quoted alert literal; for example, a'b\c becomes ab\\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCrLf, "")
        pMsg2 = pMsg2.Replace(vbCr, "")
        pMsg2 = pMsg2.Replace(vbLf, "")
        pMsg2 = pMsg2.Replace("'", "")
        pMsg2 = pMsg2.Replace("""", "")

        ' The key is fixed as "Mess1", so only the first message registered in a response is
        ' shown, and later calls in the same response are ignored.
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub

End Class
