' Code-behind for an entry page that shows one HENY012 row as formatted numbers in text boxes and
' writes the editable values back. The row is chosen by NENDO, TCD and HCD, which come from
' Session("Param"). Page_Load restores session state on every request. On the first request only,
' it sets up the boxes and calls Data_Set, which reads the row through Sql_Select_Set and fills
' the screen through Gamen_Set. Saving runs Gamen_Check, then one transaction of Data_Update, the
' ClsKousin step and a reload, guarded by the UPDCHK stamp kept in gupdchk and Session("UpdChk").
' Errors reach the browser as alerts registered by JMsgBox, and pop-up pages open through scripts
' from Window_Open.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.Odbc
Public Class H0102画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields are rebuilt from the session on every request, because each postback creates a
    ''' new page instance; only Session("Param") and Session("UpdChk") carry state between requests.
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
    Private gchkkey As String 'ﾛｯｸﾁｪｯｸｷｰ項目
    ''' <summary>
    ''' Update-check slots: index 0 holds the stamp written by the current save, index 1 the UPDCHK
    ''' value last read from or written to the row, and index 2 is only saved and restored around a
    ''' failed save. The array is shared across postbacks through Session("UpdChk").
    ''' </summary>
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'ｾｯｼｮﾝ情報の破棄判定
        If Session("Param") Is Nothing Then
            'ログインＰＧに遷移
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' The structure is read back on every request; Data_Check stores pm under this same
            ' key after changing gikbn1.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv 'ｸﾞﾙｰﾌﾟ区分
        gmenu = pm.gmenu '戻り先選択
        'メニュー選択

        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' The key joins a 4-digit NENDO year, a 6-digit year-month, a 2-digit TCD, a 3-digit HCD
        ' and a 2-digit gdiv. For example year 2023, year-month 202305, TCD 1, HCD 305 and gdiv 2
        ' give "20232023050130502".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") _
                    & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                    & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                    & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                    & gdiv.ToString("d2")
        ' Restoring the stamps here lets a save on a later postback use the UPDCHK value that
        ' Gamen_Set read on the first request.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' Box setup, header text and the data load happen only on the first request; on postbacks
        ' the boxes keep their posted or view-state text.
        If Not IsPostBack Then


            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            '帳票のみの場合の制御
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' The read-only boxes are never passed through Gamen_Check, yet Sql_Update_Set_01
            ' still parses and writes them, so they must keep the grouped numbers Gamen_Set put
            ' there.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0061.ReadOnly = True
            H0063.ReadOnly = True
            H0064.ReadOnly = True
            H0065.ReadOnly = True
            H0066.ReadOnly = True

            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0075.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True
            H0144.ReadOnly = True
            H0145.ReadOnly = True
            H0124.ReadOnly = True
            H0125.ReadOnly = True
            H0174.ReadOnly = True
            H0175.ReadOnly = True

            ' Selecting the whole value on focus lets a typed number replace it instead of being
            ' appended to it.
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0063.Attributes.Add("onfocus", "this.select();")
            H0064.Attributes.Add("onfocus", "this.select();")
            H0065.Attributes.Add("onfocus", "this.select();")
            H0066.Attributes.Add("onfocus", "this.select();")

            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0075.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0085.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0144.Attributes.Add("onfocus", "this.select();")
            H0145.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0124.Attributes.Add("onfocus", "this.select();")
            H0125.Attributes.Add("onfocus", "this.select();")
            H0171.Attributes.Add("onfocus", "this.select();")
            H0172.Attributes.Add("onfocus", "this.select();")
            H0173.Attributes.Add("onfocus", "this.select();")
            H0174.Attributes.Add("onfocus", "this.select();")
            H0175.Attributes.Add("onfocus", "this.select();")


            ' The hidden NENDO box keeps the full date in yyyy/MM/dd form, while the caption shows
            ' only the converted year text.
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' The lookup condition uses the padded box text, so TCD 1 gives "TCD = 01" and HCD 5
            ' below gives "HCD = 005".
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Data_Set runs before the focus search so the boxes are filled first; its failures
            ' appear as an alert and do not stop the page.
            Call Data_Set()

            '入力可能な最初のテキストボックスにフォーカス
            Dim M As Object, C As Object
            ' Only the page's direct child controls and their direct children are searched, in
            ' markup order; Exit For leaves just the inner loop. The late-bound Object variables
            ' let Visible, ReadOnly and Focus be used without casting.
            For Each M In Me.Page.Controls
                For Each C In M.Controls
                    If C.GetType.ToString = "System.Web.UI.WebControls.TextBox" Then
                        If C.Visible = True And C.ReadOnly = False Then
                            C.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    'データセット
    Private Function Data_Set() As Boolean
        ' Version with its own connection: it opens and closes the connection itself, shows errors
        ' as an alert and then returns False. 登録ボタン_Click uses the overload that takes a
        ' connection instead.
        Dim Rd As OdbcDataReader = Nothing
        Dim Sql As String = ""
        Dim Db As New OdbcDbIf
        Data_Set = False
        Sql = Sql_Select_Set() ''選択用ＳＱＬ文の設定
        Try
            Db.Connect("kokuho")

            Rd = Db.ExecuteSql2(Sql, -1)
            ' Only the first row is read. With no row, Gamen_Set is skipped, the boxes keep their
            ' markup values and gupdchk stays as restored from the session.
            If Rd.HasRows = True Then
                Rd.Read()
                '画面表示
                Call Gamen_Set(Rd)
            End If

            Db.Disconnect()
            Rd.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' Rd is still Nothing if the query itself threw, hence the check before disposing it.
            If Not Rd Is Nothing Then Rd.Dispose()
            Db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function

    'データセット
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        ' Shared-connection version: it runs on the caller's connection and transaction, so after
        ' a save it reads the just-written values and the new UPDCHK before the commit. It logs
        ' and rethrows so the caller can roll back.
        Dim Rd As OdbcDataReader = Nothing
        Dim Sql As String = ""
        Data_Set = False
        Dim preMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name

        Sql = Sql_Select_Set() ''選択用ＳＱＬ文の設定
        Try
            Rd = db.ExecuteSql2(Sql, -1)
            If Rd.HasRows = True Then
                Rd.Read()
                '画面表示
                Call Gamen_Set(Rd)
            End If

            Rd.Dispose()

            Data_Set = True
        Catch ex As Exception
            Dim ipAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress 'ユーザIPアドレス
            Dim browserInfo As String = Me.Request.Browser.Browser + Me.Request.Browser.Version 'ブラウザ情報
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, browserInfo, guserid, "H0102画", preMethodName, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try

    End Function


    'データアップデートセット
    Private Function Data_Update() As Boolean
        ' Standalone save that stamps, updates and commits on its own connection. A zero row count
        ' means the row no longer carries the UPDCHK this page read, or does not match the keys at
        ' all, and is reported as another user's update.
        Dim Sql As String = ""
        Dim Db As New OdbcDbIf
        Data_Update = False
        Dim FLG_BEGIN_TRANSACTION As Boolean = False  'トランザクション開始フラグ

        '更新チェック用項目設定
        Dim dtNow As DateTime = DateTime.Now
        ' The stamp is the time as "yyyy/MM/dd HH:mm:ss" (19 characters) followed by the
        ' millisecond padded to three digits. Cutting to 20 keeps only its first digit, so a
        ' millisecond of 789 gives the time plus "7", and 7 and 70 end in "0".
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            Db.Connect("kokuho")
            ' The flag is set only after Connect returns, so a failed connect skips the rollback
            ' and disconnect in the handler.
            FLG_BEGIN_TRANSACTION = True
            Db.BeginTransaction()

            Sql = Sql_Update_Set_01()
            ' Worked case: this page read stamp A into gupdchk(1), then another session saves and
            ' writes stamp B. This update's WHERE UPDCHK = 'A' matches no row, so the count check
            ' sees 0 and the exception below rolls the transaction back.
            If Db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '--- 更新記録 ---
            Db.CommitTransaction()
            Db.Disconnect()

            ' Only after the commit does the new stamp become the expected value for the next
            ' save, so a failed update leaves gupdchk(1) unchanged.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            If FLG_BEGIN_TRANSACTION = True Then
                Db.RollbackTransaction()
                Db.Disconnect()
            End If

            JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function
    'データアップデートセット
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        ' Shared-connection version used by 登録ボタン_Click. It does no commit, so the caller must
        ' undo the stamp it moves into gupdchk(1) and the session if the transaction later fails.
        Dim Sql As String = ""
        Data_Update = False
        Dim preMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name

        '更新チェック用項目設定
        Dim dtNow As DateTime = DateTime.Now
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            Sql = Sql_Update_Set_01()
            If db.ExecuteSql5(Sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '--- 更新記録 ---
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            Dim ipAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress 'ユーザIPアドレス
            Dim browserInfo As String = Me.Request.Browser.Browser + Me.Request.Browser.Version 'ブラウザ情報
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, browserInfo, guserid, "H0102画", preMethodName, ex.Source, ex.Message))
            ' Rethrowing lets 登録ボタン_Click roll back and restore the stamps.
            Throw ex
        End Try
    End Function
    'チェック用のデータを抽出

    Private Function Data_Check() As Boolean
        ' Runs the ClsCheck routines for the current keys, marks the boxes whose error codes were
        ' flagged and opens the error print page. ClsCheck is closed in Finally on every path.
        Dim ClsCheck As New ClsCheck
        Call ClsCheck.Open()
        ClsCheck.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ClsCheck.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        ClsCheck.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        ClsCheck.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        ClsCheck.gdiv = gdiv
        Try
            ' Markers are cleared first, so a box flagged by an earlier check shows nothing once
            ' its error is gone.
            H0061MK.Text = ""
            H0063MK.Text = ""
            H0064MK.Text = ""
            H0065MK.Text = ""
            H0066MK.Text = ""

            ' The four calls run in this order before the Exist queries below, which name the
            ' HJERR table and its ERRCD column.
            Call ClsCheck.HJERR削()
            Call ClsCheck.HJERRW削()
            Call ClsCheck.H0102CHK(0)
            Call ClsCheck.HJERR作(5)

            'チェックが×なのはどこ？
            If ClsCheck.Exist(1, "EH01201", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                ' Codes map to markers out of numeric order: EH01201 to H0061MK, EH01203 to
                ' H0065MK, EH01208 to H0064MK, EH01211 to H0063MK and EH01212 to H0066MK. Only
                ' rows with 正誤 = '×' count.
                H0061MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH01203", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0065MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH01208", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0064MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH01211", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0063MK.Text = "ERR"
            End If
            If ClsCheck.Exist(1, "EH01212", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0066MK.Text = "ERR"
            End If

            ' gikbn1 is set to 1 and saved into Session("Param") before the print window script is
            ' registered, so the value is already stored when the browser opens
            ' HPRINT.aspx?P=ERR1.
            pm.gikbn1 = 1
            Session("Param") = pm
            Call Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            ClsCheck.Close()
        End Try

    End Function

    ''' <summary>
    ''' Builds the select for one HENY012 row. Each column gets a tb1_ alias, which is the name
    ''' Gamen_Set reads, so a column added here must be read there under the same alias.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim Sql As String = ""

        Sql = "select "
        'txオリジナル
        Sql = Sql & " tb1.NENDO as tb1_NENDO"
        Sql = Sql & ",tb1.H0081 as tb1_H0081"
        Sql = Sql & ",tb1.H0082 as tb1_H0082"
        Sql = Sql & ",tb1.H0083 as tb1_H0083"

        Sql = Sql & ",tb1.H0121 as tb1_H0121"
        Sql = Sql & ",tb1.H0122 as tb1_H0122"
        Sql = Sql & ",tb1.H0123 as tb1_H0123"

        Sql = Sql & ",tb1.TCD as tb1_TCD"
        Sql = Sql & ",tb1.HCD as tb1_HCD"
        Sql = Sql & ",tb1.H0141 as tb1_H0141"
        Sql = Sql & ",tb1.H0142 as tb1_H0142"
        Sql = Sql & ",tb1.H0143 as tb1_H0143"
        Sql = Sql & ",tb1.H0061 as tb1_H0061"
        Sql = Sql & ",tb1.H0063 as tb1_H0063"
        Sql = Sql & ",tb1.H0064 as tb1_H0064"
        Sql = Sql & ",tb1.H0065 as tb1_H0065"
        Sql = Sql & ",tb1.H0066 as tb1_H0066"
        Sql = Sql & ",tb1.H0071 as tb1_H0071"
        Sql = Sql & ",tb1.H0072 as tb1_H0072"
        Sql = Sql & ",tb1.H0073 as tb1_H0073"
        Sql = Sql & ",tb1.H0074 as tb1_H0074"
        Sql = Sql & ",tb1.H0075 as tb1_H0075"
        Sql = Sql & ",tb1.H0084 as tb1_H0084"
        Sql = Sql & ",tb1.H0085 as tb1_H0085"
        Sql = Sql & ",tb1.H0144 as tb1_H0144"
        Sql = Sql & ",tb1.H0145 as tb1_H0145"
        Sql = Sql & ",tb1.H0124 as tb1_H0124"
        Sql = Sql & ",tb1.H0125 as tb1_H0125"

        Sql = Sql & ",tb1.H0171 as tb1_H0171"
        Sql = Sql & ",tb1.H0172 as tb1_H0172"
        Sql = Sql & ",tb1.H0173 as tb1_H0173"
        Sql = Sql & ",tb1.H0174 as tb1_H0174"
        Sql = Sql & ",tb1.H0175 as tb1_H0175"

        Sql = Sql & ",tb1.UPDCHK as tb1_UPDCHK"

        Sql = Sql & " from HENY012 as tb1"

        ' NENDO is compared as a quoted string made by VB's default Date-to-String conversion.
        ' Sql_Update_Set_01 and the delete in 戻るボタン_Click build it the same way, so they all
        ' address the same row.
        Sql = Sql & "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql = Sql & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Sql = Sql & " and " & " tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        ' Rows whose HCD lies outside 300 to 887 are never returned; for such an HCD the screen
        ' stays unfilled and a save finds no row to update.
        Sql = Sql & " and " & " tb1.HCD between 300 and 887"


        Sql = Sql & ";"

        Sql_Select_Set = Sql

    End Function

    ''' <summary>
    ''' Copies each column into its box. DBNull shows "0", and other values are grouped with no
    ''' decimals, so 1234567 shows "1,234,567" and 12.6 shows "13".
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        '画面に表示

        H0061.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0061")), "0")
        H0063.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0063")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0063")), "0")
        H0064.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0064")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0064")), "0")
        H0065.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0065")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0065")), "0")
        H0066.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0066")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0066")), "0")

        H0071.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0071")), "0")
        H0072.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0072")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0072")), "0")
        H0073.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0073")), "0")
        H0074.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0074")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0074")), "0")
        H0075.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0075")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0075")), "0")

        H0081.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0082")), "0")
        H0083.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0083")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0083")), "0")
        H0084.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0084")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0084")), "0")
        H0085.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0085")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0085")), "0")

        H0141.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0141")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0141")), "0")
        H0142.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0142")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0142")), "0")
        H0143.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0143")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0143")), "0")
        H0144.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0144")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0144")), "0")
        H0145.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0145")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0145")), "0")

        H0121.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0122")), "0")
        H0123.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0123")), "0")
        H0124.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0124")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0124")), "0")
        H0125.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0125")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0125")), "0")

        H0171.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0171")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0171")), "0")
        H0172.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0172")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0172")), "0")
        H0173.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0173")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0173")), "0")
        H0174.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0174")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0174")), "0")
        H0175.Text = IIf(Not IsDBNull(Rd.Item("tb1_H0175")), String.Format("{0:###,###,###,##0}", Rd.Item("tb1_H0175")), "0")


        '更新チェック用
        gupdchk(0) = ""                             ''今回の更新日付
        ' UPDCHK is cast without a DBNull test, so a null stamp throws here and Data_Set reports
        ' it. Slot 0 is blanked because a new stamp is made only during a save.
        gupdchk(1) = CType(Rd.Item("tb1_UPDCHK"), String) ''前回の更新日付
        Session("UpdChk") = gupdchk

        Gamen_Set = True

    End Function

    ''' <summary>画面チェック</summary>
    Private Function Gamen_Check() As Boolean

        ' Validates and reformats only the twelve editable boxes, in a fixed order: H0081 to
        ' H0083, H0141 to H0143, H0121 to H0123, then H0171 to H0173. Every box is processed even
        ' after an error, and the first failing one gets the focus.
        Dim iErrF As Boolean = False         ''エラーフラグ
        Dim csErrCon As TextBox = Nothing '' Control
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        ' Narrowing turns full-width input into half-width, so "１２３" becomes "123" before the
        ' numeric test.
        H0081.Text = StrConv(H0081.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0081.Text) Then

            ' A failing box is reset to 0, shown as "0", so empty or non-numeric input is
            ' discarded; only the first failure is remembered for the focus.
            H0081.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0081
            End If
        Else
            ' Valid input is regrouped, so "1234567" becomes "1,234,567". Sql_Update_Set_01 parses
            ' this text again with Decimal.Parse, which accepts the separators.
            H0081.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0081.Text))

        End If

        H0082.Text = StrConv(H0082.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0082.Text) Then

            H0082.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0082
            End If
        Else
            H0082.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0082.Text))

        End If

        H0083.Text = StrConv(H0083.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0083.Text) Then

            H0083.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0083
            End If
        Else
            H0083.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0083.Text))

        End If

        H0141.Text = StrConv(H0141.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0141.Text) Then

            H0141.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0141
            End If
        Else
            H0141.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0141.Text))

        End If

        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0142.Text) Then

            H0142.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))

        End If

        H0143.Text = StrConv(H0143.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0143.Text) Then

            H0143.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0143
            End If
        Else
            H0143.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0143.Text))

        End If

        H0121.Text = StrConv(H0121.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0121.Text) Then

            H0121.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0121
            End If
        Else
            H0121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0121.Text))

        End If

        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0122.Text) Then

            H0122.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))

        End If

        H0123.Text = StrConv(H0123.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0123.Text) Then

            H0123.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0123
            End If
        Else
            H0123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0123.Text))

        End If

        H0171.Text = StrConv(H0171.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0171.Text) Then

            H0171.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0171
            End If
        Else
            H0171.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0171.Text))

        End If

        H0172.Text = StrConv(H0172.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0172.Text) Then

            H0172.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0172
            End If
        Else
            H0172.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0172.Text))

        End If

        H0173.Text = StrConv(H0173.Text, VbStrConv.Narrow, 0)

        If Not IsNumeric(H0173.Text) Then

            H0173.Text = 0
            If iErrF = False Then
                iErrF = True : csErrCon = H0173
            End If
        Else
            H0173.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0173.Text))

        End If


        ' On error the caller abandons the save, and the boxes already hold the reset and
        ' reformatted text.
        If iErrF = True Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            '' エラーフィールドにフォーカス
            csErrCon.Focus()
            Gamen_Check = False
        Else
            Gamen_Check = True
        End If

    End Function

    'データアップデートSQL
    Private Function Sql_Update_Set_01() As String
        ' Builds the update of all thirty value columns from the box text, plus the new stamp. It
        ' relies on Data_Update setting gupdchk(0) first and on every box holding text
        ' Decimal.Parse can read; for example "1,234,567" is written as 1234567.
        Dim Sql As String = ""

        Sql = "UPDATE HENY012 SET "
        'txオリジナル

        Sql = Sql & " H0061 =  " & Decimal.Parse(H0061.Text).ToString & ""
        Sql = Sql & ",H0063 =  " & Decimal.Parse(H0063.Text).ToString & ""
        Sql = Sql & ",H0064 =  " & Decimal.Parse(H0064.Text).ToString & ""
        Sql = Sql & ",H0065 =  " & Decimal.Parse(H0065.Text).ToString & ""
        Sql = Sql & ",H0066 =  " & Decimal.Parse(H0066.Text).ToString & ""
        Sql = Sql & ",H0071 =  " & Decimal.Parse(H0071.Text).ToString & ""
        Sql = Sql & ",H0072 =  " & Decimal.Parse(H0072.Text).ToString & ""
        Sql = Sql & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString & ""
        Sql = Sql & ",H0074 =  " & Decimal.Parse(H0074.Text).ToString & ""
        Sql = Sql & ",H0075 =  " & Decimal.Parse(H0075.Text).ToString & ""
        Sql = Sql & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString & ""
        Sql = Sql & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString & ""
        Sql = Sql & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString & ""
        Sql = Sql & ",H0084 =  " & Decimal.Parse(H0084.Text).ToString & ""
        Sql = Sql & ",H0085 =  " & Decimal.Parse(H0085.Text).ToString & ""
        Sql = Sql & ",H0141 =  " & Decimal.Parse(H0141.Text).ToString & ""
        Sql = Sql & ",H0142 =  " & Decimal.Parse(H0142.Text).ToString & ""
        Sql = Sql & ",H0143 =  " & Decimal.Parse(H0143.Text).ToString & ""
        Sql = Sql & ",H0144 =  " & Decimal.Parse(H0144.Text).ToString & ""
        Sql = Sql & ",H0145 =  " & Decimal.Parse(H0145.Text).ToString & ""
        Sql = Sql & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString & ""
        Sql = Sql & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString & ""
        Sql = Sql & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString & ""
        Sql = Sql & ",H0124 =  " & Decimal.Parse(H0124.Text).ToString & ""
        Sql = Sql & ",H0125 =  " & Decimal.Parse(H0125.Text).ToString & ""
        Sql = Sql & ",H0171 =  " & Decimal.Parse(H0171.Text).ToString & ""
        Sql = Sql & ",H0172 =  " & Decimal.Parse(H0172.Text).ToString & ""
        Sql = Sql & ",H0173 =  " & Decimal.Parse(H0173.Text).ToString & ""
        Sql = Sql & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString & ""
        Sql = Sql & ",H0175 =  " & Decimal.Parse(H0175.Text).ToString & ""

        Sql = Sql & ",UPDCHK = '" & gupdchk(0) & "'"

        Sql = Sql & "  where NENDO =  '" & gﾈﾝﾄﾞ & "' "
        Sql = Sql & " and " & " TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " "
        Sql = Sql & " and " & " HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & ""
        Sql = Sql & " and " & " HCD between 300 and 887"


        ' The stamp condition makes the update optimistic: it matches only if UPDCHK still equals
        ' the value read by Gamen_Set or written by this page's last save.
        Sql = Sql & " AND UPDCHK = '" & gupdchk(1) & "';"


        Sql_Update_Set_01 = Sql

    End Function

    ''' <summary>
    ''' The result is ignored; Data_Check shows its own alert on failure.
    ''' </summary>
    Protected Sub ﾁｪｯｸボタン_Click(sender As Object, e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()

    End Sub

    ''' <summary>
    ''' Save order: validate, snapshot the stamps, then in one transaction update the row, run
    ''' ClsKousin.H0102更, reload the screen and commit. Any exception rolls all of it back and
    ''' restores the stamps.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click

        Dim Db As New OdbcDbIf
        Dim gupdchk_old() As String = {String.Empty, String.Empty, String.Empty}
        Dim preMethodName = System.Reflection.MethodBase.GetCurrentMethod.Name

        If Not Gamen_Check() Then
            Exit Sub
        End If

        ' The snapshot is taken before Data_Update(Db) moves gupdchk(1) to the new, still
        ' uncommitted stamp.
        gupdchk_old(0) = gupdchk(0)
        gupdchk_old(1) = gupdchk(1)
        gupdchk_old(2) = gupdchk(2)

        Try
            Db.Connect("kokuho")
            Db.BeginTransaction()

            '帳票提出ロジック  
            Call Data_Update(Db)

            'ClsKousinの作成
            Dim k As ClsKousin = New ClsKousin(Db)
            k.gﾈﾝﾄﾞ = Me.gﾈﾝﾄﾞ
            k.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            k.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            Call k.H0102更(0)

            ' Reloading inside the transaction refreshes the boxes and sets gupdchk(1) from the
            ' row just written, so a second save on the same page still matches.
            Call Data_Set(Db)
            ' After the commit the back-button confirm is cleared to mark the page as saved.
            ' OnClientClick is kept in view state, so 戻るボタン_Click sees the empty value on later
            ' postbacks.
            Call Db.CommitTransaction()
            戻るボタン.OnClientClick = ""

            Call JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()


        Catch ex As Exception
            ' After the rollback the row still carries the old stamp, so slot 1 goes back to the
            ' snapshot. Otherwise the next save would look for the uncommitted stamp and be
            ' refused as another user's update.
            gupdchk(0) = String.Empty
            gupdchk(1) = gupdchk_old(1)
            gupdchk(2) = gupdchk_old(2)
            Session("UpdChk") = gupdchk

            Db.RollbackTransaction()

            Dim ipAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress 'ユーザIPアドレス
            Dim browserInfo As String = Me.Request.Browser.Browser + Me.Request.Browser.Version 'ブラウザ情報
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, browserInfo, guserid, "H0102画", preMethodName, ex.Source, ex.Message))
            JMsgBox(preMethodName, ex.Message)
        Finally
            Db.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the spec PDF for the NENDO year; a year of 2023 gives PDF/H010200_2023.pdf.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ''仕様書を参照
        Window_Open("PDF/H010200_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' There are three paths. With gLock = 1 it only returns to the menu. After a save, with the
    ''' confirm cleared, it calls ClsHan.HS画 and logs. Otherwise, after the client confirm, it may
    ''' delete the row and logs the cancel. All paths end at gmenu, or at HMENU1.aspx when gmenu is
    ''' empty.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        ' Response.Redirect ends the request, so in this mode none of the code below runs.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means either a save succeeded on this page or gLock = 1, and the
        ' gLock = 1 case has already left above.
        If 戻るボタン.OnClientClick = "" Then
            '確定

            '帳票提出ロジック  
            Dim h As New ClsHan
            ' The trailing 300 and 887 match the HCD range used in the select and update.
            h.HS画(gﾈﾝﾄﾞ, _
                    gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, _
                    gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, _
                    0, _
                    0, 300, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１－２", "")


        Else
            '戻る
            'キャンセル

            '更新からの場合は新規行を消去
            'YYYY	年度
            'TCD	都道府県コード
            'HCD	保険者コード

            Dim Db As New OdbcDbIf
            Dim sql As String ''ＳＱＬ文字列
            sql = "Delete From HENY012 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The row is deleted only when the FLG32 lookup on 変更有無表 for the same keys returns 0;
            ' otherwise the row stays and only the cancel is logged.
            If cm.Refer2("変更有無表", "FLG32", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                Try
                    Db.Connect("kokuho")
                    Db.ExecuteSql5(sql, -1)
                Catch ex As Exception
                    JMsgBox("戻るボタン_Click", ex.Message)
                    ' Leaving here skips the log and the redirect, so the alert reaches the
                    ' browser; Finally still closes the connection.
                    Exit Sub
                Finally
                    Db.Disconnect()
                    Db.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１－２（キャンセル）", "")


        End If

        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
            Exit Sub
        End If
        Response.Redirect(gmenu)

    End Sub

    ''' <summary>
    ''' Registers a startup script that opens pName in a 900 by 750 window named pTitle; a later
    ''' call with the same title reuses that open window.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, _
                            Optional ByVal pTitle As String = "印刷画面")

        Dim rnd As New Random()
        ' Random.Next(99999) gives 0 to 99998, padded to five digits, so 42 becomes key
        ' "Key00042". Distinct keys let more than one window script be registered in one response,
        ' while a repeated key is ignored.
        Dim irnd As Integer = rnd.Next(99999)
        ClientScript.RegisterStartupScript(Me.GetType(), _
                                           "Key" & irnd.ToString("00000"), _
                                           "<script type='text/javascript'>" _
                                           & "window.open('" & pName & "','" _
                                           & pTitle _
                                           & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')" _
                                           & "</script>")
    End Sub

    ''' <summary>
    ''' Shows a browser alert of a title and a message. The fixed key "Mess1" means only the first
    ''' alert registered in a response is sent; later calls with the same key are ignored.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, _
                        ByVal pMsg2 As String)
        ' The message is prepared for the single-quoted script literal: backslashes are doubled
        ' and line breaks and quotes are dropped. So "a'b\c" becomes "ab\\c", which displays as
        ' ab\c.
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Me.GetType(), _
                                               "Mess1", _
                                               "<script type='text/javascript'>" _
                                               & "alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub


End Class
