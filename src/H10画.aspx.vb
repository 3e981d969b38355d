' Serves one data-entry screen: it loads a single HENY11 row for the session's fiscal year,
' prefecture and insurer, runs a server-side error check over it, and saves it back. Page_Load
' takes its keys from the session's Param structure, and on the first request it prepares the text
' boxes and calls Data_Set. Data_Set runs the query built by Sql_Select_Set and hands the row to
' Gamen_Set. Data_Update stamps gupdchk and writes through Sql_Update_Set_01; a zero result is
' reported as another user's update. Data_Check rebuilds the HJERR error data through ClsCheck,
' flags the failing rows, records that the check ran, and opens the error print page.
Imports System.Data.Odbc

Partial Public Class H10画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, because the keys copied into the page fields must be set before any
    ''' button handler builds SQL or runs checks. The control setup and the data load run only on
    ''' the first request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ctl As Object
        Dim txtBox As Object

        'セッションデータがない場合はログインページに飛ばす
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL also ends the response, so a request without Param
            ' never reaches the lines below that read pm.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' Param is the structure shared by the pages of this program; all the keys and flags
            ' below come from it.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        ' Copies the session values into page-level fields that Sql_Select_Set, Data_Check and the
        ' update SQL use in place of pm.
        guserid = pm.guserid                                             ' ログインID
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ                                       ' 都道府県
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                                             ' 保険者
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                                                           ' 年月
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                                                             ' 年度
        gdiv = pm.gdiv                                                                ' タブ区分(0:前期,5:後期,9:総括)
        gmenu = pm.gmenu                                                              ' メニューNo
        gikbn1 = pm.gikbn1
        gikbn2 = pm.gikbn2
        gikbn3 = pm.gikbn3
        gskbn1 = pm.gskbn1
        gskbn2 = pm.gskbn2
        gskbn3 = pm.gskbn3

        ' Fixed-width key made of year, year-month, 2-digit prefecture, 3-digit insurer and
        ' 2-digit division. For example 2019/01/01, 2019/06/01, 5, 12 and 5 give "2019" & "201906"
        ' & "05" & "012" & "05" = "20192019060501205", 17 characters.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        '排他処理用キー情報取得

        If Not (Session.Item("UpdChk") Is Nothing) Then
            ' When UpdChk is absent, gupdchk keeps whatever value it already holds. Data_Update
            ' later writes both of its stamps back into this session entry.
            gupdchk = Session.Item("UpdChk")
        End If

        ' Client scripts, titles and master lookups are set up once; on postbacks the controls
        ' keep them through view state, and the typed values are not reloaded over the user's
        ' input.
        If Not (Page.IsPostBack) Then
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            'ロックチェック
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            ' These boxes are made read-only, while the input boxes (H0112, H0122, H0212 and so
            ' on, plus H0512, H0522, H0051, H0052, H0061, H0062 and H0081) stay editable. NENDO is
            ' also hidden, so it is never rendered, though its Text is still set below.
            NENDO.ReadOnly = True
            NENDO.Visible = False
            H0111.ReadOnly = True
            H0113.ReadOnly = True
            H0121.ReadOnly = True
            H0123.ReadOnly = True
            H0131.ReadOnly = True
            H0132.ReadOnly = True
            H0133.ReadOnly = True
            H0134.ReadOnly = True
            H0135.ReadOnly = True
            H0161.ReadOnly = True
            H0162.ReadOnly = True
            H0211.ReadOnly = True
            H0213.ReadOnly = True
            H0221.ReadOnly = True
            H0223.ReadOnly = True
            H0231.ReadOnly = True
            H0232.ReadOnly = True
            H0233.ReadOnly = True
            H0234.ReadOnly = True
            H0235.ReadOnly = True
            H0261.ReadOnly = True
            H0262.ReadOnly = True
            H0311.ReadOnly = True
            H0313.ReadOnly = True
            H0321.ReadOnly = True
            H0323.ReadOnly = True
            H0331.ReadOnly = True
            H0332.ReadOnly = True
            H0333.ReadOnly = True
            H0334.ReadOnly = True
            H0335.ReadOnly = True
            H0361.ReadOnly = True
            H0362.ReadOnly = True
            H0411.ReadOnly = True
            H0413.ReadOnly = True
            H0421.ReadOnly = True
            H0423.ReadOnly = True
            H0431.ReadOnly = True
            H0432.ReadOnly = True
            H0433.ReadOnly = True
            H0434.ReadOnly = True
            H0435.ReadOnly = True
            H0461.ReadOnly = True
            H0462.ReadOnly = True
            H0511.ReadOnly = True
            H0512.ReadOnly = True
            H0513.ReadOnly = True
            H0521.ReadOnly = True
            H0522.ReadOnly = True
            H0523.ReadOnly = True
            H0531.ReadOnly = True
            H0532.ReadOnly = True
            H0533.ReadOnly = True
            H0534.ReadOnly = True
            H0535.ReadOnly = True
            H0561.ReadOnly = True
            H0562.ReadOnly = True

            H0053.ReadOnly = True
            H0063.ReadOnly = True
            H0071.ReadOnly = True
            H0072.ReadOnly = True
            H0073.ReadOnly = True
            H0082.ReadOnly = True

            ' Selecting the whole value on focus lets the user type over a number instead of
            ' appending to it; read-only boxes get the same handler.
            NENDO.Attributes.Add("onfocus", "this.select();")

            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0135.Attributes.Add("onfocus", "this.select();")
            H0161.Attributes.Add("onfocus", "this.select();")
            H0162.Attributes.Add("onfocus", "this.select();")
            H0211.Attributes.Add("onfocus", "this.select();")
            H0212.Attributes.Add("onfocus", "this.select();")
            H0213.Attributes.Add("onfocus", "this.select();")
            H0221.Attributes.Add("onfocus", "this.select();")
            H0222.Attributes.Add("onfocus", "this.select();")
            H0223.Attributes.Add("onfocus", "this.select();")
            H0231.Attributes.Add("onfocus", "this.select();")
            H0232.Attributes.Add("onfocus", "this.select();")
            H0233.Attributes.Add("onfocus", "this.select();")
            H0234.Attributes.Add("onfocus", "this.select();")
            H0235.Attributes.Add("onfocus", "this.select();")
            H0261.Attributes.Add("onfocus", "this.select();")
            H0262.Attributes.Add("onfocus", "this.select();")
            H0311.Attributes.Add("onfocus", "this.select();")
            H0312.Attributes.Add("onfocus", "this.select();")
            H0313.Attributes.Add("onfocus", "this.select();")
            H0321.Attributes.Add("onfocus", "this.select();")
            H0322.Attributes.Add("onfocus", "this.select();")
            H0323.Attributes.Add("onfocus", "this.select();")
            H0331.Attributes.Add("onfocus", "this.select();")
            H0332.Attributes.Add("onfocus", "this.select();")
            H0333.Attributes.Add("onfocus", "this.select();")
            H0334.Attributes.Add("onfocus", "this.select();")
            H0335.Attributes.Add("onfocus", "this.select();")
            H0361.Attributes.Add("onfocus", "this.select();")
            H0362.Attributes.Add("onfocus", "this.select();")
            H0411.Attributes.Add("onfocus", "this.select();")
            H0412.Attributes.Add("onfocus", "this.select();")
            H0413.Attributes.Add("onfocus", "this.select();")
            H0421.Attributes.Add("onfocus", "this.select();")
            H0422.Attributes.Add("onfocus", "this.select();")
            H0423.Attributes.Add("onfocus", "this.select();")
            H0431.Attributes.Add("onfocus", "this.select();")
            H0432.Attributes.Add("onfocus", "this.select();")
            H0433.Attributes.Add("onfocus", "this.select();")
            H0434.Attributes.Add("onfocus", "this.select();")
            H0435.Attributes.Add("onfocus", "this.select();")
            H0461.Attributes.Add("onfocus", "this.select();")
            H0462.Attributes.Add("onfocus", "this.select();")
            H0511.Attributes.Add("onfocus", "this.select();")
            H0512.Attributes.Add("onfocus", "this.select();")
            H0513.Attributes.Add("onfocus", "this.select();")
            H0521.Attributes.Add("onfocus", "this.select();")
            H0522.Attributes.Add("onfocus", "this.select();")
            H0523.Attributes.Add("onfocus", "this.select();")
            H0531.Attributes.Add("onfocus", "this.select();")
            H0532.Attributes.Add("onfocus", "this.select();")
            H0533.Attributes.Add("onfocus", "this.select();")
            H0534.Attributes.Add("onfocus", "this.select();")
            H0535.Attributes.Add("onfocus", "this.select();")
            H0561.Attributes.Add("onfocus", "this.select();")
            H0562.Attributes.Add("onfocus", "this.select();")

            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0063.Attributes.Add("onfocus", "this.select();")
            H0071.Attributes.Add("onfocus", "this.select();")
            H0072.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")

            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' For the fiscal year 2019/01/01, five months are added before the date goes to
            ' GetWareki, so 2019/06/01 is converted instead. Any other year passes its own date
            ' unchanged. The same rule is applied again for 年度1 below.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                Text001.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度　国民健康保険　療養給付費等負担金対象費用額算出表"
            Else
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度　国民健康保険　療養給付費等負担金対象費用額算出表"
            End If

            ' The two- and three-digit codes are padded, e.g. 5 becomes "05", and go unquoted into
            ' the master lookups, so TCD = 05 is compared as a number.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            If gﾈﾝﾄﾞ = "2019/01/01" Then
                年度1.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) + "年度未払見込額"
            Else
                年度1.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度未払見込額"
            End If

            ' The return value is ignored here. On failure Data_Set has already shown the message,
            ' and the boxes keep their default contents.
            Data_Set()

            ' Looks only two levels down, from the page to each of its child controls. In each
            ' container it focuses the first text box that is visible and editable, and Exit For
            ' leaves only the inner loop.
            For Each ctl In Page.Controls                                       ' フォーカス設定
                For Each txtBox In ctl.Controls
                    If txtBox.GetType.ToString() = "System.Web.UI.WebControls.TextBox" AndAlso (txtBox.Visible = True And txtBox.ReadOnly = False) Then
                        txtBox.Focus()
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ' *******************************************************
    '　機能：データセットを行うメソッド
    '　引数：
    '　戻値：True=セット成功,False=セット失敗
    '　機能：データテーブルを読込表に表示する
    '
    '   備考：
    ' *******************************************************
    Private Function Data_Set() As Boolean
        ' Uses its own connection to "kokuho", which it opens and closes itself. It returns True
        ' once the query has run, even when no row matched, and False after showing the error.
        Dim odbReader As OdbcDataReader = Nothing
        Dim db_getdata As String = ""
        Dim MyOdbcDbIf As OdbcDbIf = New OdbcDbIf
        Data_Set = False

        db_getdata = Sql_Select_Set()

        Try
            MyOdbcDbIf.Connect("kokuho")
            odbReader = MyOdbcDbIf.ExecuteSql2(db_getdata, -1)

            ' Only the first row is read. The WHERE clause fixes year, prefecture and insurer, and
            ' when nothing matches Gamen_Set is not called, so the boxes keep their existing
            ' values.
            If odbReader.HasRows = True Then
                odbReader.Read()
                Gamen_Set(odbReader)
            End If
            ' The connection is closed before the reader is disposed. Both steps are repeated in
            ' the Catch block, because an exception thrown before this point skips them.
            MyOdbcDbIf.Disconnect()
            odbReader.Dispose()

            Data_Set = True
        Catch ex As Exception
            ' odbReader is still Nothing if Connect or ExecuteSql2 threw, which is why it is
            ' checked here.
            If odbReader IsNot Nothing Then odbReader.Dispose()
            MyOdbcDbIf.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Works on a connection the caller has opened and still owns: it never connects or
    ''' disconnects. Failures are logged and thrown on to the caller rather than shown.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim odbReader As OdbcDataReader = Nothing
        Dim db_getdata As String = ""
        Dim strMethod As String
        Dim myExceptn As Exception
        Data_Set = False
        ' GetCurrentMethod returns the name Data_Set, which goes into the error log line.
        strMethod = System.Reflection.MethodInfo.GetCurrentMethod().Name
        db_getdata = Sql_Select_Set()

        Try
            odbReader = db.ExecuteSql2(db_getdata, -1)

            If odbReader.HasRows = True Then
                'データがあったとき
                odbReader.Read()
                'データをクラスにセットする
                Gamen_Set(odbReader)
            End If
            ' データリーダーを閉じる
            odbReader.Dispose()

            Data_Set = True
        Catch ex As Exception
            myExceptn = ex
            ' The log line combines the client address, browser name and version, user ID, screen
            ' name, method, exception source and message through cm.ErrorLogMessageFormat.
            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim userAgent As String = Request.Browser.Browser + Request.Browser.Version

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, userAgent, guserid, "H10画", strMethod, ex.Source, myExceptn.Message))
            If odbReader IsNot Nothing Then odbReader.Dispose()
            ' The reader has been disposed just above, so the caller only has to deal with its own
            ' connection.
            Throw ex
        End Try
    End Function
    ' *******************************************************
    '　機能：データアップデートを行うメソッド
    '　引数：
    '　戻値：True=アップデート成功,False=アップデート失敗
    '　機能：テーブルをアップデートする
    '
    '   備考：
    ' *******************************************************
    Private Function Data_Update() As Boolean
        ' Opens its own connection and transaction for a single update statement. It returns True
        ' only after the commit, after which both stamps in gupdchk match and are stored in the
        ' session.
        Dim db_update As String = ""
        Dim MyOdbcDbIf As OdbcDbIf = New OdbcDbIf
        ' Records whether a connection was made, so the Catch block rolls back and disconnects
        ' only in that case.
        Dim Tran As Boolean = False

        Data_Update = False

        Dim nowTime As Date = DateTime.Now
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" plus the three-digit millisecond
        ' count, cut to 20 characters. Only the leading millisecond digit survives, so 7 ms ends in
        ' 0, 700 ms in 7, and 123 ms in 1.
        gupdchk(0) = nowTime.ToString("yyyy/MM/dd HH:mm:ss") & nowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            MyOdbcDbIf.Connect("kokuho")
            ' Tran becomes True before BeginTransaction, so a failure in BeginTransaction itself
            ' also leads to RollbackTransaction in the Catch block.
            Tran = True

            MyOdbcDbIf.BeginTransaction()
            db_update = Sql_Update_Set_01()
            ' A result of 0 from ExecuteSql5 is treated as "another user has processed this". The
            ' exception is thrown before the commit, so the Catch block rolls back.
            If MyOdbcDbIf.ExecuteSql5(db_update, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            MyOdbcDbIf.CommitTransaction()

            MyOdbcDbIf.Disconnect()

            'アップデート済みなので更新時刻を変更する
            gupdchk(1) = gupdchk(0)

            ' Stores the array in the session so that later requests to this page pick up the new
            ' stamp in Page_Load.
            Session.Item("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            ' gupdchk(0) has already been overwritten with the new stamp at this point, but
            ' gupdchk(1) and the session copy are left as they were.
            If Tran = True Then
                MyOdbcDbIf.RollbackTransaction()
                MyOdbcDbIf.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Runs on the caller's connection and relies on the caller to begin, commit or roll back any
    ''' transaction, since it calls none of them. Tran is declared but never used here.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim db_update As String = ""
        Dim Tran As Boolean = False
        Dim strMethod As String
        Dim myExceptn As Exception
        Data_Update = False

        strMethod = System.Reflection.MethodInfo.GetCurrentMethod().Name
        Dim nowTime As Date = DateTime.Now
        ' Builds the same 20-character stamp as the other Data_Update overload.
        gupdchk(0) = nowTime.ToString("yyyy/MM/dd HH:mm:ss") & nowTime.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            ' A 0 from ExecuteSql5 raises the "another user" exception. It is logged below and
            ' thrown to the caller, who decides whether to roll back.
            db_update = Sql_Update_Set_01()
            ' 更新前に排他項目チェック
            ' 更新データセット
            If db.ExecuteSql5(db_update, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If


            'アップデート済みなので更新時刻を変更する
            gupdchk(1) = gupdchk(0)

            ' Reached only after a nonzero update result, so the session is never given the stamp
            ' of a failed write.
            Session.Item("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            myExceptn = ex
            Dim userHostAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim userAgent As String = Request.Browser.Browser + Request.Browser.Version

            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, userHostAddress, userAgent, guserid, "H10画", strMethod, ex.Source, myExceptn.Message))
            ' Unlike the connectionless overload, nothing is shown to the user here; the caller
            ' gets the exception.
            Throw ex
        End Try
    End Function
    '------------------------------------------------------------------------------------------------------------------
    '   チェック
    '------------------------------------------------------------------------------------------------------------------
    Private Function Data_Check() As Boolean

        ' Returns True whenever the check process finishes without an exception, even if some rows
        ' are flagged ERR. False means the check itself failed.
        Data_Check = False
        Dim CheckClass As ClsCheck = New ClsCheck

        ' Open runs before the Try block, so an exception here reaches the caller and the Finally
        ' with Close is never entered.
        CheckClass.Open()
        CheckClass.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        CheckClass.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        CheckClass.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        CheckClass.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        CheckClass.gdiv = gdiv

        Try
            'エラーラベル初期化
            H0111MK.Text = ""
            ' Every marker label is cleared first, so a row fixed since the last check does not
            ' keep an old ERR.
            H0121MK.Text = ""
            H0134MK.Text = ""
            H0161MK.Text = ""
            H0211MK.Text = ""
            H0221MK.Text = ""
            H0234MK.Text = ""
            H0261MK.Text = ""
            H0311MK.Text = ""
            H0321MK.Text = ""
            H0334MK.Text = ""
            H0361MK.Text = ""
            H0411MK.Text = ""
            H0421MK.Text = ""
            H0434MK.Text = ""
            H0461MK.Text = ""
            H0511MK.Text = ""
            H0521MK.Text = ""

            'エラーワークファイル削除
            CheckClass.HJERR削()
            ' The order matters: both error work tables are cleared, H10CHK(0) runs the checks,
            ' and HJERR作(18) builds the HJERR data that the Exist queries below read.
            CheckClass.HJERRW削()
            '合計チェック実行
            CheckClass.H10CHK(0)
            'エラーワークファイル作成
            CheckClass.HJERR作(18)

            'エラーチェック
            If CheckClass.Exist(1, "EH10001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                ' Each error code looks for an HJERR row with that ERRCD and 正誤 = '×'. Codes
                ' EH10001 to EH10020 map to the row labels, with the x1, x2 and x34 rows first and
                ' EH10017 to EH10020 on the 61 rows; EH10003 and EH10005 set no label.
                H0111MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10002", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0121MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0134MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0211MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10007", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0221MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10008", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0234MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10009", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0311MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10010", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0321MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0334MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0411MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10013", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0421MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10014", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0434MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10015", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0511MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10016", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0521MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10017", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0161MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10018", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0261MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10019", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0361MK.Text = "ERR"
            End If
            If CheckClass.Exist(1, "EH10020", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0461MK.Text = "ERR"
            End If

            ' Writes the flag back into the session copy of Param, so later requests can see that
            ' the check has run.
            pm.gikbn1 = 1
            Session("Param") = pm

            'エラーレポート印刷
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")

            Data_Check = True
            ' Exit Function inside Try still runs the Finally block, so CheckClass is closed on
            ' both the success and the error path.
            Exit Function
        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
        Finally
            'クラス解放
            CheckClass.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds one SELECT statement. Each column is aliased with a tb1_ prefix, and the reader
    ''' passed to Gamen_Set exposes these names.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim sql As String = ""
        ' The input columns come first, then the read-only columns, then UPDCHK.
        sql = "select "
        sql += " tb1.NENDO as tb1_NENDO"
        sql += ",tb1.TCD as tb1_TCD"
        sql += ",tb1.HCD as tb1_HCD"
        sql += ",tb1.H0112 as tb1_H0112"
        sql += ",tb1.H0122 as tb1_H0122"
        sql += ",tb1.H0051 as tb1_H0051"
        sql += ",tb1.H0052 as tb1_H0052"
        sql += ",tb1.H0061 as tb1_H0061"
        sql += ",tb1.H0062 as tb1_H0062"
        sql += ",tb1.H0081 as tb1_H0081"
        sql += ",tb1.H0212 as tb1_H0212"
        sql += ",tb1.H0222 as tb1_H0222"
        sql += ",tb1.H0312 as tb1_H0312"
        sql += ",tb1.H0322 as tb1_H0322"
        sql += ",tb1.H0412 as tb1_H0412"
        sql += ",tb1.H0422 as tb1_H0422"

        sql += ",tb1.H0111 as tb1_H0111"
        sql += ",tb1.H0113 as tb1_H0113"
        sql += ",tb1.H0121 as tb1_H0121"
        sql += ",tb1.H0123 as tb1_H0123"
        sql += ",tb1.H0131 as tb1_H0131"
        sql += ",tb1.H0132 as tb1_H0132"
        sql += ",tb1.H0133 as tb1_H0133"
        sql += ",tb1.H0134 as tb1_H0134"
        sql += ",tb1.H0135 as tb1_H0135"
        sql += ",tb1.H0161 as tb1_H0161"
        sql += ",tb1.H0162 as tb1_H0162"

        sql += ",tb1.H0211 as tb1_H0211"
        sql += ",tb1.H0213 as tb1_H0213"
        sql += ",tb1.H0221 as tb1_H0221"
        sql += ",tb1.H0223 as tb1_H0223"
        sql += ",tb1.H0231 as tb1_H0231"
        sql += ",tb1.H0232 as tb1_H0232"
        sql += ",tb1.H0233 as tb1_H0233"
        sql += ",tb1.H0234 as tb1_H0234"
        sql += ",tb1.H0235 as tb1_H0235"
        sql += ",tb1.H0261 as tb1_H0261"
        sql += ",tb1.H0262 as tb1_H0262"

        sql += ",tb1.H0311 as tb1_H0311"
        sql += ",tb1.H0313 as tb1_H0313"
        sql += ",tb1.H0321 as tb1_H0321"
        sql += ",tb1.H0323 as tb1_H0323"
        sql += ",tb1.H0331 as tb1_H0331"
        sql += ",tb1.H0332 as tb1_H0332"
        sql += ",tb1.H0333 as tb1_H0333"
        sql += ",tb1.H0334 as tb1_H0334"
        sql += ",tb1.H0335 as tb1_H0335"
        sql += ",tb1.H0361 as tb1_H0361"
        sql += ",tb1.H0362 as tb1_H0362"

        sql += ",tb1.H0411 as tb1_H0411"
        sql += ",tb1.H0413 as tb1_H0413"
        sql += ",tb1.H0421 as tb1_H0421"
        sql += ",tb1.H0423 as tb1_H0423"
        sql += ",tb1.H0431 as tb1_H0431"
        sql += ",tb1.H0432 as tb1_H0432"
        sql += ",tb1.H0433 as tb1_H0433"
        sql += ",tb1.H0434 as tb1_H0434"
        sql += ",tb1.H0435 as tb1_H0435"
        sql += ",tb1.H0461 as tb1_H0461"
        sql += ",tb1.H0462 as tb1_H0462"

        sql += ",tb1.H0511 as tb1_H0511"
        sql += ",tb1.H0512 as tb1_H0512"
        sql += ",tb1.H0513 as tb1_H0513"
        sql += ",tb1.H0521 as tb1_H0521"
        sql += ",tb1.H0522 as tb1_H0522"
        sql += ",tb1.H0523 as tb1_H0523"
        sql += ",tb1.H0531 as tb1_H0531"
        sql += ",tb1.H0532 as tb1_H0532"
        sql += ",tb1.H0533 as tb1_H0533"
        sql += ",tb1.H0534 as tb1_H0534"
        sql += ",tb1.H0535 as tb1_H0535"
        sql += ",tb1.H0561 as tb1_H0561"
        sql += ",tb1.H0562 as tb1_H0562"

        sql += ",tb1.H0053 as tb1_H0053"
        sql += ",tb1.H0063 as tb1_H0063"
        sql += ",tb1.H0071 as tb1_H0071"
        sql += ",tb1.H0072 as tb1_H0072"
        sql += ",tb1.H0073 as tb1_H0073"
        sql += ",tb1.H0082 as tb1_H0082"

        sql += ",tb1.UPDCHK as tb1_UPDCHK"

        sql += " from HENY11 as tb1"
        ' The year is concatenated in its default string form and quoted; TCD and HCD go in
        ' unquoted as numbers. The BETWEEN 001 AND 299 clause means an insurer code of 300 or
        ' above returns no row, so the page shows no data.
        sql &= "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " _
            & " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() _
            & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() _
            & " and  tb1.HCD between 001 and 299"
        ' The statement ends with a semicolon and holds no parameters; every value is already part
        ' of the text.
        sql += ";"
        Return sql
    End Function
End Class
