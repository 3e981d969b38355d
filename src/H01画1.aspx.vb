' Code-behind for an ASP.NET page that shows one HENY01 row as formatted number boxes. The row is
' keyed by the session's fiscal-year date, prefecture number and insurer number; the page leaves
' six boxes writable and writes every box back. Page_Load copies the session Param_Struct into
' fields, and on first load marks boxes read-only, fills the headings and calls Data_Set, which
' runs Sql_Select_Set and hands the row to Gamen_Set. 登録ボタン_Click validates with Gamen_Check, then
' inside one ODBC transaction runs Data_Update, ClsKousin.H01更1 and Data_Set, so the screen shows
' the saved row. Concurrent edits are caught through the UPDCHK stamp kept in gupdchk and
' Session("UpdChk"): reads store the row's stamp, and updates require it to be unchanged and write
' a fresh one.
Imports System.Data.Odbc

Public Class H01画1
    Inherits System.Web.UI.Page

    '共通クラス
    Dim guserid As String
    ''' <summary>
    ''' Together with gﾈﾝﾄﾞ, this number and gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ form the row key (NENDO, TCD, HCD) used by
    ''' the SELECT, UPDATE and DELETE on this page.
    ''' </summary>
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer
    Dim gﾈﾝｹﾞﾂ As Date   'システムコントロールマスタ.システム年月のみ使用
    ''' <summary>
    ''' Fiscal-year date. It goes into SQL as quoted text in its default string form, and it also
    ''' drives the heading, the PDF name and the branch taken in 戻るボタン_Click.
    ''' </summary>
    Dim gﾈﾝﾄﾞ As Date
    Dim gdiv As Integer
    Dim gmenu As String
    Dim gikbn1 As Integer
    Dim gikbn2 As Integer
    Dim gikbn3 As Integer
    Dim gskbn1 As String
    Dim gskbn2 As String
    Dim gskbn3 As String
    Dim gchkkey As String
    ''' <summary>
    ''' Update-check stamps shared through Session("UpdChk"). Slot 0 holds the stamp about to be
    ''' written, slot 1 the stamp last read from or written to UPDCHK, and slot 2 is only saved and
    ''' restored by 登録ボタン_Click. The array has nine slots, but only these three are touched here.
    ''' </summary>
    Dim gupdchk(8) As String
    Dim cm As New ClsCommon()
    ''' <summary>
    ''' Replaced in Page_Load by the Param_Struct in Session("Param"); Data_Check writes it back
    ''' after changing gikbn1.
    ''' </summary>
    Dim pm As New ClsCommon.Param_Struct()

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Response.Redirect with one argument ends the request, so the field copying below runs
        ' only when the session still holds the parameters.
        If (Session("Param") Is Nothing) Then
            Response.Redirect("../VELDANIA/login.aspx?mode=timeout")
        Else
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        '共通クラス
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

        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") + gﾈﾝｹﾞﾂ.ToString("yyyyMM") + gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") + gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") + gdiv.ToString("d2")

        '同一チェック
        If (Not Session("UpdChk") Is Nothing) Then
            gupdchk = CType(Session("UpdChk"), String())
        End If

        ' Everything below runs only on the first request. The read-only flags, OnClientClick and
        ' texts set here are carried across postbacks by view state.
        If (Not IsPostBack) Then

            '戻るボタンチェック
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' With gLock = 1 the page is view-only: registration and checking are hidden, and the
            ' back button needs no confirmation.
            If pm.gLock = 1 Then
                '登録ボタンを無効
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            '解除
            NENDO.ReadOnly = True
            NENDO.Visible = False
            ' H0092, H0093, H0122, H0123, H0142 and H0143 are left out of this list. They are
            ' exactly the boxes Gamen_Check validates; the rest are only displayed and sent back
            ' with the same value.
            H0071.ReadOnly = True
            H0073.ReadOnly = True
            H0074.ReadOnly = True
            H0075.ReadOnly = True
            H0066.ReadOnly = True
            H0081.ReadOnly = True
            H0082.ReadOnly = True
            H0083.ReadOnly = True
            H0084.ReadOnly = True
            H0085.ReadOnly = True
            H0091.ReadOnly = True
            H0094.ReadOnly = True
            H0095.ReadOnly = True
            H0141.ReadOnly = True
            H0144.ReadOnly = True
            H0145.ReadOnly = True
            H0121.ReadOnly = True
            H0124.ReadOnly = True
            H0125.ReadOnly = True
            H0171.ReadOnly = True
            H0172.ReadOnly = True
            H0173.ReadOnly = True
            H0174.ReadOnly = True
            H0175.ReadOnly = True
            H0309.ReadOnly = True
            'フォーカスイベント
            NENDO.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole text on focus lets a new value replace the old one in a single
            ' entry.
            H0071.Attributes.Add("onfocus", "this.select();")
            H0073.Attributes.Add("onfocus", "this.select();")
            H0074.Attributes.Add("onfocus", "this.select();")
            H0075.Attributes.Add("onfocus", "this.select();")
            H0066.Attributes.Add("onfocus", "this.select();")
            H0081.Attributes.Add("onfocus", "this.select();")
            H0082.Attributes.Add("onfocus", "this.select();")
            H0083.Attributes.Add("onfocus", "this.select();")
            H0084.Attributes.Add("onfocus", "this.select();")
            H0085.Attributes.Add("onfocus", "this.select();")
            H0091.Attributes.Add("onfocus", "this.select();")
            H0092.Attributes.Add("onfocus", "this.select();")
            H0093.Attributes.Add("onfocus", "this.select();")
            H0094.Attributes.Add("onfocus", "this.select();")
            H0095.Attributes.Add("onfocus", "this.select();")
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
            H0309.Attributes.Add("onfocus", "this.select();")
            '見出し年度設定
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) + "年度"
            '都道府県設定
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            ' TCD.Text is the code padded to two digits, e.g. 1 becomes "01", and it is placed
            ' unquoted, so the condition reads TCD = 01.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            '保険者設定
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            ' Same pattern with three digits: insurer 5 gives "005" and the condition HCD = 005.
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")
            'データセット
            Data_Set()

            '入力エリアのフォーカス
            For Each c As Object In Page.Controls
                ' The search goes two levels deep, covering top-level controls and their direct
                ' children. Exit For ends only the scan of the current container, so later
                ' containers are still scanned.
                For Each ctl As Object In c.Controls
                    If (ctl.GetType.ToString = "System.Web.UI.WebControls.TextBox") Then
                        If ctl.Visible = True And ctl.ReadOnly = False Then
                            ctl.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If

    End Sub


    ''' <summary>
    ''' Standalone load: opens its own "kokuho" connection, reads the first row returned by
    ''' Sql_Select_Set and fills the screen through Gamen_Set. No matching row still returns True
    ''' and leaves the boxes untouched. Any exception is shown with JMsgBox and the result stays
    ''' False; the reader and connection are released in Finally on both paths.
    ''' </summary>
    Private Function Data_Set() As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim StrSql As String = ""
        Dim dbWK As New OdbcDbIf()

        Data_Set = False
        StrSql = Sql_Select_Set()

        Try
            dbWK.Connect("kokuho")
            Rd = dbWK.ExecuteSql2(StrSql, -1)
            If Rd.HasRows Then
                Rd.Read()
                '画面表示
                Gamen_Set(Rd)
            End If
            Data_Set = True
        Catch ex As Exception
            JMsgBox("Data_Set", ex.Message)
        Finally
            If Rd IsNot Nothing Then Rd.Dispose()
            dbWK.Disconnect()
        End Try

    End Function

    ''' <summary>
    ''' Transaction variant used by 登録ボタン_Click. It runs on the caller's connection without opening
    ''' or closing it, logs a failure with client address, browser and user, then rethrows so the
    ''' caller can roll back.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean

        Dim Rd As OdbcDataReader = Nothing
        Dim StrSql As String = ""
        Data_Set = False
        Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        StrSql = Sql_Select_Set()

        Try
            Rd = db.ExecuteSql2(StrSql, -1)
            If Rd.HasRows Then
                Rd.Read()
                '画面表示
                Gamen_Set(Rd)
            End If
            Rd.Dispose()
            Data_Set = True
        Catch ex As Exception
            Dim ClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ClientBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ClientIP, ClientBrowser, guserid, "H01画1", ProcName, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Standalone update in its own transaction. The new stamp goes into gupdchk(0) first because
    ''' Sql_Update_Set_01 writes it to UPDCHK. Session is advanced only after the commit, so a
    ''' failed attempt keeps the old stamp in slot 1.
    ''' </summary>
    Private Function Data_Update() As Boolean

        Dim StrSql As String = ""
        Dim dbWK As New OdbcDbIf()
        Dim tran_flg As Boolean = False

        Data_Update = False

        Dim dtToday As DateTime = DateTime.Now
        ' The stamp is the 19-character "yyyy/MM/dd HH:mm:ss" text followed by the millisecond
        ' count padded to three digits. Substring(0, 20) keeps only the first digit of that count,
        ' so 789 ms adds "7" and 5 ms adds "0". The count always has three digits, so the string is
        ' never shorter than 20.
        gupdchk(0) = dtToday.ToString("yyyy/MM/dd HH:mm:ss") & dtToday.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try
            dbWK.Connect("kokuho")
            ' Set only after Connect succeeds: a failed connection is not rolled back, but a
            ' failure in BeginTransaction or later is.
            tran_flg = True

            dbWK.BeginTransaction()

            StrSql = Sql_Update_Set_01()
            ' The WHERE clause matches only while UPDCHK still equals gupdchk(1). A zero result is
            ' reported as another user's change, and the Catch rolls back.
            If (dbWK.ExecuteSql5(StrSql, -1)) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            dbWK.CommitTransaction()
            dbWK.Disconnect()

            ' Slot 1 now equals the stamp stored in the row, so a second save in the same session
            ' still matches.
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            If tran_flg = True Then
                dbWK.RollbackTransaction()
                dbWK.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Caller-transaction variant with the same stamp handling, but commit and rollback are left to
    ''' the caller. Session is updated before the commit, so 登録ボタン_Click restores the stamps itself
    ''' when its transaction fails.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean

        Dim StrSql As String = ""
        Data_Update = False
        Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        Dim dtToday As DateTime = DateTime.Now
        gupdchk(0) = dtToday.ToString("yyyy/MM/dd HH:mm:ss") & dtToday.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)
        Try

            StrSql = Sql_Update_Set_01()
            If (db.ExecuteSql5(StrSql, -1)) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            Data_Update = True
        Catch ex As Exception
            Dim ClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ClientBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ClientIP, ClientBrowser, guserid, "H01画1", ProcName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Runs the server-side consistency check through ClsCheck. It clears the error markers and the
    ''' error work tables, runs H01CHK1 and HJERR作, then sets a marker to "ERR" for each listed
    ''' error code found in HJERR with 正誤 = '×'. On success it stores pm with gikbn1 = 1 in the
    ''' session and opens the error print page in a new window. ClsCheck is opened before the Try,
    ''' so only later failures reach JMsgBox, and Close runs in Finally.
    ''' </summary>
    Private Function Data_Check() As Boolean

        Data_Check = False
        Dim dbSQL As New ClsCheck()
        dbSQL.Open()
        dbSQL.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        dbSQL.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        dbSQL.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        dbSQL.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        dbSQL.gdiv = gdiv

        Try

            ' Markers are cleared first, so a marker from an earlier check disappears once its
            ' error is gone.
            H0061MK.Text = ""
            H0063MK.Text = ""
            H0064MK.Text = ""
            H0065MK.Text = ""
            H0081MK.Text = ""
            H0121MK.Text = ""
            H0141MK.Text = ""

            'エラーワークテーブル削除
            dbSQL.HJERR削()
            dbSQL.HJERRW削()

            ' Order matters here: the work tables are emptied, then filled by H01CHK1 and HJERR作,
            ' and only then queried by Exist below.
            dbSQL.H01CHK1(0)

            'H JOINT 統合 エラー
            dbSQL.HJERR作(7)

            ' Each error code maps to one marker; for example, an EH01006 row marked '×' flags
            ' H0081MK.
            If dbSQL.Exist(1, "EH01001", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0061MK.Text = "ERR"
            End If
            If dbSQL.Exist(1, "EH01003", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0063MK.Text = "ERR"
            End If
            If dbSQL.Exist(1, "EH01004", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0064MK.Text = "ERR"
            End If
            If dbSQL.Exist(1, "EH01005", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0065MK.Text = "ERR"
            End If


            If dbSQL.Exist(1, "EH01006", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0081MK.Text = "ERR"
            End If

            If dbSQL.Exist(1, "EH01011", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0121MK.Text = "ERR"
            End If

            If dbSQL.Exist(1, "EH01012", "HJERR", "ERRCD", "正誤 = '×' ") = True Then
                H0141MK.Text = "ERR"
            End If

            'メッセージ更新
            pm.gikbn1 = 1
            ' Written back so gikbn1 = 1 is already in the session when HPRINT.aspx is requested
            ' by the window opened next.
            Session("Param") = pm
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")
            Data_Check = True

        Catch ex As Exception
            JMsgBox("Data_Check", ex.Message)
            Exit Function
        Finally
            dbSQL.Close()
        End Try


    End Function

    ''' <summary>
    ''' Builds the SELECT for this page's one HENY01 row. NENDO is quoted date text, TCD and HCD are
    ''' unquoted numbers, and HCD must also lie between 1 and 299, so an insurer outside that range
    ''' finds no row and the boxes keep their markup values. Every column gets a tb1_ alias that
    ''' Gamen_Set reads by name, so a new column has to be added in both places.
    ''' </summary>
    Private Function Sql_Select_Set() As String

        Dim StrSql As String = ""
        StrSql = "select "
        StrSql = StrSql & " tb1.NENDO as tb1_NENDO"
        StrSql = StrSql & ",tb1.TCD as tb1_TCD"
        StrSql = StrSql & ",tb1.HCD as tb1_HCD"

        StrSql = StrSql & ",tb1.H0092 as tb1_H0092"
        StrSql = StrSql & ",tb1.H0122 as tb1_H0122"
        StrSql = StrSql & ",tb1.H0093 as tb1_H0093"
        StrSql = StrSql & ",tb1.H0123 as tb1_H0123"
        StrSql = StrSql & ",tb1.H0142 as tb1_H0142"
        StrSql = StrSql & ",tb1.H0143 as tb1_H0143"
        StrSql = StrSql & ",tb1.H0071 as tb1_H0071"
        StrSql = StrSql & ",tb1.H0073 as tb1_H0073"
        StrSql = StrSql & ",tb1.H0074 as tb1_H0074"
        StrSql = StrSql & ",tb1.H0075 as tb1_H0075"
        StrSql = StrSql & ",tb1.H0066 as tb1_H0066"
        StrSql = StrSql & ",tb1.H0081 as tb1_H0081"
        StrSql = StrSql & ",tb1.H0082 as tb1_H0082"
        StrSql = StrSql & ",tb1.H0083 as tb1_H0083"
        StrSql = StrSql & ",tb1.H0084 as tb1_H0084"
        StrSql = StrSql & ",tb1.H0085 as tb1_H0085"
        StrSql = StrSql & ",tb1.H0091 as tb1_H0091"
        StrSql = StrSql & ",tb1.H0094 as tb1_H0094"
        StrSql = StrSql & ",tb1.H0095 as tb1_H0095"
        StrSql = StrSql & ",tb1.H0141 as tb1_H0141"
        StrSql = StrSql & ",tb1.H0144 as tb1_H0144"
        StrSql = StrSql & ",tb1.H0145 as tb1_H0145"
        StrSql = StrSql & ",tb1.H0121 as tb1_H0121"
        StrSql = StrSql & ",tb1.H0124 as tb1_H0124"
        StrSql = StrSql & ",tb1.H0125 as tb1_H0125"
        StrSql = StrSql & ",tb1.H0171 as tb1_H0171"
        StrSql = StrSql & ",tb1.H0172 as tb1_H0172"
        StrSql = StrSql & ",tb1.H0173 as tb1_H0173"
        StrSql = StrSql & ",tb1.H0174 as tb1_H0174"
        StrSql = StrSql & ",tb1.H0175 as tb1_H0175"
        StrSql = StrSql & ",tb1.H0309 as tb1_H0309"
        StrSql = StrSql & ",tb1.UPDCHK as tb1_UPDCHK"

        StrSql = StrSql & " from HENY01 as tb1"

        ' gﾈﾝﾄﾞ is concatenated as a Date, so its text follows the current culture's default date
        ' format. Sql_Update_Set_01 and the DELETE in 戻るボタン_Click build the key the same way.
        StrSql = StrSql & "  where tb1.NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        StrSql = StrSql & " and " & " tb1.TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        StrSql = StrSql & " and " & " tb1.HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  tb1.HCD between 001 and 299"

        StrSql = StrSql & ";"
        Return StrSql

    End Function

    ''' <summary>
    ''' Copies one row into the boxes. Numeric columns get thousands separators and a DBNull shows
    ''' "0", e.g. 1234567 becomes "1,234,567" and 0 stays "0". It also loads the row's UPDCHK into
    ''' slot 1 and clears slot 0, which prepares the next UPDATE.
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As OdbcDataReader) As Boolean

        ' IIf evaluates both arms, so String.Format also runs when the value is DBNull; that
        ' result is then discarded in favour of "0".
        H0071.Text = IIf(Not IsDBNull(Rd("tb1_H0071")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0071")), "0").ToString
        H0073.Text = IIf(Not IsDBNull(Rd("tb1_H0073")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0073")), "0").ToString
        H0074.Text = IIf(Not IsDBNull(Rd("tb1_H0074")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0074")), "0").ToString
        H0075.Text = IIf(Not IsDBNull(Rd("tb1_H0075")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0075")), "0").ToString
        H0066.Text = IIf(Not IsDBNull(Rd("tb1_H0066")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0066")), "0").ToString
        H0081.Text = IIf(Not IsDBNull(Rd("tb1_H0081")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0081")), "0").ToString
        H0082.Text = IIf(Not IsDBNull(Rd("tb1_H0082")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0082")), "0").ToString
        H0083.Text = IIf(Not IsDBNull(Rd("tb1_H0083")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0083")), "0").ToString
        H0084.Text = IIf(Not IsDBNull(Rd("tb1_H0084")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0084")), "0").ToString
        H0085.Text = IIf(Not IsDBNull(Rd("tb1_H0085")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0085")), "0").ToString
        H0091.Text = IIf(Not IsDBNull(Rd("tb1_H0091")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0091")), "0").ToString
        '計算　H0092
        H0092.Text = IIf(Not IsDBNull(Rd("tb1_H0092")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0092")), "0").ToString
        '計算　H0093
        H0093.Text = IIf(Not IsDBNull(Rd("tb1_H0093")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0093")), "0").ToString
        H0094.Text = IIf(Not IsDBNull(Rd("tb1_H0094")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0094")), "0").ToString
        H0095.Text = IIf(Not IsDBNull(Rd("tb1_H0095")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0095")), "0").ToString
        H0141.Text = IIf(Not IsDBNull(Rd("tb1_H0141")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0141")), "0").ToString
        '計算　H0142
        H0142.Text = IIf(Not IsDBNull(Rd("tb1_H0142")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0142")), "0").ToString

        '計算　H0143
        H0143.Text = IIf(Not IsDBNull(Rd("tb1_H0143")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0143")), "0").ToString
        H0144.Text = IIf(Not IsDBNull(Rd("tb1_H0144")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0144")), "0").ToString
        H0145.Text = IIf(Not IsDBNull(Rd("tb1_H0145")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0145")), "0").ToString
        H0121.Text = IIf(Not IsDBNull(Rd("tb1_H0121")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0121")), "0").ToString
        '計算　H0122
        H0122.Text = IIf(Not IsDBNull(Rd("tb1_H0122")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0122")), "0").ToString
        '計算　H0123
        H0123.Text = IIf(Not IsDBNull(Rd("tb1_H0123")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0123")), "0").ToString
        H0124.Text = IIf(Not IsDBNull(Rd("tb1_H0124")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0124")), "0").ToString
        H0125.Text = IIf(Not IsDBNull(Rd("tb1_H0125")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0125")), "0").ToString
        H0171.Text = IIf(Not IsDBNull(Rd("tb1_H0171")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0171")), "0").ToString
        H0172.Text = IIf(Not IsDBNull(Rd("tb1_H0172")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0172")), "0").ToString
        H0173.Text = IIf(Not IsDBNull(Rd("tb1_H0173")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0173")), "0").ToString
        H0174.Text = IIf(Not IsDBNull(Rd("tb1_H0174")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0174")), "0").ToString
        H0175.Text = IIf(Not IsDBNull(Rd("tb1_H0175")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0175")), "0").ToString
        ' H0309 is text rather than a number, so it gets no formatting and defaults to an empty
        ' string.
        H0309.Text = IIf(Not IsDBNull(Rd("tb1_H0309")), Rd("tb1_H0309"), "").ToString

        '更新チェック用キー値セット
        gupdchk(0) = ""
        ' Slot 1 takes the stored stamp, so the next UPDATE matches only this exact version of the
        ' row.
        gupdchk(1) = Rd("tb1_UPDCHK")
        Session("UpdChk") = gupdchk
        Gamen_Set = True

    End Function

    ''' <summary>
    ''' Validates the six writable boxes in a fixed order. Each value is first narrowed from
    ''' full-width to half-width, e.g. "１２３４" becomes "1234" and is then shown as "1,234". A
    ''' non-numeric box is reset to "0"; the first such box gets focus after a single alert, and the
    ''' method returns False so no update runs.
    ''' </summary>
    Private Function Gamen_Check() As Boolean

        Dim rtn As Boolean = False
        Dim focusobj As TextBox = Nothing
        ' Numeric test used by every box below. It accepts the same text that Decimal.Parse reads
        ' (Number style, current culture), so the formatting step only ever sees text it can parse.
        Dim parsedValue As Decimal
        Dim IsNumeric As Func(Of String, Boolean) = Function(s As String) Decimal.TryParse(s, parsedValue)

        H0092.Text = StrConv(H0092.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0092.Text) Then
            ' Assigning the Integer 0 to Text relies on implicit conversion, leaving the text "0".
            H0092.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0092
            End If
        Else
            H0092.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0092.Text))
        End If
        H0093.Text = StrConv(H0093.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0093.Text) Then
            H0093.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0093
            End If
        Else
            H0093.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0093.Text))
        End If
        H0142.Text = StrConv(H0142.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0142.Text) Then
            H0142.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0142
            End If
        Else
            H0142.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0142.Text))
        End If
        H0143.Text = StrConv(H0143.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0143.Text) Then
            H0143.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0143
            End If
        Else
            H0143.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0143.Text))
        End If

        H0122.Text = StrConv(H0122.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0122.Text) Then
            H0122.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0122
            End If
        Else
            H0122.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0122.Text))
        End If
        H0123.Text = StrConv(H0123.Text, VbStrConv.Narrow, 0)
        If Not IsNumeric(H0123.Text) Then
            H0123.Text = 0
            If rtn = False Then
                rtn = True
                focusobj = H0123
            End If
        Else
            H0123.Text = String.Format("{0:###,###,###,##0}", Decimal.Parse(H0123.Text))
        End If

        ' focusobj is set whenever rtn becomes True, so Focus is never called on Nothing.
        If (rtn) Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            focusobj.Focus()
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Builds the guarded UPDATE. Display text goes back through Decimal.Parse, which accepts the
    ''' thousands separators added by Gamen_Set and Gamen_Check, e.g. "1,234,567" becomes 1234567.
    ''' The read-only boxes were formatted by Gamen_Set, so they parse the same way; H0309 is quoted
    ''' after passing through cm.SanitizeSQL.
    ''' </summary>
    Private Function Sql_Update_Set_01() As String
        Dim StrSql As String = ""
        StrSql = "UPDATE HENY01 SET "

        StrSql = StrSql & " H0071 =  " & Decimal.Parse(H0071.Text).ToString
        StrSql = StrSql & ",H0073 =  " & Decimal.Parse(H0073.Text).ToString
        StrSql = StrSql & ",H0074 =  " & Decimal.Parse(H0074.Text).ToString
        StrSql = StrSql & ",H0075 =  " & Decimal.Parse(H0075.Text).ToString
        StrSql = StrSql & ",H0066 =  " & Decimal.Parse(H0066.Text).ToString
        StrSql = StrSql & ",H0081 =  " & Decimal.Parse(H0081.Text).ToString
        StrSql = StrSql & ",H0082 =  " & Decimal.Parse(H0082.Text).ToString
        StrSql = StrSql & ",H0083 =  " & Decimal.Parse(H0083.Text).ToString
        StrSql = StrSql & ",H0084 =  " & Decimal.Parse(H0084.Text).ToString
        StrSql = StrSql & ",H0085 =  " & Decimal.Parse(H0085.Text).ToString
        StrSql = StrSql & ",H0091 =  " & Decimal.Parse(H0091.Text).ToString
        StrSql = StrSql & ",H0092 =  " & Decimal.Parse(H0092.Text).ToString
        StrSql = StrSql & ",H0093 =  " & Decimal.Parse(H0093.Text).ToString
        StrSql = StrSql & ",H0094 =  " & Decimal.Parse(H0094.Text).ToString
        StrSql = StrSql & ",H0095 =  " & Decimal.Parse(H0095.Text).ToString
        StrSql = StrSql & ",H0141 =  " & Decimal.Parse(H0141.Text).ToString
        StrSql = StrSql & ",H0142 =  " & Decimal.Parse(H0142.Text).ToString
        StrSql = StrSql & ",H0143 =  " & Decimal.Parse(H0143.Text).ToString
        StrSql = StrSql & ",H0144 =  " & Decimal.Parse(H0144.Text).ToString
        StrSql = StrSql & ",H0145 =  " & Decimal.Parse(H0145.Text).ToString
        StrSql = StrSql & ",H0121 =  " & Decimal.Parse(H0121.Text).ToString
        StrSql = StrSql & ",H0122 =  " & Decimal.Parse(H0122.Text).ToString
        StrSql = StrSql & ",H0123 =  " & Decimal.Parse(H0123.Text).ToString
        StrSql = StrSql & ",H0124 =  " & Decimal.Parse(H0124.Text).ToString
        StrSql = StrSql & ",H0125 =  " & Decimal.Parse(H0125.Text).ToString
        StrSql = StrSql & ",H0171 =  " & Decimal.Parse(H0171.Text).ToString
        StrSql = StrSql & ",H0172 =  " & Decimal.Parse(H0172.Text).ToString
        StrSql = StrSql & ",H0173 =  " & Decimal.Parse(H0173.Text).ToString
        StrSql = StrSql & ",H0174 =  " & Decimal.Parse(H0174.Text).ToString
        StrSql = StrSql & ",H0175 =  " & Decimal.Parse(H0175.Text).ToString
        StrSql = StrSql & ",H0309 = '" & cm.SanitizeSQL(H0309.Text) & "'"
        ' The new stamp comes from gupdchk(0), which both Data_Update overloads fill before
        ' calling this.
        StrSql = StrSql & ",UPDCHK = '" & gupdchk(0) & "'"

        StrSql = StrSql & "  where NENDO = " & " '" & gﾈﾝﾄﾞ & "' "
        StrSql = StrSql & " and " & " TCD = " & " " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString
        StrSql = StrSql & " and " & " HCD = " & " " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString & " and  HCD between 001 and 299"

        ' The row matches only if UPDCHK still holds the stamp read earlier; otherwise zero rows
        ' change.
        StrSql = StrSql & " AND UPDCHK = '" & gupdchk(1) & "';"
        Return StrSql
    End Function

    Protected Sub ﾁｪｯｸボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ﾁｪｯｸボタン.Click
        Data_Check()
    End Sub

    ''' <summary>
    ''' Saves the screen: validates first, then runs Data_Update, the H01 step in ClsKousin and a
    ''' reload through Data_Set in one transaction, committing only when all three succeed. The
    ''' Boolean from Data_Update is not checked; failures arrive as exceptions. After success the
    ''' back button loses its confirm, which also switches 戻るボタン_Click to its registered path.
    ''' </summary>
    Protected Sub 登録ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 登録ボタン.Click

        Dim dbSQL As New OdbcDbIf()
        Dim keepupdchk() As String = {String.Empty, String.Empty, String.Empty}

        Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        If (Gamen_Check() = False) Then
            Return
        End If
        ' Stamps are copied before the transaction because Data_Update and Gamen_Set change
        ' gupdchk and the session during it.
        keepupdchk(0) = gupdchk(0)
        keepupdchk(1) = gupdchk(1)
        keepupdchk(2) = gupdchk(2)
        '更新ボタン制御

        Try

            dbSQL.Connect("kokuho")
            dbSQL.BeginTransaction()

            '更新
            Data_Update(dbSQL)

            'H01更新処理

            Dim objH01Kousin As New ClsKousin(dbSQL)
            objH01Kousin.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
            objH01Kousin.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
            objH01Kousin.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            objH01Kousin.H01更1(0)

            ' Reloading inside the transaction refreshes the boxes and puts the newly written
            ' UPDCHK into slot 1, ready for another save.
            Data_Set(dbSQL)

            dbSQL.CommitTransaction()

            'キャンセルチェックのOnClientClick解除
            戻るボタン.OnClientClick = ""

            '更新終了メッセージ
            JMsgBox("データ登録", "入力したデータを登録しました。")
            戻るボタン.Focus()

        Catch ex As Exception

            ' After rollback the row keeps its old stamp. Slots 1 and 2 go back to the saved
            ' values and slot 0 is cleared, so a retry matches the row again.
            gupdchk(0) = String.Empty
            gupdchk(1) = keepupdchk(1)
            gupdchk(2) = keepupdchk(2)
            Session("UpdChk") = gupdchk
            dbSQL.RollbackTransaction()
            Dim ClientIP As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim ClientBrowser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ClientIP, ClientBrowser, guserid, "H01画1", ProcName, ex.Source, ex.Message))
            JMsgBox(ProcName, ex.Message)
            Exit Sub

        Finally
            dbSQL.Disconnect()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the formula PDF for the fiscal year; a year N gives PDF/H010000S_N.pdf.
    ''' </summary>
    Protected Sub 仕様ボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 仕様ボタン.Click
        '計算式表示
        Window_Open("PDF/H010000S_" + gﾈﾝﾄﾞ.ToString("yyyy") + ".pdf", "計算式表示")
    End Sub

    ''' <summary>
    ''' Leaves the page for gmenu, or for HMENU1.aspx when gmenu is empty. An empty OnClientClick
    ''' means data was registered on this page, so ClsHan.HS画 runs and a normal log is written. A
    ''' non-empty one means cancel: the HENY01 row is deleted only when FLG30 in 変更有無表 is 0, and a
    ''' cancel log is written.
    ''' </summary>
    Protected Sub 戻るボタン_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 戻るボタン.Click

        ' Redirect ends the request here, so locked pages skip both branches below.
        If pm.gLock = 1 Then
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        If (戻るボタン.OnClientClick = "") Then
            Dim han As New ClsHan
            ' gﾈﾝﾄﾞ is compared with a date given as text. From that date on, the fourth argument
            ' is 1, before it 0, and all other arguments are the same.
            If gﾈﾝﾄﾞ >= "2018/01/01" Then
                han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 1, 0, 1, 887)
            Else
                han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 1, 887)
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１", "")
        Else
            Dim WStr As String

            Dim dbSQL As New OdbcDbIf
            WStr = "Delete From HENY01 Where NENDO ='" & gﾈﾝﾄﾞ & _
                   "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"

            ' The delete runs only when cm.Refer2 returns 0 for this key.
            If cm.Refer2("変更有無表", "FLG30", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "") = 0 Then

                ' Finally releases the connection even if the delete fails; the exception itself
                ' is not caught here.
                Try
                    dbSQL.Connect("kokuho")
                    dbSQL.ExecuteSql5(WStr, -1)
                Finally
                    dbSQL.Disconnect()
                    dbSQL.Dispose()
                End Try
            End If

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　様式１（キャンセル）", "")
        End If
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

    ''' <summary>
    ''' Registers a startup script that opens pName in a new 900 by 750 window named pTitle. The
    ''' random key lets several windows be registered in one response, because a script whose type
    ''' and key are already registered is not added again.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String, Optional ByVal pTitle As String = "印刷画面")
        Dim rn As System.Random = New System.Random()
        Dim key As Integer = rn.Next(99999)
        'rn.Next()で0～99998の範囲の乱数を発生 
        Page.ClientScript.RegisterStartupScript(Page.GetType(), "Key" + key.ToString("00000"), _
                              "<script type='text/javascript'>window.open('" + pName + _
                              "','" + pTitle + _
                              "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')</script>")
    End Sub
    ''' <summary>
    ''' Shows pMsg1 and pMsg2 in a browser alert. pMsg2 has backslashes doubled and line breaks and
    ''' quotes removed, so it stays inside the single-quoted script string. The key is always
    ''' "Mess1", so only the first alert of a response is registered.
    ''' </summary>
    Private Sub JMsgBox(ByVal pMsg1 As String, ByVal pMsg2 As String)
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")
        ClientScript.RegisterClientScriptBlock(Page.GetType(), "Mess1", "<script type='text/javascript'>alert('" + pMsg1 + "\n" + pMsg2 + "'); </script>")
    End Sub

End Class
