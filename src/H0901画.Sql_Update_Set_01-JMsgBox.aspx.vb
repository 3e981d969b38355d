' Drives an ASP.NET page that edits HENY1011 data for the key held in gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ and
' gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, page fields that the methods here read but never assign. Sql_Update_Set_01 turns
' the numeric text boxes and the ten 入力 check boxes into one UPDATE statement guarded by the
' UPDCHK token pair in gupdchk. 登録ボタン_Click runs its save steps inside a single ODBC transaction
' and clears 戻るボタン.OnClientClick after a commit. 戻るボタン_Click reads that property to choose between
' a plain return and a cancel that may delete HENY1011 rows. 入力_CheckedChanged locks or unlocks a
' pair of text boxes for each check box, and Window_Open and JMsgBox emit client script for pop-up
' windows and alerts.
Imports System.Data.Odbc
Partial Public Class H0901画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds the complete UPDATE text by appending to the function's own name, which serves as the
    ''' return variable. Every value is written into the SQL as a literal rather than as a
    ''' parameter, so the column order here has no effect on the result.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Sql_Update_Set_01 = "UPDATE HENY1011 SET "
        ' Decimal.Parse throws on empty or non-numeric text, so every listed box must hold a
        ' number before this runs. Parsing also normalizes the text: "1,234" parses to 1234 and is
        ' written as " H0001 =  1234", while "12.50" keeps its scale and is written as 12.50.
        Sql_Update_Set_01 &= " H0001 =  " & Decimal.Parse(H0001.Text).ToString
        Sql_Update_Set_01 &= ",H0011 =  " & Decimal.Parse(H0011.Text).ToString
        Sql_Update_Set_01 &= ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        Sql_Update_Set_01 &= ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        Sql_Update_Set_01 &= ",H0019 =  " & Decimal.Parse(H0019.Text).ToString
        Sql_Update_Set_01 &= ",H0014 =  " & Decimal.Parse(H0014.Text).ToString
        Sql_Update_Set_01 &= ",H0015 =  " & Decimal.Parse(H0015.Text).ToString
        Sql_Update_Set_01 &= ",H0016 =  " & Decimal.Parse(H0016.Text).ToString
        Sql_Update_Set_01 &= ",H0017 =  " & Decimal.Parse(H0017.Text).ToString
        Sql_Update_Set_01 &= ",H0018 =  " & Decimal.Parse(H0018.Text).ToString
        Sql_Update_Set_01 &= ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        Sql_Update_Set_01 &= ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        Sql_Update_Set_01 &= ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        Sql_Update_Set_01 &= ",H0029 =  " & Decimal.Parse(H0029.Text).ToString
        Sql_Update_Set_01 &= ",H0024 =  " & Decimal.Parse(H0024.Text).ToString
        Sql_Update_Set_01 &= ",H0025 =  " & Decimal.Parse(H0025.Text).ToString
        Sql_Update_Set_01 &= ",H0026 =  " & Decimal.Parse(H0026.Text).ToString
        Sql_Update_Set_01 &= ",H0027 =  " & Decimal.Parse(H0027.Text).ToString
        Sql_Update_Set_01 &= ",H0028 =  " & Decimal.Parse(H0028.Text).ToString
        Sql_Update_Set_01 &= ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        Sql_Update_Set_01 &= ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        Sql_Update_Set_01 &= ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        Sql_Update_Set_01 &= ",H0039 =  " & Decimal.Parse(H0039.Text).ToString
        Sql_Update_Set_01 &= ",H0034 =  " & Decimal.Parse(H0034.Text).ToString
        Sql_Update_Set_01 &= ",H0035 =  " & Decimal.Parse(H0035.Text).ToString
        Sql_Update_Set_01 &= ",H0036 =  " & Decimal.Parse(H0036.Text).ToString
        Sql_Update_Set_01 &= ",H0037 =  " & Decimal.Parse(H0037.Text).ToString
        Sql_Update_Set_01 &= ",H0038 =  " & Decimal.Parse(H0038.Text).ToString
        Sql_Update_Set_01 &= ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        Sql_Update_Set_01 &= ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        Sql_Update_Set_01 &= ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        Sql_Update_Set_01 &= ",H0049 =  " & Decimal.Parse(H0049.Text).ToString
        Sql_Update_Set_01 &= ",H0044 =  " & Decimal.Parse(H0044.Text).ToString
        Sql_Update_Set_01 &= ",H0045 =  " & Decimal.Parse(H0045.Text).ToString
        Sql_Update_Set_01 &= ",H0046 =  " & Decimal.Parse(H0046.Text).ToString
        Sql_Update_Set_01 &= ",H0047 =  " & Decimal.Parse(H0047.Text).ToString
        Sql_Update_Set_01 &= ",H0048 =  " & Decimal.Parse(H0048.Text).ToString
        Sql_Update_Set_01 &= ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        Sql_Update_Set_01 &= ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        Sql_Update_Set_01 &= ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        Sql_Update_Set_01 &= ",H0059 =  " & Decimal.Parse(H0059.Text).ToString
        Sql_Update_Set_01 &= ",H0054 =  " & Decimal.Parse(H0054.Text).ToString
        Sql_Update_Set_01 &= ",H0055 =  " & Decimal.Parse(H0055.Text).ToString
        Sql_Update_Set_01 &= ",H0056 =  " & Decimal.Parse(H0056.Text).ToString
        Sql_Update_Set_01 &= ",H0057 =  " & Decimal.Parse(H0057.Text).ToString
        Sql_Update_Set_01 &= ",H0058 =  " & Decimal.Parse(H0058.Text).ToString
        Sql_Update_Set_01 &= ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        Sql_Update_Set_01 &= ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        Sql_Update_Set_01 &= ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        Sql_Update_Set_01 &= ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        Sql_Update_Set_01 &= ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        Sql_Update_Set_01 &= ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        Sql_Update_Set_01 &= ",H0075 =  " & Decimal.Parse(H0075.Text).ToString
        Sql_Update_Set_01 &= ",H0077 =  " & Decimal.Parse(H0077.Text).ToString
        Sql_Update_Set_01 &= ",H0078 =  " & Decimal.Parse(H0078.Text).ToString
        Sql_Update_Set_01 &= ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        Sql_Update_Set_01 &= ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        Sql_Update_Set_01 &= ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        Sql_Update_Set_01 &= ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        Sql_Update_Set_01 &= ",H0085 =  " & Decimal.Parse(H0085.Text).ToString
        Sql_Update_Set_01 &= ",H0087 =  " & Decimal.Parse(H0087.Text).ToString
        Sql_Update_Set_01 &= ",H0088 =  " & Decimal.Parse(H0088.Text).ToString
        Sql_Update_Set_01 &= ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        Sql_Update_Set_01 &= ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        Sql_Update_Set_01 &= ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        Sql_Update_Set_01 &= ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        Sql_Update_Set_01 &= ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        Sql_Update_Set_01 &= ",H0097 =  " & Decimal.Parse(H0097.Text).ToString
        Sql_Update_Set_01 &= ",H0098 =  " & Decimal.Parse(H0098.Text).ToString
        Sql_Update_Set_01 &= ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        Sql_Update_Set_01 &= ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        Sql_Update_Set_01 &= ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        Sql_Update_Set_01 &= ",H0104 =  " & Decimal.Parse(H0104.Text).ToString
        Sql_Update_Set_01 &= ",H0105 =  " & Decimal.Parse(H0105.Text).ToString
        Sql_Update_Set_01 &= ",H0107 =  " & Decimal.Parse(H0107.Text).ToString
        Sql_Update_Set_01 &= ",H0108 =  " & Decimal.Parse(H0108.Text).ToString
        Sql_Update_Set_01 &= ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        Sql_Update_Set_01 &= ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        Sql_Update_Set_01 &= ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        Sql_Update_Set_01 &= ",H0114 =  " & Decimal.Parse(H0114.Text).ToString
        Sql_Update_Set_01 &= ",H0115 =  " & Decimal.Parse(H0115.Text).ToString
        Sql_Update_Set_01 &= ",H0117 =  " & Decimal.Parse(H0117.Text).ToString
        Sql_Update_Set_01 &= ",H0118 =  " & Decimal.Parse(H0118.Text).ToString
        Sql_Update_Set_01 &= ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        Sql_Update_Set_01 &= ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        Sql_Update_Set_01 &= ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        Sql_Update_Set_01 &= ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        Sql_Update_Set_01 &= ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        Sql_Update_Set_01 &= ",H0139 =  " & Decimal.Parse(H0139.Text).ToString
        Sql_Update_Set_01 &= ",H0134 =  " & Decimal.Parse(H0134.Text).ToString
        Sql_Update_Set_01 &= ",H0135 =  " & Decimal.Parse(H0135.Text).ToString
        Sql_Update_Set_01 &= ",H0136 =  " & Decimal.Parse(H0136.Text).ToString
        Sql_Update_Set_01 &= ",H0137 =  " & Decimal.Parse(H0137.Text).ToString
        Sql_Update_Set_01 &= ",H0138 =  " & Decimal.Parse(H0138.Text).ToString
        Sql_Update_Set_01 &= ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        Sql_Update_Set_01 &= ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        Sql_Update_Set_01 &= ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        Sql_Update_Set_01 &= ",H0149 =  " & Decimal.Parse(H0149.Text).ToString
        Sql_Update_Set_01 &= ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        Sql_Update_Set_01 &= ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        Sql_Update_Set_01 &= ",H0146 =  " & Decimal.Parse(H0146.Text).ToString
        Sql_Update_Set_01 &= ",H0147 =  " & Decimal.Parse(H0147.Text).ToString
        Sql_Update_Set_01 &= ",H0148 =  " & Decimal.Parse(H0148.Text).ToString
        Sql_Update_Set_01 &= ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        Sql_Update_Set_01 &= ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        Sql_Update_Set_01 &= ",H0161 =  " & Decimal.Parse(H0161.Text).ToString
        Sql_Update_Set_01 &= ",H0162 =  " & Decimal.Parse(H0162.Text).ToString
        Sql_Update_Set_01 &= ",H0163 =  " & Decimal.Parse(H0163.Text).ToString
        Sql_Update_Set_01 &= ",H0164 =  " & Decimal.Parse(H0164.Text).ToString
        Sql_Update_Set_01 &= ",H0165 =  " & Decimal.Parse(H0165.Text).ToString
        Sql_Update_Set_01 &= ",H0166 =  " & Decimal.Parse(H0166.Text).ToString
        Sql_Update_Set_01 &= ",H0167 =  " & Decimal.Parse(H0167.Text).ToString
        Sql_Update_Set_01 &= ",H0168 =  " & Decimal.Parse(H0168.Text).ToString
        Sql_Update_Set_01 &= ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        Sql_Update_Set_01 &= ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        Sql_Update_Set_01 &= ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        Sql_Update_Set_01 &= ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        Sql_Update_Set_01 &= ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        Sql_Update_Set_01 &= ",H0176 =  " & Decimal.Parse(H0176.Text).ToString
        Sql_Update_Set_01 &= ",H0177 =  " & Decimal.Parse(H0177.Text).ToString
        Sql_Update_Set_01 &= ",H0178 =  " & Decimal.Parse(H0178.Text).ToString
        Sql_Update_Set_01 &= ",H0181 =  " & Decimal.Parse(H0181.Text).ToString
        Sql_Update_Set_01 &= ",H0182 =  " & Decimal.Parse(H0182.Text).ToString
        Sql_Update_Set_01 &= ",H0191 =  " & Decimal.Parse(H0191.Text).ToString
        Sql_Update_Set_01 &= ",H0192 =  " & Decimal.Parse(H0192.Text).ToString
        Sql_Update_Set_01 &= ",H0193 =  " & Decimal.Parse(H0193.Text).ToString
        ' If(...) yields the Integer 1 or 0, so each flag column receives an unquoted 1 for a
        ' ticked box and 0 for an unticked one.
        Sql_Update_Set_01 &= ",入力フラグ01 = " & If(入力01.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ02 = " & If(入力02.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ03 = " & If(入力03.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ04 = " & If(入力04.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ05 = " & If(入力05.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ06 = " & If(入力06.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ07 = " & If(入力07.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ08 = " & If(入力08.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ09 = " & If(入力09.Checked, 1, 0)
        Sql_Update_Set_01 &= ",入力フラグ10 = " & If(入力10.Checked, 1, 0)
        ' The row is stamped with the new token gupdchk(0), and the WHERE clause below matches
        ' only a row whose UPDCHK still equals gupdchk(1). If another save has already replaced
        ' the token, the statement matches zero rows and changes nothing.
        Sql_Update_Set_01 &= ",UPDCHK = '" & gupdchk(0) & "'"
        '----where 
        Sql_Update_Set_01 &= "  where NENDO =  " & "'" & gﾈﾝﾄﾞ & "' "
        ' TCD and HCD are written unquoted, while NENDO above is wrapped in single quotes.
        Sql_Update_Set_01 &= " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        Sql_Update_Set_01 &= "  and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString
        ' This range test sits alongside the exact HCD match. If gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ were 250, both
        ' conditions could not hold at once, so no row would be updated.
        Sql_Update_Set_01 &= " and  HCD between " & "300 and 887"
        Sql_Update_Set_01 &= " AND UPDCHK = '" & gupdchk(1) & "';"
    End Function

#Region "ボタンメソッド"
    ' **********************************************************************************
    '//  [名称]        チェックボタン　クリック時 イベント
    '//  [機能]        チェックボタンが押された時に実行する。
    '//  [引数]        (1)sender,e (Webフォームのボタン情報)
    '//  [戻り値]      なし
    '//  [備考]        クリック=データの確認
    ' **********************************************************************************
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        ' The handler does nothing else; it makes no database connection and performs no save.
        Call Data_Check()  'データのチェックを行うSubを呼ぶ
    End Sub

    ' **********************************************************************************
    '//  [名称]        登録ボタン　クリック時 イベント
    '//  [機能]        登録ボタンが押された時に実行する。
    '//  [引数]        (1)sender,e (Webフォームのボタン情報)
    '//  [戻り値]      なし
    '//  [備考]        クリック=データの登録
    ' **********************************************************************************
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' The object is created before the input check, but the connection opens only inside Try.
        ' Exiting on a failed check therefore leaves nothing to disconnect.
        Dim odbc As New OdbcDbIf  'データベース接続
        Dim UpdChk() As String = {String.Empty, String.Empty, String.Empty}
        ' Resolves to the name of this handler, "登録ボタン_Click". It serves both as the method name
        ' in the error log and as the alert heading.
        Dim WsProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        ' When Gamen_Check returns False, the handler ends before any connection or transaction
        ' starts.
        If Gamen_Check() = False Then Exit Sub '入力チェック
        ' Keeps a copy of the three gupdchk entries taken before the save. The Catch block uses
        ' these saved entries 1 and 2 to restore state if any step fails.
        UpdChk(0) = gupdchk(0) : UpdChk(1) = gupdchk(1) : UpdChk(2) = gupdchk(2)
        Try
            odbc.Connect("kokuho")
            ' Data_Update, cK.H0901更 and Data_Set all run between this call and CommitTransaction.
            ' If any of them throws, control goes to Catch and the whole set is rolled back
            ' together.
            odbc.BeginTransaction()
            Data_Update(odbc) '変更データ更新
            '更新前の状態
            ' ClsKousin is given the same odbc object, so its work joins the open transaction.
            Dim cK As New ClsKousin(odbc) With {.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ, .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ}
            ' Runs only after Data_Update has succeeded, and it runs on the same connection, so
            ' anything it does is committed or rolled back along with the other steps.
            cK.H0901更(0) '前更新
            'データセット
            Data_Set(odbc)
            ' Reached only if every earlier step in the Try completed without throwing.
            odbc.CommitTransaction()  'トラン･コミット
            戻るボタン.OnClientClick = ""
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus() : Exit Sub
        Catch ex As Exception
            ' Entry 0 is blanked, entries 1 and 2 are restored from the saved copy, and the result
            ' is written back to Session("UpdChk"). This happens before the rollback.
            gupdchk(0) = String.Empty : gupdchk(1) = UpdChk(1) : gupdchk(2) = UpdChk(2) : Session("UpdChk") = gupdchk
            odbc.RollbackTransaction()
            ' The client address, browser name with version, user id, page name and method name
            ' are gathered so the log entry identifies where the failure came from.
            Dim WsUserHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim WsBrowser As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, WsUserHostAddress, WsBrowser, guserid, "H0901画", WsProcName, ex.Source, ex.Message))
            ' The exception message is shown to the user as the alert text. JMsgBox removes quotes
            ' and line breaks from it first.
            JMsgBox(WsProcName, ex.Message)
        Finally
            ' Runs on the success, failure and Exit Sub paths alike.
            odbc.Disconnect()
        End Try
    End Sub


    ' **********************************************************************************
    '//  [名称]        仕様ボタン　クリック時 イベント
    '//  [機能]        仕様ボタンが押された時に実行する。
    '//  [引数]        (1)sender,e (Webフォームのボタン情報)
    '//  [戻り値]      なし
    '//  [備考]        クリック=計算式表示
    ' **********************************************************************************
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        ' The file name carries the four-digit year of gﾈﾝﾄﾞ, formatted with "yyyy", after
        ' "H090100_". This means each year opens its own PDF.
        Call Window_Open("PDF/H090100_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub


    ' **********************************************************************************
    '//  [名称]        戻るボタン　クリック時 イベント
    '//  [機能]        戻るボタンが押された時に実行する。
    '//  [引数]        (1)sender,e (Webフォームのボタン情報)
    '//  [戻り値]      なし
    ' **********************************************************************************
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        ' Response.Redirect with a single argument ends the request. When pm.gLock is 1, none of
        ' the code below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then Response.Redirect("HMENU1.aspx") Else Response.Redirect(gmenu)
        End If
        ' 登録ボタン_Click empties this property after a commit, so an empty value leads to the
        ' plain-return branch. A non-empty value leads to the cancel branch.
        If 戻るボタン.OnClientClick = "" Then
            Dim cHS As New ClsHan
            ' Passes the same key as the update, followed by 0, 0 and the HCD bounds 300 and 887
            ' that Sql_Update_Set_01 also uses.
            cHS.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－１", "")
        Else
            '更新またはキャンセル
            Dim FLG17 As Decimal
            Dim odbc As New OdbcDbIf
            Dim Sql_Delstr As String = "Delete From HENY1011 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' Reads FLG17 from 変更有無表 for the same NENDO, TCD and HCD key that Sql_Delstr uses.
            FLG17 = cm.Refer2("変更有無表", "FLG17", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            ' The HENY1011 rows are deleted only when FLG17 is 0. Any other value leaves them in
            ' place, although the cancel is still logged below.
            If FLG17 = 0 Then
                odbc.Connect("kokuho")
                Try
                    ' The delete matches on the key alone. Unlike the update, it has no HCD range
                    ' test and no UPDCHK check.
                    odbc.ExecuteSql5(Sql_Delstr, -1)
                Finally
                    ' There is no Catch here. If the delete fails, the connection is still closed
                    ' and disposed, then the exception leaves the handler, which skips the log
                    ' entry and the redirect.
                    odbc.Disconnect() : odbc.Dispose()
                End Try
            End If
            ' This log line runs whether or not the delete was executed.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式９－１（キャンセル）", "")
        End If
        If gmenu = "" Then Response.Redirect("HMENU1.aspx") Else Response.Redirect(gmenu)
    End Sub
#End Region


    ''' <summary>
    ''' Handles all ten 入力 check boxes. Each box controls one pair of text boxes: 入力01 controls
    ''' H0017 and H0018, 入力02 controls H0037 and H0038, and so on up to 入力10, which controls H0177
    ''' and H0178.
    ''' </summary>
    Private Sub 入力_CheckedChanged(sender As Object, e As EventArgs) Handles 入力01.CheckedChanged, 入力02.CheckedChanged, 入力03.CheckedChanged, 入力04.CheckedChanged, 入力05.CheckedChanged,
        入力06.CheckedChanged, 入力07.CheckedChanged, 入力08.CheckedChanged, 入力09.CheckedChanged, 入力10.CheckedChanged
        ' sender is typed Object, so .id is resolved by late binding at run time and matched
        ' against the control names in the cases below.
        Select Case sender.id
            Case "入力01"
                ' A ticked box makes both text boxes editable with a #FFFFFF background. An
                ' unticked box makes them read-only with a #FFFFC0 background. Every case below
                ' follows the same pattern.
                If 入力01.Checked = True Then
                    H0017.ReadOnly = False : H0017.Style.Add("background-color", "#FFFFFF")
                    H0018.ReadOnly = False : H0018.Style.Add("background-color", "#FFFFFF")
                Else
                    H0017.ReadOnly = True : H0017.Style.Add("background-color", "#FFFFC0")
                    H0018.ReadOnly = True : H0018.Style.Add("background-color", "#FFFFC0")
                End If
                ' Focus moves to the first box of the pair in both states, including when that box
                ' has just become read-only.
                H0017.Focus()
            ' Same as above for H0037 and H0038.
            Case "入力02"
                If 入力02.Checked = True Then
                    H0037.ReadOnly = False : H0037.Style.Add("background-color", "#FFFFFF")
                    H0038.ReadOnly = False : H0038.Style.Add("background-color", "#FFFFFF")
                Else
                    H0037.ReadOnly = True : H0037.Style.Add("background-color", "#FFFFC0")
                    H0038.ReadOnly = True : H0038.Style.Add("background-color", "#FFFFC0")
                End If
                H0037.Focus()
            ' Same as above for H0057 and H0058.
            Case "入力03"
                If 入力03.Checked = True Then
                    H0057.ReadOnly = False : H0057.Style.Add("background-color", "#FFFFFF")
                    H0058.ReadOnly = False : H0058.Style.Add("background-color", "#FFFFFF")
                Else
                    H0057.ReadOnly = True : H0057.Style.Add("background-color", "#FFFFC0")
                    H0058.ReadOnly = True : H0058.Style.Add("background-color", "#FFFFC0")
                End If
                H0057.Focus()
            ' Same as above for H0077 and H0078.
            Case "入力04"
                If 入力04.Checked = True Then
                    H0077.ReadOnly = False : H0077.Style.Add("background-color", "#FFFFFF")
                    H0078.ReadOnly = False : H0078.Style.Add("background-color", "#FFFFFF")
                Else
                    H0077.ReadOnly = True : H0077.Style.Add("background-color", "#FFFFC0")
                    H0078.ReadOnly = True : H0078.Style.Add("background-color", "#FFFFC0")
                End If
                H0077.Focus()
            ' Same as above for H0097 and H0098.
            Case "入力05"
                If 入力05.Checked = True Then
                    H0097.ReadOnly = False : H0097.Style.Add("background-color", "#FFFFFF")
                    H0098.ReadOnly = False : H0098.Style.Add("background-color", "#FFFFFF")
                Else
                    H0097.ReadOnly = True : H0097.Style.Add("background-color", "#FFFFC0")
                    H0098.ReadOnly = True : H0098.Style.Add("background-color", "#FFFFC0")
                End If
                H0097.Focus()
            ' Same as above for H0117 and H0118.
            Case "入力06"
                If 入力06.Checked = True Then
                    H0117.ReadOnly = False : H0117.Style.Add("background-color", "#FFFFFF")
                    H0118.ReadOnly = False : H0118.Style.Add("background-color", "#FFFFFF")
                Else
                    H0117.ReadOnly = True : H0117.Style.Add("background-color", "#FFFFC0")
                    H0118.ReadOnly = True : H0118.Style.Add("background-color", "#FFFFC0")
                End If
                H0117.Focus()
            ' Same as above for H0137 and H0138.
            Case "入力07"
                If 入力07.Checked = True Then
                    H0137.ReadOnly = False : H0137.Style.Add("background-color", "#FFFFFF")
                    H0138.ReadOnly = False : H0138.Style.Add("background-color", "#FFFFFF")
                Else
                    H0137.ReadOnly = True : H0137.Style.Add("background-color", "#FFFFC0")
                    H0138.ReadOnly = True : H0138.Style.Add("background-color", "#FFFFC0")
                End If
                H0137.Focus()
            ' Same as above for H0147 and H0148.
            Case "入力08"
                If 入力08.Checked = True Then
                    H0147.ReadOnly = False : H0147.Style.Add("background-color", "#FFFFFF")
                    H0148.ReadOnly = False : H0148.Style.Add("background-color", "#FFFFFF")
                Else
                    H0147.ReadOnly = True : H0147.Style.Add("background-color", "#FFFFC0")
                    H0148.ReadOnly = True : H0148.Style.Add("background-color", "#FFFFC0")
                End If
                H0147.Focus()
            ' Same as above for H0167 and H0168.
            Case "入力09"
                If 入力09.Checked = True Then
                    H0167.ReadOnly = False : H0167.Style.Add("background-color", "#FFFFFF")
                    H0168.ReadOnly = False : H0168.Style.Add("background-color", "#FFFFFF")
                Else
                    H0167.ReadOnly = True : H0167.Style.Add("background-color", "#FFFFC0")
                    H0168.ReadOnly = True : H0168.Style.Add("background-color", "#FFFFC0")
                End If
                H0167.Focus()
            ' Same as above for H0177 and H0178.
            Case "入力10"
                If 入力10.Checked = True Then
                    H0177.ReadOnly = False : H0177.Style.Add("background-color", "#FFFFFF")
                    H0178.ReadOnly = False : H0178.Style.Add("background-color", "#FFFFFF")
                Else
                    H0177.ReadOnly = True : H0177.Style.Add("background-color", "#FFFFC0")
                    H0178.ReadOnly = True : H0178.Style.Add("background-color", "#FFFFC0")
                End If
                H0177.Focus()
        End Select
    End Sub

    ' **********************************************************************************
    '//  [機能]        新しいWindowを開く
    '//  [引数]        (1)pName (ページ名)
    '//                (2)pTitle (印刷画面)
    '//  [戻り値]      なし
    '//  [機能説明]    新しいWindowを開く
    '**********************************************************************************
    Private Sub Window_Open(ByVal pName As String,
                            Optional ByVal pTitle As String = "印刷画面")
        ' Random.Next(99999) returns a value from 0 to 99998. Formatting it with "00000" turns 42
        ' into the key "Key00042".
        Dim rnd As New Random
        ' ClientScript adds a startup script only once per type and key, so a random key lets more
        ' than one window-open script be registered in the same request.
        Dim rno As Integer = rnd.Next(99999)
        ' pTitle becomes the window name passed to window.open, and the new window is opened at a
        ' size of 900 by 750.
        ClientScript.RegisterStartupScript(Me.GetType, "Key" & rno.ToString("00000"),
            "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ' **********************************************************************************
    '//  [機能]        メッセージを表示する
    '//  [引数]        (1)pMsg1 (見出し)
    '//                (2)pMsg2 (メッセージ)
    '//  [戻り値]      なし
    '**********************************************************************************
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        ' Backslashes are doubled, and CR, LF, single quotes and double quotes are removed, so
        ' that the text cannot end the JavaScript string early. For example, a\b 'c' becomes a\\b
        ' c. pMsg1 is inserted without any such changes.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ' The key "Mess1" is fixed, so only the first message registered in a request is emitted.
        ' In the alert, the literal \n places pMsg1 and pMsg2 on separate lines.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1",
            "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")
    End Sub


End Class
