' Shows and saves one HENY051 row, chosen by NENDO, TCD and HCD from the values held in
' Session("Param"). On the first request, Page_Load fills the heading and names. Data_Set then
' runs Sql_Select_Set and passes the first row to Gamen_Set. The register button runs Gamen_Check,
' then runs Data_Update(db), a ClsKousin history call and a reload through Data_Set(db) in one
' transaction. gupdchk and Session("UpdChk") carry the UPDCHK stamp read with the row, the UPDATE
' matches only while that stamp is unchanged, and it writes a fresh one. The back button either
' calls ClsHan or may delete the row, then redirects to the menu.
Imports System.Data.Odbc
Imports System.Web.UI.WebControls

Public Class H04画
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Every g-prefixed field is reloaded from the session parameter structure in Page_Load,
    ''' because a new page object is built for each request and these fields keep nothing between
    ''' postbacks.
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
    Private gchkkey As String
    ''' <summary>
    ''' Stamp slots kept in Session("UpdChk") across postbacks. Slot 1 holds the UPDCHK value the
    ''' row is expected to carry, and slot 0 the new value an update writes; Gamen_Set blanks slot
    ''' 0. Slot 2 is only saved and restored around the register action. The array has nine slots,
    ''' indexes 0 to 8.
    ''' </summary>
    Private gupdchk(8) As String
    Private cm As New ClsCommon
    ''' <summary>
    ''' Overwritten in Page_Load by the structure stored under Session("Param"), which every later
    ''' step reads.
    ''' </summary>
    Private pm As New ClsCommon.Param_Struct

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ログインされていない場合、ログインページへ
        If Session("Param") Is Nothing Then
            ' Response.Redirect with only a URL ends the response, so without a session parameter
            ' nothing below runs on this request.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        guserid = pm.guserid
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
        ' The key is 17 characters: the year of gﾈﾝﾄﾞ (4), gﾈﾝｹﾞﾂ as yyyyMM (6), then the two
        ' numbers and gdiv zero-padded to 2, 3 and 2 digits. With year 2020, yyyyMM 202006, 13,
        ' 305 and 1 the parts are 2020, 202006, 13, 305 and 01, giving 20202020061330501.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & gdiv.ToString("d2")
        'チェック用
        If Session("UpdChk") IsNot Nothing Then
            ' Restores the stamps Gamen_Set stored on an earlier request. Without this, gupdchk(1)
            ' would be Nothing, and the UPDATE would compare UPDCHK with an empty string instead
            ' of the stamp read with the row.
            gupdchk = DirectCast(Session("UpdChk"), String())
        End If

        ' Setup runs on the first request only. On postbacks the controls keep their text and
        ' settings through view state, including the cleared OnClientClick that 戻るボタン_Click tests.
        ' A locked parameter (gLock = 1) hides the register button and drops the confirmation, so
        ' the back button leaves at once.
        If Not (IsPostBack) Then
            '戻るボタンにメッセージを表示
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            'ロック中なら登録ボタン抹消＆戻るボタンが単に戻る
            If pm.gLock = 1 Then
                登録ボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If
            '初期処理
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' These ReadOnly boxes are exactly the columns Gamen_Check does not validate. A
            ' ReadOnly TextBox keeps its server-side text and ignores the posted value, so these
            ' boxes still hold the formatted numbers Gamen_Set wrote when Sql_Update_Set_01 parses
            ' them back.
            H0013.ReadOnly = True
            H0023.ReadOnly = True
            H0033.ReadOnly = True
            H0043.ReadOnly = True
            H0051.ReadOnly = True
            H0052.ReadOnly = True
            H0053.ReadOnly = True
            H0063.ReadOnly = True
            H0073.ReadOnly = True
            H0083.ReadOnly = True
            H0093.ReadOnly = True
            H0103.ReadOnly = True
            H0113.ReadOnly = True
            H0123.ReadOnly = True
            H0133.ReadOnly = True
            H0141.ReadOnly = True
            H0142.ReadOnly = True
            H0143.ReadOnly = True
            H0151.ReadOnly = True
            H0152.ReadOnly = True
            H0153.ReadOnly = True


            'フォーカス設定
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole text on focus lets a typed value replace the old amount instead
            ' of being inserted into it.
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0021.Attributes.Add("onfocus", "this.select();")
            H0022.Attributes.Add("onfocus", "this.select();")
            H0023.Attributes.Add("onfocus", "this.select();")
            H0031.Attributes.Add("onfocus", "this.select();")
            H0032.Attributes.Add("onfocus", "this.select();")
            H0033.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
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
            H0083.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0101.Attributes.Add("onfocus", "this.select();")
            H0102.Attributes.Add("onfocus", "this.select();")
            H0103.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0121.Attributes.Add("onfocus", "this.select();")
            H0122.Attributes.Add("onfocus", "this.select();")
            H0123.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0141.Attributes.Add("onfocus", "this.select();")
            H0142.Attributes.Add("onfocus", "this.select();")
            H0143.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0153.Attributes.Add("onfocus", "this.select();")

            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")

            ' gﾈﾝﾄﾞ is compared with the literal through VB's string-to-date conversion. When it
            ' equals the literal, the date five months later is formatted as yyyyMMdd, so the text
            ' ends in 0601 instead of 0101. Any other value is formatted unchanged.
            If gﾈﾝﾄﾞ = "2019/01/01" Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　事務費の支出状況"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　事務費の支出状況"
            End If

            ' TCD is padded to two digits and HCD to three, so 5 gives "05" and 42 gives "042".
            ' The padded text goes unquoted into the lookup condition, so it is read as a number
            ' there.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            'データセット
            Data_Set()

            'ライトフォーカス
            For Each b As Object In Me.Page.Controls
                ' Looks for an editable TextBox among the immediate children of each top-level
                ' page control. Exit For leaves only the inner loop, so Focus is called once for
                ' every top-level control that has such a box. Because of AndAlso, Visible and
                ' ReadOnly are read late-bound only on objects already known to be TextBoxes.
                For Each r As Object In b.Controls
                    If r.GetType.ToString = "System.Web.UI.WebControls.TextBox" AndAlso (r.Visible = True And r.ReadOnly = False) Then
                        r.Focus()
                        Exit For
                    End If
                Next r
            Next b
        End If

    End Sub
    ''' <summary>
    ''' Loads the screen on the first request, using its own connection to "kokuho". When no row
    ''' matches, the boxes keep their markup text and the stamps are left as they were. Returns True
    ''' after a clean read. On any exception it releases the reader and connection, shows the
    ''' message through JMsgBox and returns False, and Page_Load carries on.
    ''' </summary>
    Private Function Data_Set() As Boolean
        Dim rd As OdbcDataReader = Nothing  'OdbcDataReader
        Dim SQLtxt As String = ""           'SQL分
        Dim db As New OdbcDbIf                  'データベースクラス

        Data_Set = False

        'SQL文編集
        SQLtxt = Sql_Select_Set()

        Try

            'データベース接続
            db.Connect("kokuho")

            rd = db.ExecuteSql2(SQLtxt, -1)
            ' Only the first row is used, even if the condition matches more than one.
            If rd.HasRows = True Then
                ' 最初の行を読み込む       
                rd.Read()
                Call Gamen_Set(rd)

            End If

            'データベース切断
            db.Disconnect()
            rd.Dispose()

            Data_Set = True

        Catch ex As Exception
            ' rd is still Nothing when ExecuteSql2 itself failed, hence the check before disposing
            ' it.
            If rd IsNot Nothing Then rd.Dispose()
            db.Disconnect()
            Call JMsgBox("Data_Set", ex.Message)

        End Try

    End Function

    ''' <summary>
    ''' Reload used by 登録ボタン_Click inside its open transaction. It runs the same query on the
    ''' caller's connection, so it reads the row as just updated, and it never connects, commits or
    ''' disconnects. Errors are written to the log and rethrown so the caller rolls back.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim rd As OdbcDataReader = Nothing  'OdbcDataReader
        Dim SQLtxt As String = ""           'SQL分

        Data_Set = False

        '自身のメソッド名称を取得
        Dim FncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        'SQL文編集
        SQLtxt = Sql_Select_Set()

        Try
            rd = db.ExecuteSql2(SQLtxt, -1)
            If rd.HasRows = True Then
                ' 最初の行を読み込む       
                rd.Read()
                Call Gamen_Set(rd)

            End If
            rd.Dispose()

            Data_Set = True

        Catch ex As Exception            'ログ出力
            Dim IPAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserInfo As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPAddress, BrowserInfo, guserid, "H04画", FncName, ex.Source, ex.Message))
            If rd IsNot Nothing Then rd.Dispose()
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Stand-alone save: opens its own connection and transaction, runs the guarded UPDATE and
    ''' commits. A zero result from ExecuteSql5 becomes an exception, so the transaction is rolled
    ''' back and the user is told another user handled the row. Returns True only after the commit;
    ''' every failure ends in rollback where a connection exists, and a JMsgBox alert.
    ''' </summary>
    Private Function Data_Update() As Boolean
        Dim SQLtxt As String = ""           'SQL分
        Dim db As New OdbcDbIf                'データベースクラス
        Dim fCloseDb As Boolean = False

        Data_Update = False

        'キーの更新日付取得
        Dim UpDateNow As Date = Date.Now
        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) followed by the millisecond count,
        ' padded to three digits. Cutting it to 20 characters keeps only the first digit of that
        ' count: 789 ms gives "…:ss7", and 45 ms and 5 ms give "…:ss0". The result is always
        ' at least 20 characters long, so the Substring cannot fail.
        gupdchk(0) = UpDateNow.ToString("yyyy/MM/dd HH:mm:ss") & UpDateNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            'データベース接続
            db.Connect("kokuho")
            ' Set only after Connect succeeds, so a failed connect skips the rollback and
            ' disconnect in the Catch.
            fCloseDb = True

            'トランザクション開始
            db.BeginTransaction()

            'SQL文編集
            SQLtxt = Sql_Update_Set_01()
            'データベース更新
            If db.ExecuteSql5(SQLtxt, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            'トランザクション終了
            db.CommitTransaction()

            'データベース切断
            db.Disconnect()

            ' The written stamp becomes the expected one only after the commit, so the next save
            ' from this page matches the row as it now stands.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            '正常終了
            Data_Update = True

        Catch ex As Exception
            If fCloseDb = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            Call JMsgBox("Data_Updatet", ex.Message)

        End Try

    End Function


    ''' <summary>
    ''' Transaction-bound save for 登録ボタン_Click. It builds the stamp as Data_Update() does: the time
    ''' to the second plus the first millisecond digit, 20 characters. It runs the guarded UPDATE on
    ''' the caller's connection and leaves commit or rollback to the caller. On error it logs and
    ''' rethrows.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim SQLtxt As String = ""           'SQL分

        Data_Update = False

        '自身のメソッド名称を取得
        Dim FncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

        'キーの更新日付取得
        Dim UpDateNow As Date = Date.Now
        gupdchk(0) = UpDateNow.ToString("yyyy/MM/dd HH:mm:ss") & UpDateNow.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try


            'SQL文編集
            SQLtxt = Sql_Update_Set_01()
            'データベース更新
            If db.ExecuteSql5(SQLtxt, -1) = 0 Then
                ' The UPDATE's WHERE includes UPDCHK = gupdchk(1), so a zero result is taken to
                ' mean the row was saved by someone else after it was read. Throwing makes the
                ' caller roll back.
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Session("UpdChk") already carries the new stamp here, before the caller commits.
            ' 登録ボタン_Click puts the old stamps back if anything later fails.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            '正常終了
            Data_Update = True

        Catch ex As Exception
            Dim IPAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserInfo As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPAddress, BrowserInfo, guserid, "H04画", FncName, ex.Source, ex.Message))
            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Builds the single-row SELECT for the current key. Each column gets a tb1_ alias, the names
    ''' Gamen_Set reads. UPDCHK is included so its value can be kept for the guarded UPDATE. The
    ''' query returns nothing when the HCD value lies outside 300 to 887.
    ''' </summary>
    Private Function Sql_Select_Set() As String
        Dim rtn As String = ""
        rtn = "select "
        rtn = rtn & " tb1.NENDO as tb1_NENDO"
        rtn = rtn & ",tb1.H0011 as tb1_H0011"
        rtn = rtn & ",tb1.H0012 as tb1_H0012"
        rtn = rtn & ",tb1.H0021 as tb1_H0021"
        rtn = rtn & ",tb1.H0022 as tb1_H0022"
        rtn = rtn & ",tb1.H0031 as tb1_H0031"
        rtn = rtn & ",tb1.H0032 as tb1_H0032"
        rtn = rtn & ",tb1.H0041 as tb1_H0041"
        rtn = rtn & ",tb1.H0042 as tb1_H0042"
        rtn = rtn & ",tb1.H0061 as tb1_H0061"
        rtn = rtn & ",tb1.H0062 as tb1_H0062"
        rtn = rtn & ",tb1.H0071 as tb1_H0071"
        rtn = rtn & ",tb1.H0072 as tb1_H0072"
        rtn = rtn & ",tb1.H0081 as tb1_H0081"
        rtn = rtn & ",tb1.H0082 as tb1_H0082"
        rtn = rtn & ",tb1.H0091 as tb1_H0091"
        rtn = rtn & ",tb1.H0092 as tb1_H0092"
        rtn = rtn & ",tb1.H0101 as tb1_H0101"
        rtn = rtn & ",tb1.H0102 as tb1_H0102"
        rtn = rtn & ",tb1.H0111 as tb1_H0111"
        rtn = rtn & ",tb1.H0112 as tb1_H0112"
        rtn = rtn & ",tb1.H0121 as tb1_H0121"
        rtn = rtn & ",tb1.H0122 as tb1_H0122"
        rtn = rtn & ",tb1.H0131 as tb1_H0131"
        rtn = rtn & ",tb1.H0132 as tb1_H0132"
        rtn = rtn & ",tb1.TCD as tb1_TCD"
        rtn = rtn & ",tb1.HCD as tb1_HCD"
        rtn = rtn & ",tb1.H0013 as tb1_H0013"
        rtn = rtn & ",tb1.H0023 as tb1_H0023"
        rtn = rtn & ",tb1.H0033 as tb1_H0033"
        rtn = rtn & ",tb1.H0043 as tb1_H0043"
        rtn = rtn & ",tb1.H0051 as tb1_H0051"
        rtn = rtn & ",tb1.H0052 as tb1_H0052"
        rtn = rtn & ",tb1.H0053 as tb1_H0053"
        rtn = rtn & ",tb1.H0063 as tb1_H0063"
        rtn = rtn & ",tb1.H0073 as tb1_H0073"
        rtn = rtn & ",tb1.H0083 as tb1_H0083"
        rtn = rtn & ",tb1.H0093 as tb1_H0093"
        rtn = rtn & ",tb1.H0103 as tb1_H0103"
        rtn = rtn & ",tb1.H0113 as tb1_H0113"
        rtn = rtn & ",tb1.H0123 as tb1_H0123"
        rtn = rtn & ",tb1.H0133 as tb1_H0133"
        rtn = rtn & ",tb1.H0141 as tb1_H0141"
        rtn = rtn & ",tb1.H0142 as tb1_H0142"
        rtn = rtn & ",tb1.H0143 as tb1_H0143"
        rtn = rtn & ",tb1.H0151 as tb1_H0151"
        rtn = rtn & ",tb1.H0152 as tb1_H0152"
        rtn = rtn & ",tb1.H0153 as tb1_H0153"
        rtn = rtn & ",tb1.UPDCHK as tb1_UPDCHK"
        rtn = rtn & " from HENY051 as tb1"
        ' gﾈﾝﾄﾞ is turned into text by VB's default Date-to-String conversion, which follows the
        ' current culture and gives the date alone for a midnight value. Sql_Update_Set_01 and the
        ' delete in 戻るボタン_Click build NENDO the same way, so all three address the row by the same
        ' text.
        rtn = rtn & "  where " & "tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and " & " tb1.HCD between 300 and 887"
        rtn = rtn & ";"
        Return rtn

    End Function

    ''' <summary>
    ''' Copies the row into the boxes and records its stamp. Every amount is shown with group
    ''' separators and no decimals, and a NULL column is shown as "0". For example, 1234567 becomes
    ''' "1,234,567", and 0 stays "0" because the last placeholder is a 0. Always returns True.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean
        H0011.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0021.Text = IIf(Not IsDBNull(Rd("tb1_H0021")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0021")), "0")
        H0022.Text = IIf(Not IsDBNull(Rd("tb1_H0022")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0022")), "0")
        H0023.Text = IIf(Not IsDBNull(Rd("tb1_H0023")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0023")), "0")
        H0031.Text = IIf(Not IsDBNull(Rd("tb1_H0031")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0031")), "0")
        H0032.Text = IIf(Not IsDBNull(Rd("tb1_H0032")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0032")), "0")
        H0033.Text = IIf(Not IsDBNull(Rd("tb1_H0033")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0033")), "0")
        H0041.Text = IIf(Not IsDBNull(Rd("tb1_H0041")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(Not IsDBNull(Rd("tb1_H0042")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(Not IsDBNull(Rd("tb1_H0043")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(Not IsDBNull(Rd("tb1_H0063")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0")
        H0072.Text = IIf(Not IsDBNull(Rd("tb1_H0072")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0072")), "0")
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0")
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0")
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0")
        H0083.Text = IIf(Not IsDBNull(Rd("tb1_H0083")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0")
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0")
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0")
        H0093.Text = IIf(Not IsDBNull(Rd("tb1_H0093")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0")
        H0101.Text = IIf(Not IsDBNull(Rd("tb1_H0101")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0101")), "0")
        H0102.Text = IIf(Not IsDBNull(Rd("tb1_H0102")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0102")), "0")
        H0103.Text = IIf(Not IsDBNull(Rd("tb1_H0103")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0103")), "0")
        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0")
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0")
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0")
        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0141.Text = IIf(Not IsDBNull(Rd("tb1_H0141")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0")
        H0142.Text = IIf(Not IsDBNull(Rd("tb1_H0142")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0")
        H0143.Text = IIf(Not IsDBNull(Rd("tb1_H0143")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0")
        H0151.Text = IIf(Not IsDBNull(Rd("tb1_H0151")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0151")), "0")
        H0152.Text = IIf(Not IsDBNull(Rd("tb1_H0152")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0152")), "0")
        H0153.Text = IIf(Not IsDBNull(Rd("tb1_H0153")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0153")), "0")

        'キーの退避
        gupdchk(0) = "" 'Now/ 日付部（更新前）
        ' The UPDCHK read with the row becomes the expected stamp for the next save, and storing
        ' the array in the session carries it to the postback where the register button runs.
        ' After the reload inside 登録ボタン_Click, this is the stamp just written.
        gupdchk(1) = Rd("tb1_UPDCHK") '日付部（更新後･更新されていない場合も同じ）
        Session("UpdChk") = gupdchk

        Return True
    End Function

    ''' <summary>
    ''' Normalises and checks only the boxes that are not ReadOnly: columns 1 and 2 of rows 1 to 4
    ''' and 6 to 13. Each box is narrowed from full-width to half-width characters. It is then
    ''' reformatted with group separators, or set to "0" and flagged when it does not parse. If any
    ''' box was flagged, it shows one alert, focuses the first flagged box and returns False;
    ''' otherwise it returns True.
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        Dim rtn As Boolean = False
        Dim objErrorCtrl As TextBox = Nothing 'エラーフォーカス
        Dim fError As Boolean = False   '入力エラーフラグ
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        '全角→半角
        H0011.Text = StrConv(H0011.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0011.Text) Then
            ' Every failing box is reset to 0, not just the first, and an empty box fails too.
            ' After an error the user sees zeros in place of all rejected entries.
            H0011.Text = 0
            ' Only the first failure in this fixed order is remembered for focus.
            If Not fError Then
                fError = True
                objErrorCtrl = H0011
            End If
        Else
            ' Example: "１，２３４" is narrowed to "1,234", parsed as 1234 and written back as "1,234".
            ' "-50" stays "-50".
            H0011.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0011.Text))
        End If

        '全角→半角
        H0012.Text = StrConv(H0012.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0012.Text) Then
            H0012.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0012
            End If
        Else
            H0012.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0012.Text))
        End If


        '全角→半角
        H0021.Text = StrConv(H0021.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0021.Text) Then
            H0021.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0021
            End If
        Else
            H0021.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0021.Text))
        End If


        '全角→半角
        H0022.Text = StrConv(H0022.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0022.Text) Then
            H0022.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0022
            End If
        Else
            H0022.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0022.Text))
        End If


        '全角→半角
        H0031.Text = StrConv(H0031.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0031.Text) Then
            H0031.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0031
            End If
        Else
            H0031.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0031.Text))
        End If


        '全角→半角
        H0032.Text = StrConv(H0032.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0032.Text) Then
            H0032.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0032
            End If
        Else
            H0032.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0032.Text))
        End If


        '全角→半角
        H0041.Text = StrConv(H0041.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0041.Text) Then
            H0041.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0041
            End If
        Else
            H0041.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0041.Text))
        End If


        '全角→半角
        H0042.Text = StrConv(H0042.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0042.Text) Then
            H0042.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0042
            End If
        Else
            H0042.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0042.Text))
        End If


        '全角→半角
        H0061.Text = StrConv(H0061.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0061.Text) Then
            H0061.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0061
            End If
        Else
            H0061.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0061.Text))
        End If


        '全角→半角
        H0062.Text = StrConv(H0062.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0062.Text) Then
            H0062.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0062
            End If
        Else
            H0062.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0062.Text))
        End If


        '全角→半角
        H0071.Text = StrConv(H0071.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0071.Text) Then
            H0071.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0071
            End If
        Else
            H0071.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0071.Text))
        End If


        '全角→半角
        H0072.Text = StrConv(H0072.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0072.Text) Then
            H0072.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0072
            End If
        Else
            H0072.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0072.Text))
        End If


        '全角→半角
        H0081.Text = StrConv(H0081.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0081.Text) Then
            H0081.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0081
            End If
        Else
            H0081.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0081.Text))
        End If


        '全角→半角
        H0082.Text = StrConv(H0082.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0082.Text) Then
            H0082.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0082
            End If
        Else
            H0082.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0082.Text))
        End If


        '全角→半角
        H0091.Text = StrConv(H0091.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0091.Text) Then
            H0091.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0091
            End If
        Else
            H0091.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0091.Text))
        End If


        '全角→半角
        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0092.Text) Then
            H0092.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If


        '全角→半角
        H0101.Text = StrConv(H0101.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0101.Text) Then
            H0101.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0101
            End If
        Else
            H0101.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0101.Text))
        End If


        '全角→半角
        H0102.Text = StrConv(H0102.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0102.Text) Then
            H0102.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0102
            End If
        Else
            H0102.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0102.Text))
        End If


        '全角→半角
        H0111.Text = StrConv(H0111.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0111.Text) Then
            H0111.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0111
            End If
        Else
            H0111.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0111.Text))
        End If


        '全角→半角
        H0112.Text = StrConv(H0112.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0112.Text) Then
            H0112.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0112
            End If
        Else
            H0112.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0112.Text))
        End If


        '全角→半角
        H0121.Text = StrConv(H0121.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0121.Text) Then
            H0121.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0121
            End If
        Else
            H0121.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0121.Text))
        End If


        '全角→半角
        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0122.Text) Then
            H0122.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If


        '全角→半角
        H0131.Text = StrConv(H0131.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0131.Text) Then
            H0131.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0131
            End If
        Else
            H0131.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0131.Text))
        End If


        '全角→半角
        H0132.Text = StrConv(H0132.Text, VbStrConv.Narrow)
        'ゼロパディング
        If Not IsNumeric(H0132.Text) Then
            H0132.Text = 0
            If Not fError Then
                fError = True
                objErrorCtrl = H0132
            End If
        Else
            H0132.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0132.Text))
        End If


        If fError Then
            Call JMsgBox("データチェック", "入力内容を確認して下さい。")
            ' objErrorCtrl cannot be Nothing here, because it is set in the same step that first
            ' sets fError to True.
            objErrorCtrl.Focus()
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds the guarded UPDATE for all 45 amount columns. Decimal.Parse's default style accepts
    ''' group separators, so "1,234" is written as 1234. It relies on Gamen_Check having made the
    ''' editable boxes parseable. gupdchk(0) must already hold the new stamp and gupdchk(1) the
    ''' stamp read with the row.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim rtn As String = "UPDATE HENY051 SET "
        rtn = rtn & " H0011 =  " & Decimal.Parse(H0011.Text).ToString
        rtn = rtn & ",H0012 =  " & Decimal.Parse(H0012.Text).ToString
        ' H0013 and the other ReadOnly columns are written back unchanged from the text Gamen_Set
        ' displayed.
        rtn = rtn & ",H0013 =  " & Decimal.Parse(H0013.Text).ToString
        rtn = rtn & ",H0021 =  " & Decimal.Parse(H0021.Text).ToString
        rtn = rtn & ",H0022 =  " & Decimal.Parse(H0022.Text).ToString
        rtn = rtn & ",H0023 =  " & Decimal.Parse(H0023.Text).ToString
        rtn = rtn & ",H0031 =  " & Decimal.Parse(H0031.Text).ToString
        rtn = rtn & ",H0032 =  " & Decimal.Parse(H0032.Text).ToString
        rtn = rtn & ",H0033 =  " & Decimal.Parse(H0033.Text).ToString
        rtn = rtn & ",H0041 =  " & Decimal.Parse(H0041.Text).ToString
        rtn = rtn & ",H0042 =  " & Decimal.Parse(H0042.Text).ToString
        rtn = rtn & ",H0043 =  " & Decimal.Parse(H0043.Text).ToString
        rtn = rtn & ",H0051 =  " & Decimal.Parse(H0051.Text).ToString
        rtn = rtn & ",H0052 =  " & Decimal.Parse(H0052.Text).ToString
        rtn = rtn & ",H0053 =  " & Decimal.Parse(H0053.Text).ToString
        rtn = rtn & ",H0061 =  " & Decimal.Parse(H0061.Text).ToString
        rtn = rtn & ",H0062 =  " & Decimal.Parse(H0062.Text).ToString
        rtn = rtn & ",H0063 =  " & Decimal.Parse(H0063.Text).ToString
        rtn = rtn & ",H0071 =  " & Decimal.Parse(H0071.Text).ToString
        rtn = rtn & ",H0072 =  " & Decimal.Parse(H0072.Text).ToString
        rtn = rtn & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        rtn = rtn & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        rtn = rtn & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        rtn = rtn & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        rtn = rtn & ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        rtn = rtn & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        rtn = rtn & ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        rtn = rtn & ",H0101 =  " & Decimal.Parse(H0101.Text).ToString
        rtn = rtn & ",H0102 =  " & Decimal.Parse(H0102.Text).ToString
        rtn = rtn & ",H0103 =  " & Decimal.Parse(H0103.Text).ToString
        rtn = rtn & ",H0111 =  " & Decimal.Parse(H0111.Text).ToString
        rtn = rtn & ",H0112 =  " & Decimal.Parse(H0112.Text).ToString
        rtn = rtn & ",H0113 =  " & Decimal.Parse(H0113.Text).ToString
        rtn = rtn & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        rtn = rtn & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        rtn = rtn & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        rtn = rtn & ",H0131 =  " & Decimal.Parse(H0131.Text).ToString
        rtn = rtn & ",H0132 =  " & Decimal.Parse(H0132.Text).ToString
        rtn = rtn & ",H0133 =  " & Decimal.Parse(H0133.Text).ToString
        rtn = rtn & ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        rtn = rtn & ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        rtn = rtn & ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        rtn = rtn & ",H0151 =  " & Decimal.Parse(H0151.Text).ToString
        rtn = rtn & ",H0152 =  " & Decimal.Parse(H0152.Text).ToString
        rtn = rtn & ",H0153 =  " & Decimal.Parse(H0153.Text).ToString
        ' The new stamp written in this same statement is what the next guarded update must match.
        rtn = rtn & ",UPDCHK = '" & gupdchk(0) & "'"
        rtn = rtn & "  where " & "NENDO =  '" & gﾈﾝﾄﾞ & "' " & " and " & " TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString & " " & " and " & " HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and " & " HCD between 300 and 887"
        ' Matching on the old stamp means the statement touches the row only if no other save has
        ' replaced UPDCHK since it was read. Otherwise it changes zero rows.
        rtn = rtn & " AND UPDCHK = '" & gupdchk(1) & "';"
        Return rtn
    End Function

    ''' <summary>
    ''' Validation happens before any connection is opened, so a bad entry costs no database work.
    ''' The stamps are saved first because Data_Update(db) writes the new stamp into gupdchk and the
    ''' session before the commit.
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        Dim db As New OdbcDbIf '                          データベースクラス
        Dim svgupdchk() As String = {String.Empty, String.Empty, String.Empty}


        '自身のメソッド名称を取得
        Dim FncName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
        'エラーチェック
        If Gamen_Check() = False Then
            Exit Sub
        End If

        svgupdchk(0) = gupdchk(0)
        svgupdchk(1) = gupdchk(1)
        svgupdchk(2) = gupdchk(2)
        ' The update, the history record through ClsKousin.H04更 and the reload share one
        ' connection and transaction, so a failure in any of them also undoes the update. The
        ' reload refreshes gupdchk(1) to the stamp just written. Clearing the back button's
        ' confirmation marks the page as registered, which is the test 戻るボタン_Click uses.
        Try
            'データベース接続
            db.Connect("kokuho")

            'トランザクション開始
            db.BeginTransaction()


            '更新
            Call Data_Update(db)


            '更新履歴を登録する
            Call New ClsKousin(db) With {
                .gﾈﾝﾄﾞ = Me.gﾈﾝﾄﾞ,
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
                }.H04更(0)

            '再読込
            Call Data_Set(db)

            'トランザクション終了
            db.CommitTransaction()
            '戻るボタンのメッセージを解除
            戻るボタン.OnClientClick = ""

            '完了メッセージ
            Call JMsgBox("データ登録", "入力したデータを登録しました。")

            'フォーカス
            戻るボタン.Focus()

        Catch ex As Exception
            ' Puts the pre-update stamps back into the array and the session, since after the
            ' rollback the row still carries the old UPDCHK. Without this, the next attempt would
            ' look for the discarded stamp and be refused as another user's change.
            gupdchk(0) = String.Empty
            gupdchk(1) = svgupdchk(1)
            gupdchk(2) = svgupdchk(2)
            Session("UpdChk") = gupdchk
            'トランザクション異常終了
            db.RollbackTransaction()

            'ログ出力
            Dim IPAddress As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim BrowserInfo As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPAddress, BrowserInfo, guserid, "H04画", FncName, ex.Source, ex.Message))

            'システムエラーメッセージ
            Call JMsgBox(FncName, ex.Message)

        Finally
            'データベース切断
            db.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the year's PDF in a new window; for a gﾈﾝﾄﾞ in 2021 the path is
    ''' "PDF/H040000_2021.pdf".
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click
        '仕様
        Call Window_Open("PDF/H040000_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' Leaves for gmenu, or for HMENU1.aspx when gmenu is empty. When locked it redirects at once,
    ''' and since Response.Redirect ends the response nothing below runs. Otherwise an empty
    ''' OnClientClick, left by a successful registration, selects the completion path, and a
    ''' non-empty one selects the cancel path.
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        'ロック中なら何もせず戻る
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        If 戻るボタン.OnClientClick = "" Then
            Dim hn As New ClsHan
            ' Passes the key, then 0, 0 and the bounds 300 and 887, the same HCD range the queries
            ' use. The log entry that follows records a completed input.
            hn.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式４", "")
        Else
            'データの削除
            Dim db As New OdbcDbIf
            Dim StrSql As String = "Delete From HENY051 Where NENDO ='" & gﾈﾝﾄﾞ & "'" & " And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' FLG02 is looked up for the same key, and the row is deleted only when it is 0. The
            ' delete's condition has no HCD range.
            Dim val As Decimal = cm.Refer2("変更有無表", "FLG02", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If val = 0 Then
                Try
                    db.Connect("kokuho")
                    db.ExecuteSql5(StrSql, -1)
                Finally
                    ' The connection is closed and released whether or not the delete succeeds. An
                    ' exception from the delete still propagates out of this handler.
                    db.Disconnect()
                    db.Dispose()
                End Try
            End If
            ' Logged as a cancellation whether or not a row was deleted.
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式４（キャンセル）", "")
        End If

        '戻る
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If
    End Sub

    ''' <summary>
    ''' Opens pName in a new browser window through a startup script. Scripts registered with the
    ''' same type and key are emitted once. The random key, 0 to 99998 padded to five digits (42
    ''' gives "Key00042"), lets several calls in one response each register unless two keys
    ''' coincide.
    ''' </summary>
    Private Sub Window_Open(pName As String, Optional pTitle As String = "印刷画面")

        Dim rnd As New Random
        Dim ran As Integer = rnd.Next(99999)

        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & ran.ToString("00000"), "<script type='text/javascript'>window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub

    ''' <summary>
    ''' Shows an alert with pMsg1 and pMsg2 on separate lines; the "\n" inside the script string
    ''' gives the break. pMsg2 has its backslashes doubled and CR, LF and both quote characters
    ''' removed, so it stays inside the single-quoted script string. The key "Mess1" is fixed, so
    ''' within one response only the first call produces an alert.
    ''' </summary>
    Private Sub JMsgBox(pMsg1 As String, pMsg2 As String)

        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Me.GetType, "Mess1", "<script type='text/javascript'>alert('" & pMsg1 & "\n" & pMsg2 & "'); </script>")

    End Sub
End Class
