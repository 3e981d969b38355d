Option Explicit On

''' <summary>
''' Code-behind for one data-entry screen that edits a single HENK03 row chosen by year, prefecture
''' code and insurer code. Those keys come from the session Param structure. The first request loads
''' and shows the row, and the register button writes it back inside a transaction. The UPDCHK stamp
''' is kept in gupdchk between requests so that an update only succeeds while the row still carries
''' the stamp that was read.
''' </summary>
Public Class HK34画
    Inherits System.Web.UI.Page

#Region " 変数定義 "
    Dim guserid As String                                     'ユーザーid
    Dim gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ As Integer                            '都道府県コード
    Dim gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ As Integer                              '保険者コード
    Dim gﾈﾝｹﾞﾂ As Date                                       '年月
    Dim gﾈﾝﾄﾞ As Date                                        '年度
    ''' <summary>
    ''' Takes its value from pm.gdiv in Page_Load and is formatted as two digits when gchkkey is
    ''' built.
    ''' </summary>
    Dim gdiv As Integer                                      '処理年区分 0:現在処理年度 1:過年度 2:来年度
    Dim gmenu As String                                      '１つ前のメニュー

    Dim gikbn1 As Integer                                    '一広質問区分1
    Dim gikbn2 As Integer                                    '一広質問区分2
    Dim gikbn3 As Integer                                    '一広質問区分3

    Dim gskbn1 As String                                     '事業主体区分
    Dim gskbn2 As String                                     '財政構造区分名
    Dim gskbn3 As String                                     '広域連区分
    ''' <summary>
    ''' Built in Page_Load by concatenating the four-digit year of gﾈﾝﾄﾞ, gﾈﾝｹﾞﾂ as yyyyMM, the
    ''' prefecture code padded to two digits, the insurer code padded to three digits and gdiv
    ''' padded to two digits. For example, prefecture 7, insurer 45 and gdiv 1 contribute "07",
    ''' "045" and "01".
    ''' </summary>
    Dim gchkkey As String                                    '主キー

    ''' <summary>
    ''' New String(8) gives nine slots, indexes 0 to 8. Index 0 holds the stamp being written by the
    ''' pending update, index 1 holds the stamp last read from or written to UPDCHK, and index 2 is
    ''' carried through a failed registration unchanged. Page fields are rebuilt on every request,
    ''' so the array is reloaded from Session("UpdChk") in Page_Load.
    ''' </summary>
    Dim gupdchk() As String = New String(8) {}               '更新チェック用

    ''' <summary>
    ''' This is the page-wide helper instance. Inside the Try block of the register handler, a local
    ''' ClsKousin variable with the same name hides it. That local is out of scope in the Catch
    ''' block, where cm again means this field.
    ''' </summary>
    Private cm As New ClsCommon
    ''' <summary>
    ''' Replaced in Page_Load by the structure stored in Session("Param"), so every handler reads
    ''' the values of the current session.
    ''' </summary>
    Dim pm As ClsCommon.Param_Struct = New ClsCommon.Param_Struct

#End Region

