' Shows the twelve H00xx amounts of one HENK03B row as read-only formatted numbers and saves them
' back. The row is keyed by the year, prefecture code and insurer code that Page_Load copies from
' Session("Param"). On the first request Data_Set reads the row through Sql_Select_Set, and
' Gamen_Set fills the text boxes and keeps the row's UPDCHK stamp in gupdchk and
' Session("UpdChk"). 登録ボタン_Click runs Data_Update, ClsKousin.HK34B更 and a re-read inside one
' transaction; the UPDATE only succeeds while UPDCHK still equals the stamp last read. 戻るボタン_Click
' either finishes a registered session or deletes the uncommitted row, then returns to the menu.
Imports System.Data.Odbc


Public Class HK34B画
    Inherits System.Web.UI.Page

    ' 共通クラス
    Dim cm As New ClsCommon
    Dim pm As New ClsCommon.Param_Struct

    ''' <summary>
    ''' Per-request copies of the session parameters, refilled by every Page_Load because each
    ''' request gets a new page instance.
    ''' </summary>
    Private guserid As String
    Private gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Private gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Private gﾈﾝｹﾞﾂ As Date
    Private gﾈﾝﾄﾞ As Date
    Private gdiv As Integer
    Private gmenu As String

    Private gikbn1 As Integer
    Private gikbn2 As Integer
    Private gikbn3 As Integer
    Private gskbn1 As String
    Private gskbn2 As String
    Private gskbn3 As String

    ''' <summary>
    ''' Built in Page_Load from year, month, codes and division: prefecture 5, insurer 42 and
    ''' division 3 contribute "05", "042" and "03".
    ''' </summary>
    Private gchkkey As String
    ''' <summary>
    ''' Shared with Session("UpdChk"): index 0 is the new stamp for a pending write, index 1 the
    ''' stamp last read or written, and index 2 is saved and restored around registration.
    ''' </summary>
    Private gupdchk(8) As String


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Response.Redirect with one argument ends the response, so nothing below runs without a
        ' session.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        'セッション情報の初期設定
        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ      '年度
        gdiv = pm.gdiv
        gmenu = pm.gmenu

        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        'キーとなる情報を編集
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Restores the concurrency stamps saved by an earlier request; without this a postback
        ' would compare against empty strings.
        If Not (Session("UpdChk")) Is Nothing Then
            gupdchk = Session("UpdChk")
        End If

        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When gLock is 1, saving is not offered and the back button needs no confirmation;
            ' 戻るボタン_Click then redirects at once.
            If pm.gLock = 1 Then
                '作業中フラグがオンの場合、登録ボタンをクリックできないようにする
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' Hidden field that keeps the year as yyyy/MM/dd on the page.
            NENDO.ReadOnly = True
            NENDO.Visible = False

            ' All twelve amounts are display-only, so the values written back are the formatted
            ' texts that Gamen_Set produced.
            H0011.ReadOnly = True
            H0012.ReadOnly = True
            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0081.ReadOnly = True
            H0082.ReadOnly = True
            H0061.ReadOnly = True
            H0062.ReadOnly = True
            H0091.ReadOnly = True
            H0092.ReadOnly = True
            H0041.ReadOnly = True
            H0042.ReadOnly = True

            NENDO.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")

            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"

            ' Zero-padded to two digits, e.g. 5 becomes "05"; the unquoted text goes into the
            ' lookup condition, so it compares as a number.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")

            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            Data_Set()
            ' Searches only the direct children of each top-level control and gives focus to a
            ' visible, editable TextBox; Exit For leaves only the inner loop.
            For Each item In Page.Controls
                For Each it In item.Controls
                    If it.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If it.Visible = True And it.ReadOnly = False Then
                            it.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If

    End Sub

    '*******************************************************************************
    '**            Private Function Data_Set()
    '**
    '**        機能:データ取得処理
    '**        引数:無し
    '**        戻値:True:正常終了
    '**
    '*******************************************************************************
    Private Function Data_Set() As Boolean
        ' Opens its own "kokuho" connection. Only the first row is used; with no row the text
        ' boxes and gupdchk stay as they were. Errors are shown with JMsgBox and the result is
        ' False.
        Dim dataRd As OdbcDataReader = Nothing
        Dim Sql As String = ""

        Dim db As New OdbcDbIf

        Dim ret As Boolean = False
        'SQL文の編集
        Sql = Sql_Select_Set()

        Try

            'データベースへ接続
            db.Connect("kokuho")

            'データー取得
            dataRd = db.ExecuteSql2(Sql, -1)

            'データ設定
            If dataRd.HasRows Then
                dataRd.Read()
                'データが取得できた場合の処理
                Call Gamen_Set(dataRd)
            End If

            'コネクションのクローズ
            db.Disconnect()

            dataRd.Dispose()

            ret = True

        Catch ex As Exception
            If dataRd IsNot Nothing Then dataRd.Dispose()
            db.Disconnect()

            JMsgBox("Data_Set", ex.Message)
        End Try
        Return ret

    End Function

    ''' <summary>
    ''' Reuses the caller's connection and transaction, so it sees the caller's uncommitted UPDATE;
    ''' errors are logged and rethrown so the caller can roll back.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dataRd As OdbcDataReader = Nothing
        Dim Sql As String = ""
        Dim ret As Boolean = False
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        'SQL文の編集
        Sql = Sql_Select_Set()

        Try
            'データー取得
            dataRd = db.ExecuteSql2(Sql, -1)

            'データ設定
            If dataRd.HasRows Then
                dataRd.Read()
                'データが取得できた場合の処理
                Call Gamen_Set(dataRd)
            End If

            dataRd.Dispose()


            ret = True

        Catch ex As Exception
            Dim UserHostAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK34B画", MethodName, ex.Source, ex.Message))

            If dataRd IsNot Nothing Then dataRd.Dispose()
            Throw ex
        End Try
        Return ret

    End Function

    '*******************************************************************************
    '**            Private Function Data_Update()
    '**
    '**        機能:UPDATE処理
    '**        引数:無し
    '**        戻値:True:正常終了
    '**
    '*******************************************************************************
    Private Function Data_Update() As Boolean

        ' Runs the UPDATE in its own connection and transaction and commits only when at least one
        ' row matched.
        Dim Sql As String = ""

        Dim db As New OdbcDbIf

        Dim connected As Boolean = False
        Dim ret As Boolean = False

        Dim upddt As DateTime = DateTime.Now
        ' The date-time part is 19 characters long and the milliseconds are appended padded to
        ' three digits. Cutting to 20 characters keeps only the first millisecond digit: 789 ms ends
        ' in "7", 45 ms and 5 ms end in "0".
        gupdchk(0) = upddt.ToString("yyyy/MM/dd HH:mm:ss") & upddt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            'データベースへ接続
            db.Connect("kokuho")

            connected = True

            'トランザクションの開始
            db.BeginTransaction()

            'SQL文の編集
            Sql = Sql_Update_Set_01()
            ' A result of 0 is reported as processing by another user, which ends in the rollback
            ' below.
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'コミット
            db.CommitTransaction()

            'コネクションのクローズ
            db.Disconnect()

            ' The new stamp becomes the expected one, so the next save from this page matches the
            ' row just written.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            ret = True

        Catch ex As Exception
            'リードバック
            If connected Then
                db.RollbackTransaction()
                'コネクションのクローズ
                db.Disconnect()
            End If

            JMsgBox("Data_Updatet", ex.Message)

        End Try
        Return ret

    End Function

    ''' <summary>
    ''' Same stamp and UPDATE as the overload above, but it neither commits nor rolls back; the
    ''' caller owns the transaction.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim Sql As String = ""
        Dim ret As Boolean = False
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        Dim upddt As DateTime = DateTime.Now
        gupdchk(0) = upddt.ToString("yyyy/MM/dd HH:mm:ss") & upddt.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try

            'SQL文の編集
            Sql = Sql_Update_Set_01()
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            ret = True

        Catch ex As Exception
            Dim UserHostAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK34B画", MethodName, ex.Source, ex.Message))

            Throw ex
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Selects the twelve amounts plus UPDCHK for the current year, prefecture and insurer, limited
    ''' to HCD from 300 to 887 inclusive.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim strSQL As String = ""

        '--< SELECT - FROM >----------------------------------------------------------
        strSQL = "select "
        strSQL += " tb1.NENDO as tb1_NENDO"
        strSQL += ",tb1.TCD as tb1_TCD"
        strSQL += ",tb1.HCD as tb1_HCD"
        strSQL += ",tb1.H0011 as tb1_H0011"
        strSQL += ",tb1.H0012 as tb1_H0012"
        strSQL += ",tb1.H0071 as tb1_H0071"
        strSQL += ",tb1.H0072 as tb1_H0072"
        strSQL += ",tb1.H0081 as tb1_H0081"
        strSQL += ",tb1.H0082 as tb1_H0082"
        strSQL += ",tb1.H0061 as tb1_H0061"
        strSQL += ",tb1.H0062 as tb1_H0062"
        strSQL += ",tb1.H0091 as tb1_H0091"
        strSQL += ",tb1.H0092 as tb1_H0092"
        strSQL += ",tb1.H0041 as tb1_H0041"
        strSQL += ",tb1.H0042 as tb1_H0042"

        strSQL += ",tb1.UPDCHK as tb1_UPDCHK"
        strSQL += " from HENK03B as tb1"

        '--< WHERE >------------------------------------------------------------------
        strSQL += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD between 300 and 887"

        '--< SQL終了 >--
        strSQL += ";"
        Return strSQL

    End Function

    '*******************************************************************************
    '**         Private Function Gamen_Set()
    '**
    '**         機能:取得データより画面項目を設定
    '**         引数:Rd   : 取得データ
    '**         戻値:True
    '**
    '*******************************************************************************
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' Null becomes "0"; other values get group separators, e.g. 1234567 shows as "1,234,567"
        ' and 0 as "0".
        H0011.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0041.Text = IIf(Not IsDBNull(Rd("tb1_H0041")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(Not IsDBNull(Rd("tb1_H0042")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")

        ' Clears any pending stamp and records the row's current UPDCHK as the value the next
        ' UPDATE must still find.
        gupdchk(0) = ""
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk

        Return True


    End Function
    'INSERT,UPDATE時チェック。エラーならfalseを返す
    Private Function Gamen_Check() As Boolean

        Dim Errsw As Integer = 0
        Dim Errset As System.Web.UI.WebControls.TextBox = Nothing

        ' The function name holds the result; False stops 登録ボタン_Click before any database work.
        If Errsw <> 0 Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            Errset.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If

    End Function


    Private Function Sql_Update_Set_01() As String
        Dim strSQL As String = ""

        '--< UPDATE >----------------------------------------------------------
        strSQL = "UPDATE HENK03B SET "
        ' Decimal.Parse accepts the group separators added by Gamen_Set, so "1,234,567" is written
        ' as 1234567.
        strSQL += " H0011 =  " & Decimal.Parse(H0011.Text).ToString
        strSQL += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        strSQL += ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        strSQL += ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        strSQL += ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        strSQL += ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        strSQL += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        strSQL += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        strSQL += ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        strSQL += ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        strSQL += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        strSQL += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString


        ' SET writes the new stamp while the WHERE below demands the old one. If a page reads
        ' stamp A and another user then saves stamp B, this page's WHERE UPDCHK = 'A' matches no
        ' row.
        strSQL += ",UPDCHK = '" + gupdchk(0) + "'"

        '--< WHERE >------------------------------------------------------------------
        strSQL += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " and " & " HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 300 and 887"
        strSQL += " AND UPDCHK = '" + gupdchk(1) + "';"

        '--< SQL終了 >--
        Return strSQL

    End Function

    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim db As New OdbcDbIf
        ' Copies of the stamps taken before any change, used by the Catch block to put gupdchk
        ' back.
        Dim ova_updchk(2) As String
        Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        'ＤＢのUPDCHK保存用 (後で項目を元にもどす)
        ova_updchk(0) = String.Empty
        ova_updchk(1) = String.Empty
        ova_updchk(2) = String.Empty

        If Gamen_Check() = False Then
            Exit Sub
        End If

        ova_updchk(0) = gupdchk(0)
        ova_updchk(1) = gupdchk(1)
        ova_updchk(2) = gupdchk(2)

        Try
            ' The UPDATE, HK34B更 and the re-read share one transaction, so a failure in any of
            ' them rolls back all three.
            db.Connect("kokuho")
            db.BeginTransaction()
            Data_Update(db) 'ヘッダ更新


            ' 再表示
            Dim klh As New ClsKousin(db)
            klh.gﾈﾝﾄﾞ = Me.gﾈﾝﾄﾞ
            klh.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            klh.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            klh.HK34B更(0)

            ' Re-reads the row inside the open transaction, so the screen and gupdchk(1) show the
            ' values and stamp that will be committed.
            Call Data_Set(db)


            db.CommitTransaction()
            ' db登録の場合、キャンセル処理はできないので、登録完了後にキャンセルボタンを不可にする
            戻るボタン.OnClientClick = ""


                JMsgBox("データ登録", "入力したデータを登録しました。")
                戻るボタン.Focus()

        Catch ex As Exception
            ' Drops the unused new stamp and restores the earlier ones, so a retry compares
            ' against the stamp read before this attempt.
            gupdchk(0) = String.Empty
            gupdchk(1) = ova_updchk(1)
            gupdchk(2) = ova_updchk(2)
            Session("UpdChk") = gupdchk

            db.RollbackTransaction()
            Dim UserHostAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim UserAgent As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, UserHostAddress, UserAgent, guserid, "HK34B画", MethodName, ex.Source, ex.Message))
            JMsgBox(MethodName, ex.Message)
        Finally
            ' Runs after both commit and rollback.
            db.Disconnect()
        End Try
    End Sub

    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' The specification PDF is chosen by year: a yyyy year opens PDF/HK30400B_yyyy.pdf.
        Call Window_Open("PDF/HK30400B_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click
        Dim sql As String
        ' A locked page leaves at once, so neither the deletion nor the logging below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If
        ' An empty OnClientClick means a registration was committed in this session.
        If 戻るボタン.OnClientClick = "" Then
            ' 変更有無表作成
            Dim ckn As New ClsHan
            ckn.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－４別紙", "")
        Else
            Dim db As New OdbcDbIf
            'データ削除
            sql = "Delete From HENK03B Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The HENK03B row is deleted only when the FLG34 lookup for the same keys returns 0;
            ' otherwise the row stays.
            If cm.Refer2("変更有無表", "FLG34", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then
                db.Connect("kokuho")
                Try
                    db.ExecuteSql5(sql, -1) ' 変更中のみのもの
                Finally
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            ' The cancellation is logged whether or not the row was deleted.
            Call cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－４別紙（キャンセル）", "")
        End If
        '選択画面へ戻る
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    '*******************************************************************************
    '*　機能       :   新規ウィンドウを開く
    '*******************************************************************************
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim Rnd As Integer, WinKey As String                                'ウィンドウキー
        ' Random key from 00000 to 99998; a repeated key and type within one request would be
        ' ignored by RegisterStartupScript.
        Rnd = New Random().Next(99999)
        WinKey = "Key" & Rnd.ToString("00000")                           'ウィンドウキー
        ' pTitle is passed as the window name, so opens with the same title reuse one browser
        ' window.
        ClientScript.RegisterStartupScript(Me.GetType(), WinKey,
                                           "<script type='text/javascript'>" &
                                           "window.open('" & pName & "','" & pTitle & "','" &
                                           "scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" &
                                           "</script>")
    End Sub

    'クライアントメッセージボックス

    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)

        ' Escapes backslashes and removes line breaks and both quote characters, so the text
        ' cannot end the single-quoted JavaScript string.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        ' The fixed key "Mess1" means a second call in the same request is ignored, and only the
        ' first message is shown.
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1",
            "<script type='text/javascript'>" &
            "alert('" & pMsg1 & "\n" & pMsg2 & "'); " &
            "</script>")
    End Sub

End Class
