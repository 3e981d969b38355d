' Shows and maintains one insurer's 様式８－４ sheet. Page_Load takes the menu selection from
' Session("Param") into the page's global fields, builds the check key, sets up the controls on
' first display only, and fills them through Data_Set. Data_Set and Data_Update both build their
' SQL from those globals through Sql_Select_Set and Sql_Update_Set_01. Data_Update also relies on
' the gupdchk stamp pair, which Page_Load restores from Session("UpdChk"). Data_Check passes the
' same keys to a ClsCheck instance, runs the form check, and turns its × results into ERR marks
' beside the fields. It then opens the error list print page.
Imports System.Data.Odbc
Imports System.Reflection
Imports System.Web

''' <summary>
''' 様式８－４ (HENY0914): page load, read, save and check, taken from the twin H0803画
''' (H0803_.5.aspx.vb); the two screens have the same controls and the same select.
''' </summary>
Partial Public Class H0804画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included, so the globals below are always reloaded from the
    ''' session before any button handler reads them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' With no Session("Param") the session is treated as expired and the browser is sent to
        ' the login page in timeout mode; otherwise pm holds the selection made on the menu pages.
        If Session("Param") Is Nothing Then
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        '画面項目値をセット
        guserid = pm.guserid
        ' These globals are the only source of year, prefecture, insurer and division for the
        ' select, the update and the check, so they must be set before Data_Set, Data_Update or
        ' Data_Check run.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ
        gdiv = pm.gdiv
        gmenu = pm.gmenu
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' The key is 17 characters: a 4-digit year, the 6-digit yyyyMM of gﾈﾝｹﾞﾂ, then prefecture,
        ' insurer and division zero-padded to 2, 3 and 2 digits. For example, TCD 1, HCD 7 and
        ' gdiv 0 end the key with "01", "007", "00".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        ' Restores the stamp pair kept by the last successful Data_Update, so a later save is
        ' compared with the stamp this page last wrote rather than a fresh one.
        If Not Session("UpdChk") Is Nothing Then
            gupdchk = Session("UpdChk")
        End If

        ' On postback the setup and Data_Set are skipped, so the values the user typed reach the
        ' button handlers instead of being overwritten by the stored row.
        If IsPostBack = True Then
            Exit Sub
        End If

        戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

        ' When the form is locked, save and check are hidden and the leave confirmation is
        ' removed, since there is nothing unsaved to lose.
        If pm.gLock = 1 Then    '帳票ロックされていたら更新・チェックボタンは使用不可
            登録ボタン.Visible = False
            ﾁｪｯｸボタン.Visible = False
            戻るボタン.OnClientClick = ""   '確認メッセージを表示するイベントを削除
        End If


        '***** 初期処理 *****
        NENDO.ReadOnly = True
        ' NENDO stays on the page but is hidden; it only carries the year as text.
        NENDO.Visible = False
        ' Fields marked read-only here can't be typed into, and the focus loop at the end skips
        ' them; the fields not listed (H0011, H0012, H0014 and so on) stay editable.
        H0001.ReadOnly = True
        H0013.ReadOnly = True
        H0017.ReadOnly = True
        H0018.ReadOnly = True
        H0021.ReadOnly = True
        H0022.ReadOnly = True
        H0023.ReadOnly = True
        H0024.ReadOnly = True
        H0025.ReadOnly = True
        H0026.ReadOnly = True
        H0027.ReadOnly = True
        H0028.ReadOnly = True
        H0033.ReadOnly = True
        H0037.ReadOnly = True
        H0038.ReadOnly = True
        H0041.ReadOnly = True
        H0042.ReadOnly = True
        H0043.ReadOnly = True
        H0044.ReadOnly = True
        H0045.ReadOnly = True
        H0046.ReadOnly = True
        H0047.ReadOnly = True
        H0048.ReadOnly = True
        H0053.ReadOnly = True
        H0057.ReadOnly = True
        H0058.ReadOnly = True
        H0061.ReadOnly = True
        H0062.ReadOnly = True
        H0063.ReadOnly = True
        H0073.ReadOnly = True
        H0077.ReadOnly = True
        H0078.ReadOnly = True
        H0081.ReadOnly = True
        H0082.ReadOnly = True
        H0083.ReadOnly = True
        H0084.ReadOnly = True
        H0085.ReadOnly = True
        H0087.ReadOnly = True
        H0088.ReadOnly = True
        H0093.ReadOnly = True
        H0097.ReadOnly = True
        H0098.ReadOnly = True
        H0101.ReadOnly = True
        H0102.ReadOnly = True
        H0103.ReadOnly = True
        H0104.ReadOnly = True
        H0105.ReadOnly = True
        H0107.ReadOnly = True
        H0108.ReadOnly = True
        H0113.ReadOnly = True
        H0117.ReadOnly = True
        H0118.ReadOnly = True
        H0121.ReadOnly = True
        H0122.ReadOnly = True
        H0123.ReadOnly = True
        H0133.ReadOnly = True
        H0137.ReadOnly = True
        H0138.ReadOnly = True
        H0143.ReadOnly = True
        H0147.ReadOnly = True
        H0148.ReadOnly = True
        H0151.ReadOnly = True
        H0152.ReadOnly = True
        H0163.ReadOnly = True
        H0167.ReadOnly = True
        H0168.ReadOnly = True
        H0173.ReadOnly = True
        H0177.ReadOnly = True
        H0178.ReadOnly = True
        H0181.ReadOnly = True
        H0182.ReadOnly = True
        H0191.ReadOnly = True
        H0192.ReadOnly = True
        H0193.ReadOnly = True

        ' Every box, read-only ones included, selects its whole content on focus, so typing
        ' replaces the old figure instead of appending to it.
        NENDO.Attributes.Add("onfocus", "this.select();")
        H0001.Attributes.Add("onfocus", "this.select();")
        H0011.Attributes.Add("onfocus", "this.select();")
        H0012.Attributes.Add("onfocus", "this.select();")
        H0013.Attributes.Add("onfocus", "this.select();")
        H0014.Attributes.Add("onfocus", "this.select();")
        H0015.Attributes.Add("onfocus", "this.select();")
        H0016.Attributes.Add("onfocus", "this.select();")
        H0017.Attributes.Add("onfocus", "this.select();")
        H0018.Attributes.Add("onfocus", "this.select();")
        H0021.Attributes.Add("onfocus", "this.select();")
        H0022.Attributes.Add("onfocus", "this.select();")
        H0023.Attributes.Add("onfocus", "this.select();")
        H0024.Attributes.Add("onfocus", "this.select();")
        H0025.Attributes.Add("onfocus", "this.select();")
        H0026.Attributes.Add("onfocus", "this.select();")
        H0027.Attributes.Add("onfocus", "this.select();")
        H0028.Attributes.Add("onfocus", "this.select();")
        H0031.Attributes.Add("onfocus", "this.select();")
        H0032.Attributes.Add("onfocus", "this.select();")
        H0033.Attributes.Add("onfocus", "this.select();")
        H0034.Attributes.Add("onfocus", "this.select();")
        H0035.Attributes.Add("onfocus", "this.select();")
        H0036.Attributes.Add("onfocus", "this.select();")
        H0037.Attributes.Add("onfocus", "this.select();")
        H0038.Attributes.Add("onfocus", "this.select();")
        H0041.Attributes.Add("onfocus", "this.select();")
        H0042.Attributes.Add("onfocus", "this.select();")
        H0043.Attributes.Add("onfocus", "this.select();")
        H0044.Attributes.Add("onfocus", "this.select();")
        H0045.Attributes.Add("onfocus", "this.select();")
        H0046.Attributes.Add("onfocus", "this.select();")
        H0047.Attributes.Add("onfocus", "this.select();")
        H0048.Attributes.Add("onfocus", "this.select();")
        H0051.Attributes.Add("onfocus", "this.select();")
        H0052.Attributes.Add("onfocus", "this.select();")
        H0053.Attributes.Add("onfocus", "this.select();")
        H0054.Attributes.Add("onfocus", "this.select();")
        H0055.Attributes.Add("onfocus", "this.select();")
        H0056.Attributes.Add("onfocus", "this.select();")
        H0057.Attributes.Add("onfocus", "this.select();")
        H0058.Attributes.Add("onfocus", "this.select();")
        H0061.Attributes.Add("onfocus", "this.select();")
        H0062.Attributes.Add("onfocus", "this.select();")
        H0063.Attributes.Add("onfocus", "this.select();")
        H0071.Attributes.Add("onfocus", "this.select();")
        H0072.Attributes.Add("onfocus", "this.select();")
        H0073.Attributes.Add("onfocus", "this.select();")
        H0074.Attributes.Add("onfocus", "this.select();")
        H0075.Attributes.Add("onfocus", "this.select();")
        H0077.Attributes.Add("onfocus", "this.select();")
        H0078.Attributes.Add("onfocus", "this.select();")
        H0081.Attributes.Add("onfocus", "this.select();")
        H0082.Attributes.Add("onfocus", "this.select();")
        H0083.Attributes.Add("onfocus", "this.select();")
        H0084.Attributes.Add("onfocus", "this.select();")
        H0085.Attributes.Add("onfocus", "this.select();")
        H0087.Attributes.Add("onfocus", "this.select();")
        H0088.Attributes.Add("onfocus", "this.select();")
        H0091.Attributes.Add("onfocus", "this.select();")
        H0092.Attributes.Add("onfocus", "this.select();")
        H0093.Attributes.Add("onfocus", "this.select();")
        H0094.Attributes.Add("onfocus", "this.select();")
        H0095.Attributes.Add("onfocus", "this.select();")
        H0097.Attributes.Add("onfocus", "this.select();")
        H0098.Attributes.Add("onfocus", "this.select();")
        H0101.Attributes.Add("onfocus", "this.select();")
        H0102.Attributes.Add("onfocus", "this.select();")
        H0103.Attributes.Add("onfocus", "this.select();")
        H0104.Attributes.Add("onfocus", "this.select();")
        H0105.Attributes.Add("onfocus", "this.select();")
        H0107.Attributes.Add("onfocus", "this.select();")
        H0108.Attributes.Add("onfocus", "this.select();")
        H0111.Attributes.Add("onfocus", "this.select();")
        H0112.Attributes.Add("onfocus", "this.select();")
        H0113.Attributes.Add("onfocus", "this.select();")
        H0114.Attributes.Add("onfocus", "this.select();")
        H0115.Attributes.Add("onfocus", "this.select();")
        H0117.Attributes.Add("onfocus", "this.select();")
        H0118.Attributes.Add("onfocus", "this.select();")
        H0121.Attributes.Add("onfocus", "this.select();")
        H0122.Attributes.Add("onfocus", "this.select();")
        H0123.Attributes.Add("onfocus", "this.select();")
        H0131.Attributes.Add("onfocus", "this.select();")
        H0132.Attributes.Add("onfocus", "this.select();")
        H0133.Attributes.Add("onfocus", "this.select();")
        H0134.Attributes.Add("onfocus", "this.select();")
        H0135.Attributes.Add("onfocus", "this.select();")
        H0136.Attributes.Add("onfocus", "this.select();")
        H0137.Attributes.Add("onfocus", "this.select();")
        H0138.Attributes.Add("onfocus", "this.select();")
        H0141.Attributes.Add("onfocus", "this.select();")
        H0142.Attributes.Add("onfocus", "this.select();")
        H0143.Attributes.Add("onfocus", "this.select();")
        H0144.Attributes.Add("onfocus", "this.select();")
        H0145.Attributes.Add("onfocus", "this.select();")
        H0146.Attributes.Add("onfocus", "this.select();")
        H0147.Attributes.Add("onfocus", "this.select();")
        H0148.Attributes.Add("onfocus", "this.select();")
        H0151.Attributes.Add("onfocus", "this.select();")
        H0152.Attributes.Add("onfocus", "this.select();")
        H0161.Attributes.Add("onfocus", "this.select();")
        H0162.Attributes.Add("onfocus", "this.select();")
        H0163.Attributes.Add("onfocus", "this.select();")
        H0164.Attributes.Add("onfocus", "this.select();")
        H0165.Attributes.Add("onfocus", "this.select();")
        H0166.Attributes.Add("onfocus", "this.select();")
        H0167.Attributes.Add("onfocus", "this.select();")
        H0168.Attributes.Add("onfocus", "this.select();")
        H0171.Attributes.Add("onfocus", "this.select();")
        H0172.Attributes.Add("onfocus", "this.select();")
        H0173.Attributes.Add("onfocus", "this.select();")
        H0174.Attributes.Add("onfocus", "this.select();")
        H0175.Attributes.Add("onfocus", "this.select();")
        H0176.Attributes.Add("onfocus", "this.select();")
        H0177.Attributes.Add("onfocus", "this.select();")
        H0178.Attributes.Add("onfocus", "this.select();")
        H0181.Attributes.Add("onfocus", "this.select();")
        H0182.Attributes.Add("onfocus", "this.select();")
        H0191.Attributes.Add("onfocus", "this.select();")
        H0192.Attributes.Add("onfocus", "this.select();")
        H0193.Attributes.Add("onfocus", "this.select();")

        ' The hidden year is shown in yyyy/MM/dd form, while the heading below shows it as a
        ' Japanese era year through cm.GetWareki.
        NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
        ' For this one year value the era in the heading is taken from a date five months later.
        ' Every other year uses gﾈﾝﾄﾞ itself.
        If gﾈﾝﾄﾞ = "2019/01/01" Then
            見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　療養給付費負担（補助）金対象給付費算出表"
        Else
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　療養給付費負担（補助）金対象給付費算出表"
        End If

        ' 構成情報キー
        TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00") '都道府県番号
        ' The two-digit TCD text is put straight into the lookup condition. The insurer name
        ' lookup filters on HCD alone and does not include the prefecture.
        TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")   '都道府県名
        HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000") '保険者番号
        HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")   '保険者名

        ' Uses the overload that opens and closes its own connection. If no row matches, the boxes
        ' keep their empty defaults.
        Data_Set()

        '先頭テキストボックスにフォーカス設定
        For Each ctrl In Me.Page.Controls
            ' Only the direct children of each top-level page control are searched. Exit For
            ' leaves the inner loop only, so the outer loop still goes on to the next top-level
            ' control.
            For Each c In ctrl.Controls
                If c.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (c.Visible = True And c.ReadOnly = False) Then
                    c.Focus()
                    Exit For
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Opens a connection to "kokuho", reads only the first row the select returns, and passes it
    ''' to Gamen_Set. Any error is shown to the user through JMsgBox rather than thrown, and the
    ''' function returns False.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim tdb As New OdbcDbIf
        Dim sqlstr As String = ""
        Data_Set = False

        sqlstr = Sql_Select_Set()
        Try
            tdb.Connect("kokuho")
            Dim dbreader As OdbcDataReader
            ' The select carries its values inside the SQL text, so no parameter array is passed.
            dbreader = tdb.ExecuteSql2(sqlstr, -1)
            If dbreader.HasRows Then
                dbreader.Read()
                Gamen_Set(dbreader)
            End If
            tdb.Disconnect()
            dbreader.Dispose()
            Data_Set = True
        Catch ex As Exception
            tdb.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Works on a connection the caller already holds and does not connect or disconnect it. Unlike
    ''' the parameterless overload, it logs the failure with the client address and browser, then
    ''' rethrows, so the caller decides what the user sees.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        '----------------------------------------------------------------
        '   データセット
        '   ・画面上にクラスメンバ変数のデータをセットする
        '----------------------------------------------------------------
        Dim dbreader As OdbcDataReader = Nothing
        Dim sqlstr As String = ""
        Data_Set = False

        Dim ErrRoutine As String = MethodBase.GetCurrentMethod().Name
        Dim curr As HttpContext = HttpContext.Current
        Dim ErrAddress As String = ""
        Dim ErrBrowser As String = ""

        '取得SQL文の生成
        sqlstr = Sql_Select_Set()

        Try
            '検索クエリーの実行
            dbreader = db.ExecuteSql2(sqlstr, -1)
            If dbreader.HasRows Then
                dbreader.Read()
                Gamen_Set(dbreader)
            End If
            dbreader.Dispose()
            Data_Set = True

        Catch ex As Exception
            ' curr.Request is the same request as the page's Request; both are used to build the
            ' log line.
            ErrAddress = curr.Request.UserHostAddress
            ErrBrowser = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ErrAddress, ErrBrowser, guserid, "H0804画", ErrRoutine, ex.Source, ex.Message))
            If dbreader IsNot Nothing Then dbreader.Dispose()
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Writes the sheet through Sql_Update_Set_01 on the caller's connection, without committing or
    ''' rolling back itself. On success it moves the new stamp into gupdchk(1) and the session.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        '----------------------------------------------------------------
        '   データアップデート（トランザクション制御なし）
        '   ・TRAN1～数字のupdate文作成
        '----------------------------------------------------------------
        Dim sqlstr As String = ""
        Data_Update = False

        'エラールーチン等設定
        Dim ErrRoutine As String = MethodBase.GetCurrentMethod().Name
        Dim curr As HttpContext = HttpContext.Current
        Dim ErrAddress As String = ""
        Dim ErrBrowser As String = ""


        '排他制御
        Dim dtNow As Date = DateTime.Now
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters and the millisecond adds 3 more. At millisecond
        ' 456, for example, the text ends in "ss456" before the cut and "ss4" after it.
        gupdchk(0) = dtNow.ToString("yyyy/MM/dd HH:mm:ss") & dtNow.Millisecond.ToString("000")
        ' The stamp is built the same way as in the transaction version: the seconds-precision
        ' time plus the first digit of the three-digit millisecond, cut to 20 characters.
        gupdchk(0) = gupdchk(0).Substring(0, 20)


        Try

            sqlstr = Sql_Update_Set_01()
            ' A zero result is read as another user having saved first. The exception's message is
            ' the one shown, and gupdchk(1) and the session are left unchanged.
            If db.ExecuteSql5(sqlstr, -1) = 0 Then
                Throw (New System.Exception("他のユーザが処理しました。メニューに戻ってください。"))
            End If


            ' The new stamp becomes the one this page last wrote. It is stored in
            ' Session("UpdChk") so the next postback's Page_Load restores it for the following
            ' save.
            gupdchk(1) = gupdchk(0)

            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            ErrAddress = curr.Request.UserHostAddress
            ErrBrowser = Request.Browser.Browser & Request.Browser.Version

            '処理系でなくシステム側に戻す
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ErrAddress, ErrBrowser, guserid, "H0804画", ErrRoutine, ex.Source, ex.Message))
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Checks the saved sheet, not the typed values, because ClsCheck reads the database through
    ''' its own connection. So save first if the marks should reflect current input.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False
        Dim chk As New ClsCheck
        ' The check object is opened before its keys are set. Finally always closes it, even when
        ' the check throws.
        chk.Open()

        '条件指定(クラスにセット)
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        ' These copies are what the check uses for its keys. If they differed from the page's
        ' globals, the marks would come from another insurer or year.
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv

        Try

            '出力
            H0021MK.Text = "" : H0022MK.Text = "" : H0023MK.Text = "" : H0024MK.Text = "" : H0025MK.Text = "" : H0026MK.Text = "" : H0027MK.Text = "" : H0028MK.Text = ""
            ' All markers are cleared first so an ERR from an earlier check does not stay after
            ' the error is fixed.
            H0041MK.Text = "" : H0042MK.Text = "" : H0043MK.Text = "" : H0044MK.Text = "" : H0045MK.Text = "" : H0046MK.Text = "" : H0047MK.Text = "" : H0048MK.Text = ""
            H0081MK.Text = "" : H0082MK.Text = "" : H0083MK.Text = "" : H0084MK.Text = "" : H0085MK.Text = "" : H0086MK.Text = "" : H0087MK.Text = ""
            H0101MK.Text = "" : H0102MK.Text = "" : H0103MK.Text = "" : H0104MK.Text = "" : H0105MK.Text = "" : H0106MK.Text = "" : H0107MK.Text = ""
            H0191MK.Text = "" : H0192MK.Text = ""

            'エラー内容を削除する
            chk.HJERR削()
            ' HJERR and HJERRW are cleared first so the Exist calls below see only the rows from
            ' this run.
            chk.HJERRW削()

            '様式８－４の再集計チェック (HCHECK と同じく HJERR作(32))
            chk.H0804CHK(0)

            ' The Exist calls below read the HJERR table, so this must run after H0804CHK and
            ' before them.
            chk.HJERR作(32)

            ' A marker is set only when a row for that code has 正誤 = '×'. The codes EH84001 to
            ' EH84032 map in order onto the MK fields listed above.
            If chk.Exist(1, "EH84001", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' Exist is called with 1 and the code looked up in column ERRCD of HJERR. Only
                ' rows whose 正誤 is × count, so a ○ row leaves the marker empty.
                H0021MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84002", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0022MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84003", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0023MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84004", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0024MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84005", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0025MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84006", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0026MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84007", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0027MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84008", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0028MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84009", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0041MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84010", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0042MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84011", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0043MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84012", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0044MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84013", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0045MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84014", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0046MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84015", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0047MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84016", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0048MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84017", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0081MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84018", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0082MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84019", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0083MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84020", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0084MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84021", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0085MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84022", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0086MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84023", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0087MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84024", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0101MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84025", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0102MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84026", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0103MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84027", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0104MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84028", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0105MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84029", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0106MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84030", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0107MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84031", "HJERR", "ERRCD", "正誤 = '×' ") Then
                ' The last two codes skip the H012x–H018x rows and mark H0191 and H0192. Their
                ' read-only figures have no marker of their own.
                H0191MK.Text = "ERR"
            End If
            If chk.Exist(1, "EH84032", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0192MK.Text = "ERR"
            End If

            'メニュー選択情報をｾｯｼｮﾝに保持する
            pm.gikbn1 = 1    '帳票区分[1]
            ' pm is written back to the session with gikbn1 set to 1 before the print window
            ' opens, so later requests in this session read 1 from Session("Param").
            Session("Param") = pm

            'チェックリスト(帳票)を表示
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            ' True only when every step above succeeded. On any exception the message goes to
            ' JMsgBox, no print window opens, and the function returns False.
            Data_Check = True


        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)

        Finally
            'クラスを閉じる
            chk.Close()
        End Try

    End Function

End Class