#Region " PAGE LOAD "
    ''' <summary>
    ''' PAGE LOAD
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' Typed as Object so that Controls, Visible, ReadOnly and Focus are resolved at run time
        ' in the focus search below.
        Dim ctl As Object
        Dim cctl As Object

        'sessionが切れたかチェック
        If Session("Param") Is Nothing Then
            ' Redirect with a single argument ends the response, so a timed-out request does not
            ' reach the copy from pm below.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout") 'sessionが切れた場合の処理
        Else
            'PAGE遷移時Commonで再格納されるSessionを呼出時に再格納させる
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If

        ' Copying the session values into fields lets the SQL builders and the button handlers use
        ' them on every postback without reading Session again.
        Me.guserid = pm.guserid                               'ユーザーid
        Me.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ                '都道府県コード
        Me.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ                    '保険者コード
        Me.gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ       '年月
        Me.gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ           '年度
        Me.gdiv = pm.gdiv             '処理年月区分 0:現在処理年月 1:過年度 2:未入稿
        Me.gmenu = pm.gmenu           '１つ前のメニュー
        Me.gikbn1 = pm.gikbn1         '一広質問区分
        Me.gikbn2 = pm.gikbn2         '一広質問区分
        Me.gikbn3 = pm.gikbn3         '一広質問区分
        Me.gskbn1 = pm.gskbn1         '所険者区分
        Me.gskbn2 = pm.gskbn2         '財政構造区分名
        Me.gskbn3 = pm.gskbn3         '広域連区分

        ' The result has a fixed width: 4 year digits, 6 year-month digits, 2 prefecture digits, 3
        ' insurer digits and 2 gdiv digits, for 17 characters in all.
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") &
                  gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & Me.gdiv.ToString("d2")

        'gupdchkにSESSION情報を格納
        If Not Session("UpdChk") Is Nothing Then
            ' Restores the stamps saved by Gamen_Set or by the update path on the previous
            ' request. Without this, the UPDATE condition would compare UPDCHK against an empty
            ' slot.
            gupdchk = DirectCast(Session("UpdChk"), String())
        End If

        ' The setup below runs only on the first request. Postbacks keep the text values and the
        ' settings made here through view state.
        If Not IsPostBack Then
            '戻るボタン時のメッセージ
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"

            ' With gLock equal to 1, registering is hidden and the leave confirmation is cleared.
            ' The back handler then redirects to the menu before reaching either of its other
            ' branches.
            If pm.gLock = 1 Then
                '保険者入力
                登録ボタン.Visible = False    '登録不可
                戻るボタン.OnClientClick = ""
            End If

            ' The year box is kept but hidden. The visible year label is filled from the same
            ' gﾈﾝﾄﾞ value further down.
            NENDO.ReadOnly = True         '処理年月
            NENDO.Visible = False
            ' These boxes are marked as formulas and set read-only. Their text is still parsed and
            ' written by Sql_Update_Set_01, so they must always hold numeric text.
            H0151.ReadOnly = True         '計算式
            H0152.ReadOnly = True         '計算式
            H0011.ReadOnly = True         '計算式
            H0012.ReadOnly = True         '計算式
            H0013.ReadOnly = True         '計算式
            H0014.ReadOnly = True         '計算式
            H0051.ReadOnly = True         '計算式
            H0052.ReadOnly = True         '計算式
            H0053.ReadOnly = True         '計算式
            H0054.ReadOnly = True         '計算式
            H0061.ReadOnly = True         '計算式
            H0062.ReadOnly = True         '計算式
            H0063.ReadOnly = True         '計算式
            H0064.ReadOnly = True         '計算式
            H0111.ReadOnly = True         '計算式
            H0112.ReadOnly = True         '計算式
            H0113.ReadOnly = True         '計算式
            H0114.ReadOnly = True         '計算式
            H0131.ReadOnly = True         '計算式
            H0132.ReadOnly = True         '計算式
            H0133.ReadOnly = True         '計算式
            H0134.ReadOnly = True         '計算式
            H0041.ReadOnly = True         '計算式
            H0042.ReadOnly = True         '計算式
            H0043.ReadOnly = True         '計算式
            H0044.ReadOnly = True         '計算式

            'カーソルの値を全選択
            H0002.Attributes.Add("onfocus", "this.select();")
            ' Selecting the whole value on focus lets a typed entry replace the existing amount
            ' instead of being appended to it.
            H0003.Attributes.Add("onfocus", "this.select();")
            NENDO.Attributes.Add("onfocus", "this.select();")
            H0004.Attributes.Add("onfocus", "this.select();")
            H0151.Attributes.Add("onfocus", "this.select();")
            H0152.Attributes.Add("onfocus", "this.select();")
            H0153.Attributes.Add("onfocus", "this.select();")
            H0154.Attributes.Add("onfocus", "this.select();")
            H0011.Attributes.Add("onfocus", "this.select();")
            H0012.Attributes.Add("onfocus", "this.select();")
            H0013.Attributes.Add("onfocus", "this.select();")
            H0014.Attributes.Add("onfocus", "this.select();")
            H0051.Attributes.Add("onfocus", "this.select();")
            H0052.Attributes.Add("onfocus", "this.select();")
            H0053.Attributes.Add("onfocus", "this.select();")
            H0054.Attributes.Add("onfocus", "this.select();")
            H0061.Attributes.Add("onfocus", "this.select();")
            H0062.Attributes.Add("onfocus", "this.select();")
            H0063.Attributes.Add("onfocus", "this.select();")
            H0064.Attributes.Add("onfocus", "this.select();")
            H0111.Attributes.Add("onfocus", "this.select();")
            H0112.Attributes.Add("onfocus", "this.select();")
            H0113.Attributes.Add("onfocus", "this.select();")
            H0114.Attributes.Add("onfocus", "this.select();")
            H0131.Attributes.Add("onfocus", "this.select();")
            H0132.Attributes.Add("onfocus", "this.select();")
            H0133.Attributes.Add("onfocus", "this.select();")
            H0134.Attributes.Add("onfocus", "this.select();")
            H0041.Attributes.Add("onfocus", "this.select();")
            H0042.Attributes.Add("onfocus", "this.select();")
            H0043.Attributes.Add("onfocus", "this.select();")
            H0044.Attributes.Add("onfocus", "this.select();")

            '各入力項目に初期値を表示
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")         '年度
            年度.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度"
            ' Padded to two digits, for example 7 becomes "07". The padded text is then placed
            ' unquoted in the filter passed to cm.Refer.
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")   '都道府県番号
            ' The name is looked up through cm.Refer using the table, column and filter text given
            ' here. The insurer name on the next lines is looked up the same way.
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")  '都道府県名
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000") '保険者番号
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")  '保険者名

            '入力項目の初期表示
            Data_Set()

            ' Searches only the page's direct children and their children, and only for plain
            ' TextBox instances that are visible and editable. Exit For leaves just the inner
            ' loop, so the outer loop goes on to the next top-level control.
            For Each ctl In Page.Controls
                For Each cctl In ctl.Controls
                    If cctl.GetType().ToString = "System.Web.UI.WebControls.TextBox" Then
                        If cctl.Visible = True And cctl.ReadOnly = False Then
                            cctl.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next
        End If
    End Sub

