' Handles the back button on an input screen and provides two helpers that queue client-side
' script. When pm.gLock is 1, the click goes straight to gmenu, or to HMENU1.aspx when gmenu is
' empty. Otherwise, an empty OnClientClick on the button means a normal return: ClsHan.HS画
' refreshes the list with the bounds 300 and 887, and a log entry is written. A non-empty
' OnClientClick means cancel: when FLG23 is 0, the rows for the year, prefecture and insurer are
' deleted from HENY08031 and HENY08032, a cancel entry is logged, and the same redirect follows.
Partial Public Class H0703画
    Inherits System.Web.UI.Page

    Dim guserid As String                                               ' ユーザーID
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                                         ' 都道府県番号
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                                           ' 保険者番号
    Dim gﾈﾝﾄﾞ As Date
    Dim gmenu As String                                                 ' パラメタ値格納

    Protected WithEvents NENDO As System.Web.UI.WebControls.Label

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        ' Response.Redirect ends the response by raising ThreadAbortException, so nothing below
        ' runs for a locked session.
        If pm.gLock = 1 Then
            '書込禁止時はメニューへ
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        '戻るボタンOnClientClickプロパティクリア確認
        If 戻るボタン.OnClientClick = "" Then
            '一覧更新
            Dim han As New ClsHan
            Call han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887) '書込日付更新 保険者１～300,887

            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－３・４", "")
        Else
            '削除実行
            Dim myDB As New OdbcDbIf
            ' Both deletes go into one string separated by semicolons and are sent to the database
            ' in a single ExecuteSql5 call.
            Dim Sql As String = "Delete From HENY08031 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            Sql &= "Delete From HENY08032 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            '変更申請チェック
            Dim FLG23 As Decimal = cm.Refer2("変更有無表", "FLG23", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If FLG23 = 0 Then
                Try
                    myDB.Connect("kokuho")
                    myDB.ExecuteSql5(Sql, -1)
                Finally
                    myDB.Disconnect()
                    myDB.Dispose()
                End Try
            End If

            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式７－３・４（キャンセル）", "")
        End If

        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
        Return
    End Sub

    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim rand_obj As System.Random = New System.Random()
        ' A random key lets more than one window script be registered in the same response;
        ' Next(99999) gives 0 to 99998, so 42 becomes the key Key00042.
        Dim rand_no As Integer = rand_obj.Next(99999)
        ClientScript.RegisterStartupScript(Page.[GetType](), "Key" + rand_no.ToString("00000"), "<script type='text/javascript'>window.open('" + pName + "','" + pTitle + "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\")
        pMsg2 = pMsg2.Replace(vbCr, "")
        pMsg2 = pMsg2.Replace(vbLf, "")
        pMsg2 = pMsg2.Replace("'", "")
        pMsg2 = pMsg2.Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Page.[GetType](), "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub
End Class
