' Backs an ASP.NET entry page that loads one record for the session's prefecture, insurer, month,
' year and form division, shows it in text boxes, and lets the user save or check it. Page_Load
' copies the session's Param object into page-level fields and builds gchkkey. On the first
' request it sets up the controls, fills the header names and calls Data_Set, which reads one row
' and hands it to Gamen_Set. Data_Update writes through Sql_Update_Set_01, treats a zero result as
' a change by another user, and keeps a timestamp pair in gupdchk, which is stored in session
' under UpdChk. Data_Check runs the ClsCheck validation, marks the fields whose error codes were
' recorded, and opens an error print window.
Option Explicit On
Option Strict Off
Imports Owin
Imports System.Drawing.Imaging
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class H0801画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The session mapping at the top runs on every request, postbacks included, so the fields it
    ''' sets are ready for any event handler; the control setup inside Not IsPostBack runs only on
    ''' the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        '共通変数とセッション変数のマッピング
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so execution does not go on to
            ' read fields from a missing Param object.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = Session("Param")
        End If

        ' These page-level copies are what the other methods use: Data_Check passes the
        ' prefecture, insurer, month, year and gdiv to ClsCheck, and guserid goes into the error
        ' log lines.
        guserid = pm.guserid                '使用者ID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ   '道府県番号
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ     '保険者番号
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                 '年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                   '年度
        gdiv = pm.gdiv                      '帳票制御
        gmenu = pm.gmenu                    '選択されたメニュー（左上に表示）

        gikbn1 = pm.gikbn1                  '機能区分１
        gikbn2 = pm.gikbn2                  '機能区分２
        gikbn3 = pm.gikbn3                  '機能区分３
        gskbn1 = pm.gskbn1                  '機能区分１（資格）
        gskbn2 = pm.gskbn2                  '機能区分２（資格）
        gskbn3 = pm.gskbn3                  '機能区分３（資格）

        ' The fields are concatenated with fixed minimum widths: 4 digits of the year, 6 of the
        ' month, then prefecture 5 → "05", insurer 12 → "012" and gdiv 3 → "03", giving a
        ' 17-character key; a value wider than its pad widens the key instead of being cut.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") _
                & gﾈﾝｹﾞﾂ.ToString("yyyyMM") _
                & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") _
                & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") _
                & gdiv.ToString("d2")

        ' gupdchk survives between requests only through the UpdChk session key; when the key is
        ' absent, gupdchk is left unchanged.
        If Session("UpdChk") IsNot Nothing Then
            gupdchk = Session("UpdChk")
        End If

        If Not IsPostBack Then

            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When the record is locked, the register and check buttons are hidden, and the back
            ' button loses its unsaved-data confirmation because nothing can be saved.
            If pm.gLock = 1 Then                        'ロック中
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            '------------------------------------------------------------------
            ' 初期状態のコントロールのＲ／Ｏ制御
            '
            '               １：入力・修正可、　True：入力不可、　False：入力可
            '               ２：表示・非表示    True：表示　、　False:非表示
            '------------------------------------------------------------------
            NENDO.ReadOnly = True '年度
            ' NENDO is hidden but still receives the year text below.
            NENDO.Visible = False

            ' The fields in this list cannot be edited. Boxes left out of it, such as H0011,
            ' H0012, H0014 to H0016 and H0019, stay editable and are the candidates for the first
            ' focus chosen at the end of Page_Load.
            H0001.ReadOnly = True
            H0013.ReadOnly = True
            H0017.ReadOnly = True
            H0018.ReadOnly = True
            H0021.ReadOnly = True
            H0022.ReadOnly = True
            H0023.ReadOnly = True
            H0029.ReadOnly = True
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
            H0049.ReadOnly = True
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

            '------------------------------------------------------------------
            ' 初期状態のフォーカス制御
            '------------------------------------------------------------------
            NENDO.Attributes.Add("onfocus", "this.select();") '年度
            ' The select-on-focus script goes on read-only and editable boxes alike, so focusing
            ' any box selects its whole value and typing replaces it.
            H0001.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0019.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0015.Attributes.Add("onfocus", "this.select();")
            H0016.Attributes.Add("onfocus", "this.select();")
            H0017.Attributes.Add("onfocus", "this.select();")
            H0018.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0029.Attributes.Add("onfocus", "this.select();")
            H0024.Attributes.Add("onfocus", "this.select();")
            H0025.Attributes.Add("onfocus", "this.select();")
            H0026.Attributes.Add("onfocus", "this.select();")
            H0027.Attributes.Add("onfocus", "this.select();")
            H0028.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0039.Attributes.Add("onfocus", "this.select();")
            H0034.Attributes.Add("onfocus", "this.select();")
            H0035.Attributes.Add("onfocus", "this.select();")
            H0036.Attributes.Add("onfocus", "this.select();")
            H0037.Attributes.Add("onfocus", "this.select();")
            H0038.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0049.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")
            H0045.Attributes.Add("onfocus", "this.select();")
            H0046.Attributes.Add("onfocus", "this.select();")
            H0047.Attributes.Add("onfocus", "this.select();")
            H0048.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0059.Attributes.Add("onfocus", "this.select();")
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
            H0139.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0136.Attributes.Add("onfocus", "this.select();")
            H0137.Attributes.Add("onfocus", "this.select();")
            H0138.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0149.Attributes.Add("onfocus", "this.select();")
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

            '------------------------------------------------------------------
            ' パラメタ情報の設定
            '------------------------------------------------------------------
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")    '年度

            ' TCD is padded to two digits (5 → "05"), and that text forms the lookup condition,
            ' e.g. "TCD = 05", for the prefecture name.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            ' The insurer code is padded to three digits (12 → "012") before it is used in the
            ' insurer-name lookup condition in the same way.
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Data_Set runs after the header fields are filled, so a read failure leaves the
            ' header in place. Its result is not checked here, and a failure is only reported
            ' through JMsgBox.
            Data_Set()

            Dim ctl As Object

            '------------------------------------------------------------------
            '「input」かつ「表示／入力可」のコントロールがある場合、
            'その中で一番上にコントロールにフォーカス
            '------------------------------------------------------------------
            For Each ctl In Page.Controls
                ' Only the direct children of each top-level control are scanned, so a text box
                ' nested deeper inside a container is not considered.
                For Each x As Object In ctl.Controls
                    ' The type test compares the exact type name, so only plain TextBox instances
                    ' match. Visible and ReadOnly are read late-bound, which Option Strict Off
                    ' permits on an Object.
                    If x.GetType().ToString = "System.Web.UI.WebControls.TextBox" AndAlso (x.Visible = True And x.ReadOnly = False) Then
                        x.Focus()
                        ' Exit For ends the scan of the current container only; the outer loop
                        ' moves on to the next top-level control.
                        Exit For

                    End If
                Next
            Next ctl
        End If
    End Sub

    ''' <summary>
    ''' Opens its own connection, reads with the statement from Sql_Select_Set, and fills the screen
    ''' from the first row through Gamen_Set. It returns False and shows a message instead of
    ''' throwing when anything fails.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim Dbcn As OdbcDbIf
        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim SqlSel As String = ""

        Dbcn = New OdbcDbIf
        Data_Set = False
        SqlSel = Sql_Select_Set()

        Try
            ' Everything after Connect is inside the Try, so a failed connect is caught as well,
            ' and the Catch still calls Disconnect.
            Dbcn.Connect("kokuho")
            dr = Dbcn.ExecuteSql2(SqlSel, -1)
            ' When the query returns no rows, the screen is left as it was, and the function still
            ' returns True.
            If dr.HasRows Then
                dr.Read()
                Gamen_Set(dr)
            End If
            ' The connection is closed before the reader is disposed; on success both happen
            ' before the return value is set to True.
            Dbcn.Disconnect()
            dr.Dispose()
            Data_Set = True
        Catch ex As Exception
            ' dr is Nothing when the failure came before ExecuteSql2 returned, so it is disposed
            ' only when it was assigned.
            If dr IsNot Nothing Then dr.Dispose()
            Dbcn.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Same read as the parameterless overload, but it uses a connection the caller owns: it
    ''' neither connects nor disconnects, and on failure it logs and rethrows so the caller can
    ''' decide what to do with its connection.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim dr As Odbc.OdbcDataReader = Nothing
        Dim SqlSel As String = ""

        Data_Set = False

        ' The method name is captured before the Try so that the error log line can name where the
        ' failure happened.
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        SqlSel = Sql_Select_Set()
        Try
            dr = db.ExecuteSql2(SqlSel, -1)

            If dr.HasRows Then
                dr.Read()
                Gamen_Set(dr)
            End If
            dr.Dispose()

            Data_Set = True
        Catch ex As Exception
            ' The log line combines the client address, browser name and version, user id, page
            ' name, method name, and the exception's source and message, using the shared format
            ' from cm.
            Dim client_ip = Web.HttpContext.Current.Request.UserHostAddress
            Dim client_name = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, client_ip, client_name, guserid, "H0801画", methodName, ex.Source, ex.Message))
            If dr IsNot Nothing Then dr.Dispose()
            ' Rethrowing, instead of returning False, lets a caller that runs several steps on one
            ' connection abandon them together.
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Runs the update in its own transaction. It stamps gupdchk(0) first, and gupdchk(1) receives
    ''' the same stamp only after a successful commit, so slot 1 holds the stamp of the last update
    ''' that succeeded.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim SqlUp As String = ""
        Dim Dbcn As OdbcDbIf = New OdbcDbIf
        Dim DfStartFlg As Boolean = False
        Data_Update = False

        Dim d As DateTime = DateTime.Now
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) plus the millisecond count padded to
        ' three digits, so it is always at least 20 characters long and Substring never fails. Only
        ' the first millisecond digit is kept: 123 ms gives "…:ss1" and 7 ms gives "…:ss0".
        gupdchk(0) = d.ToString("yyyy/MM/dd HH:mm:ss") & d.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            Dbcn.Connect("kokuho")
            ' The flag is set right after Connect succeeds, so the Catch rolls back and
            ' disconnects only when there is a connection to act on; a failed connect skips both.
            DfStartFlg = True
            Dbcn.BeginTransaction()

            '更新SQL UPDATE
            SqlUp = Sql_Update_Set_01()
            ' A result of 0 is turned into an exception whose message says another user has
            ' already processed the data and asks the user to return to the menu. The Catch then
            ' rolls back and shows that message.
            If Dbcn.ExecuteSql5(SqlUp, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            Dbcn.CommitTransaction()
            Dbcn.Disconnect()

            ' The stamp pair is copied into session only after the commit, so a failed update
            ' leaves the stored UpdChk unchanged, although gupdchk(0) in memory already holds the
            ' new stamp.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            If DfStartFlg Then
                Dbcn.RollbackTransaction()
                Dbcn.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try
        ' Returns False when any step failed, because the function value was set to False at the
        ' start and is set to True only at the end of the Try.
        Return Data_Update

    End Function
    ''' <summary>
    ''' Update step for a caller that owns the connection and transaction: no connect, commit or
    ''' rollback happens here. A zero result and any other failure are logged and rethrown for the
    ''' caller to roll back.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim SqlUp As String = ""
        Data_Update = False
        Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        Dim d As DateTime = DateTime.Now
        ' Builds the same 20-character stamp as the parameterless overload.
        gupdchk(0) = d.ToString("yyyy/MM/dd HH:mm:ss") & d.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            SqlUp = Sql_Update_Set_01()
            If db.ExecuteSql5(SqlUp, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' As in the other overload, slot 1 and the session copy change only after the
            ' statement reports at least one affected row.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk
            Data_Update = True
        Catch ex As Exception
            Dim client_ip = Web.HttpContext.Current.Request.UserHostAddress
            Dim client_name = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, client_ip, client_name, guserid, "H0801画", methodName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Clears the error markers, runs the ClsCheck validation for the session's keys, and sets
    ''' "ERR" beside each field whose error code was recorded. It then opens the error print page.
    ''' It returns True when the check ran, not when no errors were found.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Dim cChk As ClsCheck

        Data_Check = False
        cChk = New ClsCheck
        ' Open is called before the Try, but Close sits in the Finally, so the checker is closed
        ' whether the checks succeed or throw.
        cChk.Open()
        cChk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        cChk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        cChk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        cChk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        cChk.gdiv = gdiv

        Try
            ' All 34 markers are cleared first so that an "ERR" from an earlier check does not
            ' remain beside a field that now passes.
            H0021MK.Text = ""
            H0022MK.Text = ""
            H0023MK.Text = ""
            H0024MK.Text = ""
            H0025MK.Text = ""
            H0026MK.Text = ""
            H0027MK.Text = ""
            H0028MK.Text = ""
            H0029MK.Text = ""
            H0041MK.Text = ""
            H0042MK.Text = ""
            H0043MK.Text = ""
            H0044MK.Text = ""
            H0045MK.Text = ""
            H0046MK.Text = ""
            H0047MK.Text = ""
            H0048MK.Text = ""
            H0049MK.Text = ""
            H0081MK.Text = ""
            H0082MK.Text = ""
            H0083MK.Text = ""
            H0084MK.Text = ""
            H0085MK.Text = ""
            H0086MK.Text = ""
            H0087MK.Text = ""
            H0101MK.Text = ""
            H0102MK.Text = ""
            H0103MK.Text = ""
            H0104MK.Text = ""
            H0105MK.Text = ""
            H0106MK.Text = ""
            H0107MK.Text = ""
            H0191MK.Text = ""
            H0192MK.Text = ""

            ' The order matters: the two clearing calls run before H0801CHK, and HJERR作(34) runs
            ' after it. The argument 34 equals the number of error codes EH81001 to EH81034 looked
            ' up below.
            cChk.HJERR削()
            cChk.HJERRW削()
            cChk.H0801CHK(0)
            cChk.HJERR作(34)

            ' Each lookup passes one error code, the table HJERR, the column ERRCD and the
            ' condition 正誤 = '×'. Codes 001–008 map to H0021–H0028, 009–016 to H0041–H0048,
            ' 019–025 to H0081–H0087, 026–032 to H0101–H0107, and 033–034 to H0191–H0192.
            If cChk.Exist(1, "EH81001", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0021MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81002", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0022MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81003", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0023MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81004", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0024MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81005", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0025MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81006", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0026MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81007", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0027MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81008", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0028MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81009", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0041MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81010", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0042MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81011", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0043MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81012", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0044MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81013", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0045MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81014", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0046MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81015", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0047MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81016", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0048MK.Text = "ERR"
            End If
            ' Codes 017 and 018 break the running order: they mark H0029 and H0049, the last
            ' fields of the first two groups.
            If cChk.Exist(1, "EH81017", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0029MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81018", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0049MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81019", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0081MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81020", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0082MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81021", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0083MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81022", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0084MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81023", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0085MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81024", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0086MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81025", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0087MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81026", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0101MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81027", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0102MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81028", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0103MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81029", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0104MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81030", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0105MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81031", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0106MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81032", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0107MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81033", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0191MK.Text = "ERR"
            End If
            If cChk.Exist(1, "EH81034", "HJERR", "ERRCD", "正誤 = '×' ") Then
                H0192MK.Text = "ERR"
            End If

            ' Param is written back to session after gikbn1 is set to 1, so the changed value is
            ' carried into later requests, including the page opened next.
            pm.gikbn1 = 1
            Session("Param") = pm
            ' The print window is opened even when no code was found, so the user gets the error
            ' listing after every completed check.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            Data_Check = True


        Catch ex As Exception
            ' A failure anywhere in the checks leaves the function at False, and any markers
            ' already set stay on screen.
            JMsgBox("Data_Check", ex.Message)
        Finally
            cChk.Close()
        End Try

    End Function

End Class