#End Region

#Region " データセット関係 "

    ''' <summary>
    ''' データセット
    ''' </summary>
    Private Function Data_Set() As Boolean
        ' Opens its own connection and reads at most the first matching row. When no row matches,
        ' the boxes keep their current text and gupdchk is not reset. Any failure is shown as an
        ' alert and the function returns False; otherwise it returns True.
        Dim Rd As Odbc.OdbcDataReader = Nothing     'OdbcDataReaderクラス
        Dim sql As String = ""                      'SQL文
        Dim db As New OdbcDbIf                      'DB接続クラス
        Dim blnRtn As Boolean = False               '関数戻り値

        sql = Sql_Select_Set()

        Try
            '接続オープン
            db.Connect("kokuho")

            'データセット
            Rd = db.ExecuteSql2(sql, -1)

            'データセット実行
            If Rd.HasRows Then
                ' Only one row is read, and the key filter in Sql_Select_Set targets one year,
                ' prefecture and insurer.
                Rd.Read()

                'データセットお よび 表示
                Gamen_Set(Rd)

            End If
            '接続クローズ
            db.Disconnect()

            Rd.Dispose()

            blnRtn = True

        Catch ex As Exception
            ' Cleanup on failure mirrors the success path. The reader is disposed when it was
            ' created, and the connection is closed.
            If Rd IsNot Nothing Then Rd.Dispose()
            db.Disconnect()
            JMsgBox("Data_Set", ex.Message)
        End Try

        Return blnRtn
    End Function

    ''' <summary>
    ''' SELECT文、テキスト表示
    ''' </summary>
    Private Function Data_Set(db As OdbcDbIf) As Boolean
        ' Runs on the caller's connection and transaction, so after an update it re-reads the row
        ' as written in that transaction and refreshes both the boxes and gupdchk(1). Errors are
        ' logged and rethrown so that the caller can roll back.
        Dim Rd As Odbc.OdbcDataReader = Nothing     'OdbcDataReaderクラス
        Dim sql As String = ""                      'SQL文
        Dim blnRtn As Boolean = False               '関数戻り値
        ' The method name is captured here for the error log line written in the Catch block.
        Dim StrMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        'SQL文のセット
        sql = Sql_Select_Set()

        Try
            'データセット
            Rd = db.ExecuteSql2(sql, -1)

            'データセット実行
            If Rd.HasRows Then
                Rd.Read()

                'データセットお よび 表示
                Gamen_Set(Rd)

            End If

            '接続クローズ
            Rd.Dispose()

            blnRtn = True

        Catch ex As Exception

            Dim IPADDR As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPADDR, Browser, guserid, "HK34画", StrMethodName, ex.Source, ex.Message))
            If Rd IsNot Nothing Then Rd.Dispose()
            Throw ex

        End Try

        Return blnRtn
    End Function

    ''' <summary>
    ''' データ更新
    ''' </summary>
    Private Function Data_Update() As Boolean
        ' Handles connecting, transaction, update and commit by itself, with an alert on failure.
        ' The overload that takes a connection leaves the transaction to its caller instead.
        Dim sql As String = ""                              'SQL文
        Dim db As New OdbcDbIf                              'DB接続クラス
        Dim bTran As Boolean = False                        'トランザクションのbegin/commitのフラグ
        Dim blnRtn As Boolean = False                       '関数戻り値

        '更新チェック用
        Dim ws As Date = Date.Now
        ' "yyyy/MM/dd HH:mm:ss" is 19 characters and three millisecond digits make 22. The
        ' Substring keeps 20, so only the tenths digit of the milliseconds survives; a time ending
        ' ":07" with 345 ms yields ":073".
        gupdchk(0) = ws.ToString("yyyy/MM/dd HH:mm:ss") & ws.Millisecond.ToString("000") '更新用updchkセット
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try
            'インスタンス作成

            db.Connect("kokuho")
            '接続オープン
            bTran = True

            db.BeginTransaction()

            sql = Sql_Update_Set_01()
            ' A result of 0 from ExecuteSql5 is treated as the UPDCHK condition having matched
            ' nothing, meaning the row changed since it was read. Throwing here sends control to
            ' the rollback in the Catch block.
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            '接続クローズ
            db.CommitTransaction()
            db.Disconnect()

            'できた場合のみ最後 この時点で更新する
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            blnRtn = True

        Catch ex As Exception
            If bTran = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            JMsgBox("Data_Updatet", ex.Message)

        End Try

        Return blnRtn
    End Function

    ''' <summary>
    ''' データ更新
    ''' </summary>
    Private Function Data_Update(db As OdbcDbIf) As Boolean
        ' Neither commits nor rolls back. It already sets gupdchk(1) and Session before the caller
        ' commits, so a caller that later fails must put the previous stamps back, as the register
        ' handler does.
        Dim sql As String = ""  'SQL文
        Dim blnRtn As Boolean = False               '関数戻り値
        Dim StrMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '更新チェック用
        Dim ws As Date = Date.Now
        gupdchk(0) = ws.ToString("yyyy/MM/dd HH:mm:ss") & ws.Millisecond.ToString("000") '更新用updchkセット
        ' This is the same 20-character stamp as in the overload above, so UPDCHK values from both
        ' paths have the same length and precision.
        gupdchk(0) = gupdchk(0).Substring(0, 20)

        Try

            sql = Sql_Update_Set_01()
            If db.ExecuteSql5(sql, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If
            'できた場合のみ最後 この時点で更新する
            gupdchk(1) = gupdchk(0)
            Session("UpdChk") = gupdchk

            blnRtn = True

        Catch ex As Exception
            Dim IPADDR As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPADDR, Browser, guserid, "HK34画", StrMethodName, ex.Source, ex.Message))
            Throw ex

        End Try

        Return blnRtn
    End Function

    ''' <summary>
    ''' SELECT文セット
    ''' </summary>
    Private Function Sql_Select_Set() As String
        ' Every column is aliased with a "tb1_" prefix because Gamen_Set reads the values by those
        ' alias names. Adding a field means adding it both here and there.
        Dim StrSql As String = ""   'SQL文

        '交付３－２の事業主体支援補助金、財政構造、報酬体系等を取得

        StrSql = "select "
        StrSql += " tb1.H0002 as tb1_H0002"
        StrSql += ",tb1.H0003 as tb1_H0003"
        StrSql += ",tb1.H0004 as tb1_H0004"
        StrSql += ",tb1.H0153 as tb1_H0153"
        StrSql += ",tb1.H0154 as tb1_H0154"
        StrSql += ",tb1.NENDO as tb1_NENDO"
        StrSql += ",tb1.TCD as tb1_TCD"
        StrSql += ",tb1.HCD as tb1_HCD"
        StrSql += ",tb1.H0151 as tb1_H0151"
        StrSql += ",tb1.H0152 as tb1_H0152"
        StrSql += ",tb1.H0011 as tb1_H0011"
        StrSql += ",tb1.H0012 as tb1_H0012"
        StrSql += ",tb1.H0013 as tb1_H0013"
        StrSql += ",tb1.H0014 as tb1_H0014"
        StrSql += ",tb1.H0051 as tb1_H0051"
        StrSql += ",tb1.H0052 as tb1_H0052"
        StrSql += ",tb1.H0053 as tb1_H0053"
        StrSql += ",tb1.H0054 as tb1_H0054"
        StrSql += ",tb1.H0061 as tb1_H0061"
        StrSql += ",tb1.H0062 as tb1_H0062"
        StrSql += ",tb1.H0063 as tb1_H0063"
        StrSql += ",tb1.H0064 as tb1_H0064"
        StrSql += ",tb1.H0111 as tb1_H0111"
        StrSql += ",tb1.H0112 as tb1_H0112"
        StrSql += ",tb1.H0113 as tb1_H0113"
        StrSql += ",tb1.H0114 as tb1_H0114"
        StrSql += ",tb1.H0131 as tb1_H0131"
        StrSql += ",tb1.H0132 as tb1_H0132"
        StrSql += ",tb1.H0133 as tb1_H0133"
        StrSql += ",tb1.H0134 as tb1_H0134"
        StrSql += ",tb1.H0041 as tb1_H0041"
        StrSql += ",tb1.H0042 as tb1_H0042"
        StrSql += ",tb1.H0043 as tb1_H0043"
        StrSql += ",tb1.H0044 as tb1_H0044"
        StrSql += ",tb1.UPDCHK as tb1_UPDCHK"

        StrSql += " from HENK03 as tb1"

        ' The Date is turned into text by VB's implicit string conversion, and the UPDATE and
        ' DELETE filters build the same literal. The HCD range means no row is found for insurer
        ' codes outside 300 to 887, and in that case Gamen_Set never runs.
        StrSql += "  where tb1.NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                  " and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " &
                  " and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " &
                  "and  tb1.HCD between 300 and 887"
        StrSql += ";"

#If DEBUG Then
        ' Logs the SQL only in DEBUG builds.
        cm.MakeSQLlog("Sql_Select_Set", StrSql)
#End If

        Sql_Select_Set = StrSql
    End Function

    ''' <summary>
    ''' SELECT結果よりデータセット
    ''' </summary>
    Private Function Gamen_Set(ByVal Rd As Odbc.OdbcDataReader) As Boolean

        ' Text columns show as empty when NULL. IIf evaluates both of its arms before choosing
        ' one, so the Rd lookup in the true arm also runs on NULL values and its result is
        ' discarded.
        H0002.Text = IIf(Not IsDBNull(Rd("tb1_H0002")), Rd("tb1_H0002"), "")
        H0003.Text = IIf(Not IsDBNull(Rd("tb1_H0003")), Rd("tb1_H0003"), "")
        H0004.Text = IIf(Not IsDBNull(Rd("tb1_H0004")), Rd("tb1_H0004"), "")

        H0151.Text = IIf(Not IsDBNull(Rd("tb1_H0151")), Rd("tb1_H0151"), "")
        H0152.Text = IIf(Not IsDBNull(Rd("tb1_H0152")), Rd("tb1_H0152"), "")
        H0153.Text = IIf(Not IsDBNull(Rd("tb1_H0153")), Rd("tb1_H0153"), "")
        H0154.Text = IIf(Not IsDBNull(Rd("tb1_H0154")), Rd("tb1_H0154"), "")

        ' Amounts are shown with group separators and at least one digit. For example, 1234567
        ' shows as "1,234,567" and 0 shows as "0". A NULL amount also shows as "0", so
        ' Decimal.Parse in the update still receives a number.
        H0011.Text = IIf(Not IsDBNull(Rd("tb1_H0011")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0011")), "0")
        H0012.Text = IIf(Not IsDBNull(Rd("tb1_H0012")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0012")), "0")
        H0013.Text = IIf(Not IsDBNull(Rd("tb1_H0013")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0013")), "0")
        H0014.Text = IIf(Not IsDBNull(Rd("tb1_H0014")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0014")), "0")

        H0051.Text = IIf(Not IsDBNull(Rd("tb1_H0051")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0051")), "0")
        H0052.Text = IIf(Not IsDBNull(Rd("tb1_H0052")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0052")), "0")
        H0053.Text = IIf(Not IsDBNull(Rd("tb1_H0053")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0053")), "0")
        H0054.Text = IIf(Not IsDBNull(Rd("tb1_H0054")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0054")), "0")

        H0061.Text = IIf(Not IsDBNull(Rd("tb1_H0061")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0061")), "0")
        H0062.Text = IIf(Not IsDBNull(Rd("tb1_H0062")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0062")), "0")
        H0063.Text = IIf(Not IsDBNull(Rd("tb1_H0063")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0063")), "0")
        H0064.Text = IIf(Not IsDBNull(Rd("tb1_H0064")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0064")), "0")

        H0111.Text = IIf(Not IsDBNull(Rd("tb1_H0111")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0111")), "0")
        H0112.Text = IIf(Not IsDBNull(Rd("tb1_H0112")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0112")), "0")
        H0113.Text = IIf(Not IsDBNull(Rd("tb1_H0113")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0113")), "0")
        H0114.Text = IIf(Not IsDBNull(Rd("tb1_H0114")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0114")), "0")

        H0131.Text = IIf(Not IsDBNull(Rd("tb1_H0131")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0131")), "0")
        H0132.Text = IIf(Not IsDBNull(Rd("tb1_H0132")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0132")), "0")
        H0133.Text = IIf(Not IsDBNull(Rd("tb1_H0133")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0133")), "0")
        H0134.Text = IIf(Not IsDBNull(Rd("tb1_H0134")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0134")), "0")

        H0041.Text = IIf(Not IsDBNull(Rd("tb1_H0041")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0041")), "0")
        H0042.Text = IIf(Not IsDBNull(Rd("tb1_H0042")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0042")), "0")
        H0043.Text = IIf(Not IsDBNull(Rd("tb1_H0043")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0043")), "0")
        H0044.Text = IIf(Not IsDBNull(Rd("tb1_H0044")), String.Format("{0:###,###,###,##0}", Rd("tb1_H0044")), "0")

        ' Shows the year converted by cm.GetWareki from gﾈﾝﾄﾞ, the same call used for the year
        ' label in Page_Load.
        Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd"))

        ' Clears the pending stamp and records the row's current UPDCHK. The next UPDATE only
        ' matches while the database still holds this value.
        gupdchk(0) = ""                     '初期値セット
        gupdchk(1) = Rd("tb1_UPDCHK")       '既存更新年月日時分秒をセット

        ' Saved at once so that the following postback, which reloads gupdchk from Session,
        ' compares against the stamp just read.
        Session("UpdChk") = gupdchk         'gupdchkに格納された値をSessionに返却

        Return True

    End Function

    ''' <summary>
    ''' データチェック
    ''' </summary>
    Private Function Gamen_Check() As Boolean
        ' Before writing, each of the four free-text fields is passed through cm.StrCut together
        ' with that box's MaxLength, and the result is put back into the box.
        Dim errcnt As Integer = 0
        Dim errctl As System.Web.UI.WebControls.TextBox = Nothing

        H0002.Text = cm.StrCut(H0002.Text, H0002.MaxLength)      '名前を全て表示
        H0003.Text = cm.StrCut(H0003.Text, H0003.MaxLength)      '名前を全て表示
        H0153.Text = cm.StrCut(H0153.Text, H0153.MaxLength)      '名前を全て表示
        H0154.Text = cm.StrCut(H0154.Text, H0154.MaxLength)      '名前を全て表示

        If errcnt <> 0 Then
            JMsgBox("データチェック", "入力内容を確認して下さい。")
            errctl.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' UPDATE文セット
    ''' </summary>
    Private Function Sql_Update_Set_01() As String

        ' The function has no Return statement; the text accumulated in the function name is the
        ' result. Text values are passed through cm.SanitizeSQL and quoted, and amounts are
        ' written unquoted after parsing.
        Sql_Update_Set_01 = "UPDATE HENK03 SET "
        Sql_Update_Set_01 += " H0002 = '" & cm.SanitizeSQL(H0002.Text) & "'"
        Sql_Update_Set_01 += ",H0003 = '" & cm.SanitizeSQL(H0003.Text) & "'"
        ' An empty box is stored as SQL NULL rather than as an empty string. The other text
        ' columns always get a quoted value, even when it is empty.
        Sql_Update_Set_01 += ",H0004 = " & IIf(H0004.Text = "", "null", "'" & cm.SanitizeSQL(H0004.Text) & "'")

        Sql_Update_Set_01 += ",H0151 = '" & cm.SanitizeSQL(H0151.Text) & "'"
        Sql_Update_Set_01 += ",H0152 = '" & cm.SanitizeSQL(H0152.Text) & "'"
        Sql_Update_Set_01 += ",H0153 = '" & cm.SanitizeSQL(H0153.Text) & "'"
        Sql_Update_Set_01 += ",H0154 = '" & cm.SanitizeSQL(H0154.Text) & "'"

        ' Decimal.Parse uses the current culture and accepts group separators, so "1,234,567" is
        ' written as 1234567. Empty or non-numeric text throws, which aborts the update through
        ' the caller's Catch block.
        Sql_Update_Set_01 += ",H0011 =  " & Decimal.Parse(H0011.Text).ToString()
        Sql_Update_Set_01 += ",H0012 =  " & Decimal.Parse(H0012.Text).ToString()
        Sql_Update_Set_01 += ",H0013 =  " & Decimal.Parse(H0013.Text).ToString()
        Sql_Update_Set_01 += ",H0014 =  " & Decimal.Parse(H0014.Text).ToString()

        Sql_Update_Set_01 += ",H0051 =  " & Decimal.Parse(H0051.Text).ToString()
        Sql_Update_Set_01 += ",H0052 =  " & Decimal.Parse(H0052.Text).ToString()
        Sql_Update_Set_01 += ",H0053 =  " & Decimal.Parse(H0053.Text).ToString()
        Sql_Update_Set_01 += ",H0054 =  " & Decimal.Parse(H0054.Text).ToString()

        Sql_Update_Set_01 += ",H0061 =  " & Decimal.Parse(H0061.Text).ToString()
        Sql_Update_Set_01 += ",H0062 =  " & Decimal.Parse(H0062.Text).ToString()
        Sql_Update_Set_01 += ",H0063 =  " & Decimal.Parse(H0063.Text).ToString()
        Sql_Update_Set_01 += ",H0064 =  " & Decimal.Parse(H0064.Text).ToString()

        Sql_Update_Set_01 += ",H0111 =  " & Decimal.Parse(H0111.Text).ToString()
        Sql_Update_Set_01 += ",H0112 =  " & Decimal.Parse(H0112.Text).ToString()
        Sql_Update_Set_01 += ",H0113 =  " & Decimal.Parse(H0113.Text).ToString()
        Sql_Update_Set_01 += ",H0114 =  " & Decimal.Parse(H0114.Text).ToString()

        Sql_Update_Set_01 += ",H0131 =  " & Decimal.Parse(H0131.Text).ToString()
        Sql_Update_Set_01 += ",H0132 =  " & Decimal.Parse(H0132.Text).ToString()
        Sql_Update_Set_01 += ",H0133 =  " & Decimal.Parse(H0133.Text).ToString()
        Sql_Update_Set_01 += ",H0134 =  " & Decimal.Parse(H0134.Text).ToString()

        Sql_Update_Set_01 += ",H0041 =  " & Decimal.Parse(H0041.Text).ToString()
        Sql_Update_Set_01 += ",H0042 =  " & Decimal.Parse(H0042.Text).ToString()
        Sql_Update_Set_01 += ",H0043 =  " & Decimal.Parse(H0043.Text).ToString()
        Sql_Update_Set_01 += ",H0044 =  " & Decimal.Parse(H0044.Text).ToString()

        ' Writes the new stamp that was prepared in Data_Update.
        Sql_Update_Set_01 += ",UPDCHK = '" & gupdchk(0) & "'"

        '更新SQLの条件部
        Sql_Update_Set_01 += "  where NENDO =  '" & gﾈﾝﾄﾞ & "' " &
                  " and  TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & " " &
                  " and  HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " " &
                  "and  HCD between 300 and 887"
        ' The row is changed only if its UPDCHK still equals the stamp read earlier. If another
        ' session updated it in between, nothing matches and Data_Update reports the conflict.
        Sql_Update_Set_01 += " AND UPDCHK = '" & gupdchk(1) & "';"


#If DEBUG Then
        cm.MakeSQLlog("Sql_Update_Set_01", Sql_Update_Set_01)
#End If

    End Function

#End Region

#Region " 各ボタンクリック時 "

    ''' <summary>
    ''' 登録ボタン押下
    ''' </summary>
    Protected Sub 登録ボタン_Click(sender As Object, e As EventArgs) Handles 登録ボタン.Click
        ' Runs the check, update, ClsKousin step, re-read and commit on one connection in that
        ' order. Any exception rolls everything back, restores the stamps and shows the message.
        ' Clearing the back button's confirmation after success also switches the back handler to
        ' its "registered" branch.
        Dim db As New OdbcDbIf
        Dim StrUpdChk() As String = {String.Empty, String.Empty, String.Empty}
        Dim StrMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
        'チェック処理
        If Gamen_Check() = False Then
            Exit Sub
        End If

        ' The three stamps are saved before the update because Data_Update and the re-read in
        ' Data_Set overwrite gupdchk and Session ahead of the commit.
        StrUpdChk(0) = gupdchk(0)
        StrUpdChk(1) = gupdchk(1)
        StrUpdChk(2) = gupdchk(2)

        Try

            '接続オープン
            db.Connect("kokuho")
            db.BeginTransaction()

            'データ更新
            Data_Update(db)

            '更新時チェックデータ用クラス作成　インスタンス作成
            Dim cm As New ClsKousin(db) With {
                .gﾈﾝﾄﾞ = gﾈﾝﾄﾞ,
                .gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ,
                .gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
            }

            ' Called with the same OdbcDbIf instance before CommitTransaction, after the UPDATE
            ' and before the re-read.
            cm.HK34更(0)

            'データセット
            Data_Set(db)

            ' The commit happens only after the re-read, so a failure in Data_Set also undoes the
            ' update.
            db.CommitTransaction()
            '戻るボタン時のメッセージ
            戻るボタン.OnClientClick = ""

            JMsgBox("データ登録", "入力したデータを登録しました。")

            戻るボタン.Focus()

        Catch ex As Exception
            ' The pending stamp is cleared, and the read stamp goes back to the value the database
            ' still holds after the rollback, so a retry's WHERE clause can match again.
            gupdchk(0) = String.Empty
            gupdchk(1) = StrUpdChk(1)
            gupdchk(2) = StrUpdChk(2)
            Session("UpdChk") = gupdchk
            db.RollbackTransaction()
            Dim IPADDR As String = System.Web.HttpContext.Current.Request.UserHostAddress
            Dim Browser As String = Request.Browser.Browser + Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, IPADDR, Browser, guserid, "HK34画", StrMethodName, ex.Source, ex.Message))
            JMsgBox(StrMethodName, ex.Message)
        Finally

            ' Disconnects on both the success path and the failure path.
            db.Disconnect()

        End Try

    End Sub

    ''' <summary>
    ''' 仕様ボタン押下
    ''' </summary>
    Protected Sub 仕様ボタン_Click(sender As Object, e As EventArgs) Handles 仕様ボタン.Click

        ' Opens "PDF/HK30400_" followed by the four-digit year of gﾈﾝﾄﾞ and ".pdf" in a window
        ' titled 計算式表示.
        Call Window_Open("PDF/HK30400_" & gﾈﾝﾄﾞ.ToString("yyyy") & ".pdf", "計算式表示")

    End Sub

    ''' <summary>
    ''' 戻るボタン押下
    ''' </summary>
    Protected Sub 戻るボタン_Click(sender As Object, e As EventArgs) Handles 戻るボタン.Click

        'メニューに戻る場合
        If pm.gLock = 1 Then
            ' With gLock equal to 1, the redirect ends the response here, so neither branch below
            ' runs.
            If gmenu = "" Then
                Response.Redirect("HMENU1.aspx")
            Else
                Response.Redirect(gmenu)
            End If
        End If

        ' An empty OnClientClick means the confirmation was cleared after a successful
        ' registration, or in Page_Load when gLock is 1. A non-empty value means the user
        ' confirmed leaving without registering.
        If 戻るボタン.OnClientClick = "" Then
            '一覧編集に戻る

            'ログファイルに出力（戻るボタンで前の画面に戻った場合）
            Dim han As New ClsHan

            ' Passes the year, prefecture, insurer, two zeros and the same 300 to 887 range used
            ' by the SELECT filter.
            han.HS画(gﾈﾝﾄﾞ, gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ, gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, 0, 0, 300, 887)

            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－４", "")
        Else

            Dim db As New OdbcDbIf
            Dim sql As String
            sql = "Delete From HENK03 Where NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ & ";"
            ' The HENK03 row is deleted only when the FLG31 lookup in 変更有無表 compares equal to 0.
            Dim msg1 = cm.Refer2("変更有無表", "FLG31", "NENDO ='" & gﾈﾝﾄﾞ & "' And TCD = " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ & " And HCD = " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ, "")
            If msg1 = 0 Then
                db.Connect("kokuho")          'DBとの接続
                Try
                    db.ExecuteSql5(sql, -1)
                Finally
                    db.Disconnect()
                    ' The Finally block closes and disposes the connection even if the DELETE
                    ' throws.
                    db.Dispose()                                      'DBとの切断
                End Try
            End If
            cm.Log_Put(guserid, gﾈﾝﾄﾞ, gﾈﾝﾄﾞ, HNM.Text, "変更申請", "入力処理　交付３－４（キャンセル）", "")
        End If

        ' Falls back to HMENU1.aspx when no previous menu is recorded in the session.
        If gmenu = "" Then
            Response.Redirect("HMENU1.aspx")
        Else
            Response.Redirect(gmenu)
        End If

    End Sub

#End Region

#Region " メッセージボックス処理 "
    ''' <summary>
    ''' Each call registers a startup script that opens pName in a window named pTitle.
    ''' Rnd.Next(99999) gives 0 to 99998, formatted to five digits, so 42 becomes "Key00042". A
    ''' distinct key lets several popups be registered in one request, since a repeated key is
    ''' registered only once.
    ''' </summary>
    Private Sub Window_Open(ByVal pName As String,
                          Optional ByVal pTitle As String = "印刷画面")
        Dim ret As String
        Dim Num As Integer
        Dim Rnd As Random = New Random()

        '乱数を取得
        Num = Rnd.Next(99999)

        'JavaScript のソースを生成
        ret = "<script type='text/javascript'>"
        ret = ret & "window.open('" & pName & "','" & pTitle & "','scrollbars=yes,left=0,top=0,resizable=yes,width=900,height=750')"
        ret = ret & "</script>"

        'ポップアップウィンドウを登録
        ClientScript.RegisterStartupScript(Me.GetType(), "Key" & Num.ToString("00000"), ret)

    End Sub

    ''' <summary>
    ''' メッセージボックス
    ''' </summary>
    ''' <param name="pMsg1"></param>
    ''' <param name="pMsg2"></param>
    Private Sub JMsgBox(ByVal pMsg1 As String,
                        ByVal pMsg2 As String)
        ' The script key is fixed to "Mess1", so only the first alert registered during a request
        ' is emitted and later ones in the same request are ignored.
        Dim ret As String

        '---< 2016/12 個別対応 >-----
        'メッセージ内に直接改行を行うとスクリプトエラーとなるため
        '改行コード、シングルクォートを削除する。
        pMsg2 = pMsg2.Replace("\", "\\").Replace(vbCr, "").Replace(vbLf, "").Replace("'", "").Replace("""", "")

        'JavaScript のソースを生成
        ret = "<script type='text/javascript'>"
        ' Here "\n" is written literally into the script, so JavaScript renders it as a line break
        ' between the title and the message.
        ret = ret & "alert('" & pMsg1 & "\n" & pMsg2 & "'); "
        ret = ret & "</script>"

        'メッセージボックスを表示
        ClientScript.RegisterClientScriptBlock(Me.GetType(), "Mess1", ret)

    End Sub

#End Region

End Class
