' Shows one row of the HENY08031A table on a breakdown screen, picked by fiscal-year date,
' prefecture number and insurer number, and can check that row and write it back. Page_Load reads
' the login parameters from Session("Param") on every request. On the first request only, it locks
' most boxes, builds the period and heading labels, and calls Data_Set, which runs the
' Sql_Select_Set query and passes the first row to Gamen_Set. Data_Check runs the ClsCheck error
' pass and marks the flagged rows, while Data_Update writes the row under a new stamp that it
' keeps in gupdchk and Session("UpdChk"). Each database routine has two forms: one opens its own
' "kokuho" connection and reports errors with JMsgBox, and the other uses the caller's connection,
' logs the error and rethrows it.
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.Odbc

Partial Public Class H0703Z画
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request, postbacks included, so the page fields below are refilled from the
    ''' session each time before any button handler uses them. The control setup happens on the
    ''' first request only.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        '認証チェック
        If IsNothing(Session("Param")) = True Then    'nothingならタイムアウト
            ' Redirect ends the response by default, so the code below never runs with an unset pm
            ' after a session timeout.
            Response.Redirect("../KLKYO/login.aspx?mode=timeout")
        Else
            ' pm is the parameter structure stored at login. Data_Check changes pm and stores it
            ' back under the same key.
            pm = CType(Session("Param"), ClsCommon.Param_Struct)
        End If
        '変数定義
        guserid = pm.guserid                          'ユーザＩＤ
        ' The prefecture and insurer numbers and the fiscal-year date copied here are the key that
        ' Sql_Select_Set puts in its WHERE clause, so they must be set before Data_Set runs.
        gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = pm.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = pm.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        gﾈﾝｹﾞﾂ = pm.gﾈﾝｹﾞﾂ                            'ログインした年月　yyyymm
        gﾈﾝﾄﾞ = pm.gﾈﾝﾄﾞ                              '値取得用　または表示用　set_data
        gdiv = pm.gdiv
        gmenu = pm.gmenu

        gikbn1 = pm.gikbn1                            '点検対象1
        gikbn2 = pm.gikbn2                            '点検対象2
        gikbn3 = pm.gikbn3                            '点検対象3
        gskbn1 = pm.gskbn1                            '対象資料1
        gskbn2 = pm.gskbn2                            '対象資料2
        gskbn3 = pm.gskbn3                            '対象資料3
        ' Builds a fixed-width key from the pieces: 4 + 6 + 2 + 3 + 2 = 17 characters. For
        ' example, fiscal date 2020/01/01, login month 2020/11, prefecture 13, insurer 301 and
        ' gdiv 1 give "2020" & "202011" & "13" & "301" & "01" = "20202020111330101".
        gchkkey = gﾈﾝﾄﾞ.ToString("yyyy") & gﾈﾝｹﾞﾂ.ToString("yyyyMM") & _
           gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("d2") & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("d3") & _
         gdiv.ToString("d2")

        '他でｱｯﾌﾟﾃﾞｰﾄしたら読めるようにする
        If IsNothing(Session("UpdChk")) = False Then
            ' Restores the stamp array saved by the last successful Data_Update, so a later
            ' request works from the stamp written then rather than from an older one.
            gupdchk = CType(Session("UpdChk"), String())
        End If
        ' Setup done only on the first request. The control properties and label texts set here
        ' persist across postbacks, so they are not redone.
        If IsPostBack = False Then                    '初回
            '取消ボタンに使用
            戻るボタン.OnClientClick = "return confirm('データの登録がされていません。よろしいですか？');"
            ' When gLock is 1, the register and check buttons are hidden. The leave-page
            ' confirmation is also cleared, because nothing on the screen can then be saved.
            If pm.gLock = 1 Then             '過去年度や処理済んでるとき更新禁止
                登録ボタン.Visible = False
                ﾁｪｯｸボタン.Visible = False
                戻るボタン.OnClientClick = ""
            End If

            ' NENDO is read-only and hidden, but it still carries the fiscal date set below,
            ' formatted as yyyy/MM/dd.
            NENDO.ReadOnly = True

            NENDO.Visible = False

            ' Columns H2040xx, H2041xx, H2043xx, H2046xx and H2047xx (rows 01 to 09) are made
            ' read-only. The H2044xx, H2048xx and H2049xx boxes are not in this list and stay
            ' editable. Data_Check sends the focus to the H2044xx boxes. An ASP.NET TextBox with
            ' ReadOnly set keeps its server-side Text across postbacks, whatever the browser
            ' sends.
            H204001.ReadOnly = True
            H204101.ReadOnly = True
            H204301.ReadOnly = True
            H204601.ReadOnly = True
            H204701.ReadOnly = True

            H204002.ReadOnly = True
            H204102.ReadOnly = True
            H204302.ReadOnly = True
            H204602.ReadOnly = True
            H204702.ReadOnly = True

            H204003.ReadOnly = True
            H204103.ReadOnly = True
            H204303.ReadOnly = True
            H204603.ReadOnly = True
            H204703.ReadOnly = True

            H204004.ReadOnly = True
            H204104.ReadOnly = True
            H204304.ReadOnly = True
            H204604.ReadOnly = True
            H204704.ReadOnly = True

            H204005.ReadOnly = True
            H204105.ReadOnly = True
            H204305.ReadOnly = True
            H204605.ReadOnly = True
            H204705.ReadOnly = True

            H204006.ReadOnly = True
            H204106.ReadOnly = True
            H204306.ReadOnly = True
            H204606.ReadOnly = True
            H204706.ReadOnly = True

            H204007.ReadOnly = True
            H204107.ReadOnly = True
            H204307.ReadOnly = True
            H204607.ReadOnly = True
            H204707.ReadOnly = True

            H204008.ReadOnly = True
            H204108.ReadOnly = True
            H204308.ReadOnly = True
            H204608.ReadOnly = True
            H204708.ReadOnly = True

            H204009.ReadOnly = True
            H204109.ReadOnly = True
            H204309.ReadOnly = True
            H204609.ReadOnly = True
            H204709.ReadOnly = True


            ' The six H217x total boxes are display-only as well.
            H2171.ReadOnly = True
            H2173.ReadOnly = True
            H2174.ReadOnly = True
            H2178.ReadOnly = True
            H2179.ReadOnly = True
            H2177.ReadOnly = True

            'フォーカス時に値が選択された状態になる(主に金額欄へのフォーカス時に使用)
            NENDO.Attributes.Add("onfocus", "this.select();")

            ' Select-on-focus is added to every box, read-only or not, so the whole amount is
            ' highlighted when the box is entered.
            H204001.Attributes.Add("onfocus", "this.select();")
            H204101.Attributes.Add("onfocus", "this.select();")
            H204301.Attributes.Add("onfocus", "this.select();")
            H204401.Attributes.Add("onfocus", "this.select();")
            H204801.Attributes.Add("onfocus", "this.select();")
            H204901.Attributes.Add("onfocus", "this.select();")
            H204601.Attributes.Add("onfocus", "this.select();")
            H204701.Attributes.Add("onfocus", "this.select();")

            H204002.Attributes.Add("onfocus", "this.select();")
            H204102.Attributes.Add("onfocus", "this.select();")
            H204302.Attributes.Add("onfocus", "this.select();")
            H204402.Attributes.Add("onfocus", "this.select();")
            H204802.Attributes.Add("onfocus", "this.select();")
            H204902.Attributes.Add("onfocus", "this.select();")
            H204602.Attributes.Add("onfocus", "this.select();")
            H204702.Attributes.Add("onfocus", "this.select();")

            H204003.Attributes.Add("onfocus", "this.select();")
            H204103.Attributes.Add("onfocus", "this.select();")
            H204303.Attributes.Add("onfocus", "this.select();")
            H204403.Attributes.Add("onfocus", "this.select();")
            H204803.Attributes.Add("onfocus", "this.select();")
            H204903.Attributes.Add("onfocus", "this.select();")
            H204603.Attributes.Add("onfocus", "this.select();")
            H204703.Attributes.Add("onfocus", "this.select();")

            H204004.Attributes.Add("onfocus", "this.select();")
            H204104.Attributes.Add("onfocus", "this.select();")
            H204304.Attributes.Add("onfocus", "this.select();")
            H204404.Attributes.Add("onfocus", "this.select();")
            H204804.Attributes.Add("onfocus", "this.select();")
            H204904.Attributes.Add("onfocus", "this.select();")
            H204604.Attributes.Add("onfocus", "this.select();")
            H204704.Attributes.Add("onfocus", "this.select();")

            H204005.Attributes.Add("onfocus", "this.select();")
            H204105.Attributes.Add("onfocus", "this.select();")
            H204305.Attributes.Add("onfocus", "this.select();")
            H204405.Attributes.Add("onfocus", "this.select();")
            H204805.Attributes.Add("onfocus", "this.select();")
            H204905.Attributes.Add("onfocus", "this.select();")
            H204605.Attributes.Add("onfocus", "this.select();")
            H204705.Attributes.Add("onfocus", "this.select();")

            H204006.Attributes.Add("onfocus", "this.select();")
            H204106.Attributes.Add("onfocus", "this.select();")
            H204306.Attributes.Add("onfocus", "this.select();")
            H204406.Attributes.Add("onfocus", "this.select();")
            H204806.Attributes.Add("onfocus", "this.select();")
            H204906.Attributes.Add("onfocus", "this.select();")
            H204606.Attributes.Add("onfocus", "this.select();")
            H204706.Attributes.Add("onfocus", "this.select();")

            H204007.Attributes.Add("onfocus", "this.select();")
            H204107.Attributes.Add("onfocus", "this.select();")
            H204307.Attributes.Add("onfocus", "this.select();")
            H204407.Attributes.Add("onfocus", "this.select();")
            H204807.Attributes.Add("onfocus", "this.select();")
            H204907.Attributes.Add("onfocus", "this.select();")
            H204607.Attributes.Add("onfocus", "this.select();")
            H204707.Attributes.Add("onfocus", "this.select();")

            H204008.Attributes.Add("onfocus", "this.select();")
            H204108.Attributes.Add("onfocus", "this.select();")
            H204308.Attributes.Add("onfocus", "this.select();")
            H204408.Attributes.Add("onfocus", "this.select();")
            H204808.Attributes.Add("onfocus", "this.select();")
            H204908.Attributes.Add("onfocus", "this.select();")
            H204608.Attributes.Add("onfocus", "this.select();")
            H204708.Attributes.Add("onfocus", "this.select();")

            H204009.Attributes.Add("onfocus", "this.select();")
            H204109.Attributes.Add("onfocus", "this.select();")
            H204309.Attributes.Add("onfocus", "this.select();")
            H204409.Attributes.Add("onfocus", "this.select();")
            H204809.Attributes.Add("onfocus", "this.select();")
            H204909.Attributes.Add("onfocus", "this.select();")
            H204609.Attributes.Add("onfocus", "this.select();")
            H204709.Attributes.Add("onfocus", "this.select();")


            ' The same select-on-focus handler is added to the total boxes, matching the grid
            ' above.
            H2171.Attributes.Add("onfocus", "this.select();")
            H2173.Attributes.Add("onfocus", "this.select();")
            H2174.Attributes.Add("onfocus", "this.select();")
            H2178.Attributes.Add("onfocus", "this.select();")
            H2179.Attributes.Add("onfocus", "this.select();")
            H2177.Attributes.Add("onfocus", "this.select();")

            ' NENDO holds the fiscal date as text in yyyy/MM/dd form, for example "2020/01/01".
            NENDO.Text = gﾈﾝﾄﾞ.ToString("yyyy/MM/dd")
            ' The period labels pass the fiscal date to cm.GetWareki and add fixed month text to
            ' the result.
            Text002.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から"
            ' For the fiscal date 2019/01/01 only, the end of the period is the fixed text
            ' "令和1年10月" rather than the converted year of the date. Every other year repeats the
            ' same converted year at both ends.
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年3月から令和1年10月までの実績"
            Else
                Text001.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 3月から" & cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年10月までの実績"
            End If

            ' Text003 uses the converted year of the fiscal date with a fixed 4月 1日.
            Text003.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年 4月 1日"
            ' DateAdd moves one year ahead for the end of the period. For example, 2020/01/01
            ' becomes 2021/01/01 before conversion, so the label ends in the following year's
            ' February.
            Text004.Text = cm.GetWareki(DateAdd("yyyy", 1, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年 2月まで"
            ' For the 2019 fiscal date, the heading year is converted from the date five months
            ' later, 2019/06/01. Other years use the fiscal date itself.
            If gﾈﾝﾄﾞ = CDate("2019/01/01") Then
                見出し.Text = cm.GetWareki(DateAdd("M", 5, gﾈﾝﾄﾞ).ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（合計）"
            Else
                見出し.Text = cm.GetWareki(gﾈﾝﾄﾞ.ToString("yyyyMMdd")) & "年度　国民健康保険組合　療養給付費等補助金対象費用額内訳表（合計）"
            End If

            ' Both codes are zero-padded for display, so prefecture 1 becomes "01" and insurer 5
            ' becomes "005". The padded text is also put straight into the criteria passed to
            ' cm.Refer, for example "TCD = 01".
            TCD.Text = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString("00")
            TNM.Text = cm.Refer("都道府県ﾏｽﾀ", "TNM", "TCD = " & TCD.Text, "")
            HCD.Text = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString("000")
            HNM.Text = cm.Refer("保険者マスタ", "HNM", "HCD = " & HCD.Text, "")

            ' Fills the screen from the database. If no row matches the key, the boxes keep their
            ' markup values.
            Call Data_Set()

            ' Searches only two levels, the page's top-level controls and their direct children,
            ' for a visible, editable TextBox to receive the initial focus. The type name is
            ' compared exactly, so subclasses of TextBox do not match. Exit For leaves only the
            ' inner loop, and the outer loop goes on to the next top-level control.
            Dim ob, ob2
            For Each ob In Me.Page.Controls                 '全てのoccObjectを探索
                For Each ob2 In ob.Controls                 '見つかったコントローラコレクション内を探索
                    If ob2.GetType().ToString = "System.Web.UI.WebControls.TextBox" Then
                        If ob2.Visible = True And ob2.ReadOnly = False Then
                            ob2.Focus()
                            Exit For
                        End If
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' データセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Set() As Boolean
        ' Starts as Nothing so the Catch block can tell whether ExecuteSql2 ever returned a
        ' reader.
        Dim dbread As OdbcDataReader = Nothing
        Dim sel_cmd As String = ""

        ' Owns its own connection. It is opened and closed here, unlike the overload that takes a
        ' db argument.
        Dim db As New OdbcDbIf
        Data_Set = False

        sel_cmd = Sql_Select_Set()              '検索文作成

        Try
            'OPEN
            db.Connect("kokuho")

            '排他制御型
            dbread = db.ExecuteSql2(sel_cmd, -1)
            ' Only the first row is read. An empty result still counts as success and leaves the
            ' screen unchanged.
            If dbread.HasRows = True Then       '該当あり
                dbread.Read()
                Gamen_Set(dbread)               '取得データを画面表示用変数に格納すること
            End If

            'CLOSE
            db.Disconnect()
            ' The reader is disposed after the connection is closed. On success the function
            ' returns True; on any exception it returns False.
            dbread.Dispose()

            Data_Set = True

        Catch ex As Exception
            ' If ExecuteSql2 threw, dbread is still Nothing and is skipped.
            If Not dbread Is Nothing Then dbread.Dispose()
            db.Disconnect()
            ' Errors are shown to the user rather than rethrown, so the caller only sees the False
            ' result.
            JMsgBox("Data_Set", ex.Message)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Uses a connection that the caller has already opened and neither connects nor disconnects
    ''' it. Errors are logged and rethrown so the caller can decide what to do with its connection.
    ''' </summary>
    Private Function Data_Set(ByVal db As OdbcDbIf) As Boolean
        Dim dbread As OdbcDataReader = Nothing
        Dim sel_cmd As String = ""
        Data_Set = False
        ' The method name goes into the error log line.
        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        sel_cmd = Sql_Select_Set()              '検索文作成

        Try
            '排他制御型
            dbread = db.ExecuteSql2(sel_cmd, -1)
            ' Same single-row read as the self-connecting overload. No match still returns True.
            If dbread.HasRows = True Then       '該当あり
                dbread.Read()
                Gamen_Set(dbread)               '取得データを画面表示用変数に格納すること
            End If

            dbread.Dispose()
            Data_Set = True

        Catch ex As Exception
            If Not dbread Is Nothing Then dbread.Dispose()
            ' The log line holds the client address, browser name and version, user ID, page name,
            ' method name, and the exception source and message, placed in
            ' cm.ErrorLogMessageFormat in that order.
            Dim ipAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim brow As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, brow, guserid, "H0703Z画", sMethodName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' データ更新
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Data_Update() As Boolean
        Dim udt_cmd As String = ""

        ' Owns its connection and transaction, so a failure can be rolled back here.
        Dim db As New OdbcDbIf
        Data_Update = False
        Dim tran As Boolean = False

        ' A single Date.Now value gives all the parts of the stamp, so the seconds and
        ' milliseconds come from the same moment.
        Dim udate As Date

        Data_Update = False

        '更新チェック用にUPDCHKを作る

        udate = Date.Now

        ' The stamp is "yyyy/MM/dd HH:mm:ss" (19 characters) followed by the millisecond count
        ' padded to three digits, cut to 20 characters. At 12:34:56.789 it gives
        ' "2020/06/01 12:34:567". It keeps the tenths digit, so 5 ms yields "…:560".
        gupdchk(0) = udate.ToString("yyyy/MM/dd HH:mm:ss") & udate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)        '20桁にする

        ' The new stamp goes into gupdchk(0) before Sql_Update_Set_01 builds the statement.
        Try
            'OPEN
            db.Connect("kokuho")

            ' tran is set before BeginTransaction. If Connect fails, tran is still False and the
            ' Catch block does no rollback or disconnect.
            tran = True

            db.BeginTransaction()

            'HENY08031A
            udt_cmd = Sql_Update_Set_01()
            ' An update that touches zero rows is treated as a conflict with another user's
            ' change. The exception sends control to the rollback below.
            If db.ExecuteSql5(udt_cmd, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            db.CommitTransaction()

            'CLOSE
            db.Disconnect()

            ' gupdchk(1) and Session("UpdChk") are changed only after a successful commit, so a
            ' failed update leaves the stored stamp as it was. The next Page_Load reads this array
            ' back.
            gupdchk(1) = gupdchk(0)                         'ｺﾝﾄﾛｰﾙデータ
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            If tran = True Then
                db.RollbackTransaction()
                db.Disconnect()
            End If
            ' The label "Data_Updatet" is passed as it stands. The function returns False after
            ' the message.
            JMsgBox("Data_Updatet", ex.Message)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Runs inside the caller's connection and any transaction the caller holds. No commit or
    ''' rollback happens here.
    ''' </summary>
    Private Function Data_Update(ByVal db As OdbcDbIf) As Boolean
        Dim udt_cmd As String = ""
        Data_Update = False
        Dim sMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name

        '更新チェック用にTIME_STAMPを作る
        Dim udate As Date = Date.Now
        ' Builds the same 20-character stamp as the other overload.
        gupdchk(0) = udate.ToString("yyyy/MM/dd HH:mm:ss") & udate.Millisecond.ToString("000")
        gupdchk(0) = gupdchk(0).Substring(0, 20)        '20桁にする

        Try
            'HENY08031A
            udt_cmd = Sql_Update_Set_01()
            ' Zero affected rows is again reported as another user's change, and the Catch block
            ' logs it and rethrows.
            If db.ExecuteSql5(udt_cmd, -1) = 0 Then
                Throw New Exception("他のユーザが処理しました。メニューに戻ってください。")
            End If

            ' Unlike the self-connecting overload, this one copies the stamp into both gupdchk(1)
            ' and gupdchk(2) before saving the array to the session.
            gupdchk(1) = gupdchk(0)                         'TIME_STAMP
            gupdchk(2) = gupdchk(0)                         'ｺﾝﾄﾛｰﾙデータ
            Session("UpdChk") = gupdchk

            Data_Update = True

        Catch ex As Exception
            Dim ipAddress As String = HttpContext.Current.Request.UserHostAddress
            Dim brow As String = Request.Browser.Browser & Request.Browser.Version
            cm.LogWrite(String.Format(cm.ErrorLogMessageFormat, ipAddress, brow, guserid, "H0703Z画", sMethodName, ex.Source, ex.Message))
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' Runs the ClsCheck error pass for this screen, marks rows 01 to 09 that have flagged errors,
    ''' moves the focus to the first flagged row and opens the error-list print window. It returns
    ''' True whenever no exception occurs, even if errors were found.
    ''' </summary>
    Private Function Data_Check() As Boolean
        Data_Check = False
        'エラーチェック
        Dim chk As New ClsCheck
        ' chk is opened here and always closed in the Finally block, even when an exception ends
        ' the check early.
        chk.Open()

        ' The key values must be copied into chk before the check routines below use them.
        chk.gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ = gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ
        chk.gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ = gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ
        chk.gﾈﾝｹﾞﾂ = gﾈﾝｹﾞﾂ
        chk.gﾈﾝﾄﾞ = gﾈﾝﾄﾞ
        chk.gdiv = gdiv

        Dim focusobj As TextBox = Nothing
        Try

            ' The nine markers are cleared first, so a row marked by an earlier check loses its
            ' mark once its error is gone.
            H2044MK.Text = ""
            H2054MK.Text = ""
            H2064MK.Text = ""
            H2074MK.Text = ""
            H2084MK.Text = ""
            H2094MK.Text = ""
            H2104MK.Text = ""
            H2114MK.Text = ""
            H2124MK.Text = ""

            focusobj = Nothing

            ' The order matters: the old HJERR rows and the work rows are deleted, H0703ZCHK(0)
            ' runs the checks, and HJERR作(9) builds the new HJERR rows that the Exist calls below
            ' read.
            chk.HJERR削()                               'HJERR の削除
            chk.HJERRW削()                              'HJERR ﾜｰｸの削除
            chk.H0703ZCHK(0)
            chk.HJERR作(9)

            'チェックリスト出力処理
            If chk.Exist(1, "EH07601", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                ' Error codes EH07601 to EH07609 map in order to markers H2044MK to H2124MK and to
                ' edit boxes H204401 to H204409. A row is marked only when an error row with 正誤 =
                ' '△' exists.
                H2044MK.Text = "CHK"

                ' focusobj keeps the first flagged row in code order. For example, if EH07603 and
                ' EH07607 are both found, both markers show "CHK" and the focus goes to H204403.
                If focusobj Is Nothing Then
                    focusobj = H204401
                End If
            End If
            If chk.Exist(1, "EH07602", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2054MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204402
                End If
            End If
            If chk.Exist(1, "EH07603", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2064MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204403
                End If
            End If
            If chk.Exist(1, "EH07604", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2074MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204404
                End If
            End If
            If chk.Exist(1, "EH07605", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2084MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204405
                End If
            End If
            If chk.Exist(1, "EH07606", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2094MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204406
                End If
            End If
            If chk.Exist(1, "EH07607", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2104MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204407
                End If
            End If
            If chk.Exist(1, "EH07608", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2114MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204408
                End If
            End If
            If chk.Exist(1, "EH07609", "HJERR", "ERRCD", "正誤 = '△' ") = True Then
                H2124MK.Text = "CHK"
                If focusobj Is Nothing Then
                    focusobj = H204409
                End If
            End If

            ' When nothing is flagged, the focus is left where it was.
            If focusobj Is Nothing = False Then
                focusobj.Focus()                            'ｴﾗｰのあるTextBoxへフォーカスを設定
            End If
            ' gikbn1 is set on pm and pm is stored back in Session("Param"), so any later request
            ' that reads the session sees the new value.
            pm.gikbn1 = 1                                 '点検対象１
            Session("Param") = pm
            ' The print window opens on every successful check, whether or not any row was
            ' flagged.
            Window_Open("HPRINT.aspx?P=ERR1", "エラー印刷")        'エラーリスト印刷用のウィンドウを開く
            Data_Check = True

        Catch ex As Exception
            ' Errors are shown to the user and the function returns False. The Finally block still
            ' closes chk.
            JMsgBox("Data_Check", ex.Message)
            Exit Function
        Finally
            chk.Close()
        End Try

    End Function

    ''' <summary>
    ''' 検索文作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Sql_Select_Set() As String
        ' Builds the query for the single HENY08031A row of this fiscal year, prefecture and
        ' insurer. Each column is returned under its own name with the prefix "tb1_".
        Dim sel_cmd As String = ""

        sel_cmd = "select "
        sel_cmd &= " tb1.NENDO as tb1_NENDO"
        sel_cmd &= ",tb1.TCD as tb1_TCD"
        sel_cmd &= ",tb1.HCD as tb1_HCD"
        sel_cmd &= ",tb1.H0013 as tb1_H0013"
        sel_cmd &= ",tb1.H0020 as tb1_H0020"
        sel_cmd &= ",tb1.H204701 as tb1_H204701"
        sel_cmd &= ",tb1.H204702 as tb1_H204702"
        sel_cmd &= ",tb1.H204703 as tb1_H204703"
        sel_cmd &= ",tb1.H204704 as tb1_H204704"
        sel_cmd &= ",tb1.H204705 as tb1_H204705"
        sel_cmd &= ",tb1.H204706 as tb1_H204706"
        sel_cmd &= ",tb1.H204707 as tb1_H204707"
        sel_cmd &= ",tb1.H204708 as tb1_H204708"
        sel_cmd &= ",tb1.H204709 as tb1_H204709"
        sel_cmd &= ",tb1.H204601 as tb1_H204601"
        sel_cmd &= ",tb1.H204602 as tb1_H204602"
        sel_cmd &= ",tb1.H204603 as tb1_H204603"
        sel_cmd &= ",tb1.H204604 as tb1_H204604"
        sel_cmd &= ",tb1.H204605 as tb1_H204605"
        sel_cmd &= ",tb1.H204606 as tb1_H204606"
        sel_cmd &= ",tb1.H204607 as tb1_H204607"
        sel_cmd &= ",tb1.H204608 as tb1_H204608"
        sel_cmd &= ",tb1.H204609 as tb1_H204609"
        sel_cmd &= ",tb1.H204801 as tb1_H204801"
        sel_cmd &= ",tb1.H204802 as tb1_H204802"
        sel_cmd &= ",tb1.H204803 as tb1_H204803"
        sel_cmd &= ",tb1.H204804 as tb1_H204804"
        sel_cmd &= ",tb1.H204805 as tb1_H204805"
        sel_cmd &= ",tb1.H204806 as tb1_H204806"
        sel_cmd &= ",tb1.H204807 as tb1_H204807"
        sel_cmd &= ",tb1.H204808 as tb1_H204808"
        sel_cmd &= ",tb1.H204809 as tb1_H204809"
        sel_cmd &= ",tb1.H204401 as tb1_H204401"
        sel_cmd &= ",tb1.H204402 as tb1_H204402"
        sel_cmd &= ",tb1.H204403 as tb1_H204403"
        sel_cmd &= ",tb1.H204404 as tb1_H204404"
        sel_cmd &= ",tb1.H204405 as tb1_H204405"
        sel_cmd &= ",tb1.H204406 as tb1_H204406"
        sel_cmd &= ",tb1.H204407 as tb1_H204407"
        sel_cmd &= ",tb1.H204408 as tb1_H204408"
        sel_cmd &= ",tb1.H204409 as tb1_H204409"
        sel_cmd &= ",tb1.H204301 as tb1_H204301"
        sel_cmd &= ",tb1.H204302 as tb1_H204302"
        sel_cmd &= ",tb1.H204303 as tb1_H204303"
        sel_cmd &= ",tb1.H204304 as tb1_H204304"
        sel_cmd &= ",tb1.H204305 as tb1_H204305"
        sel_cmd &= ",tb1.H204306 as tb1_H204306"
        sel_cmd &= ",tb1.H204307 as tb1_H204307"
        sel_cmd &= ",tb1.H204308 as tb1_H204308"
        sel_cmd &= ",tb1.H204309 as tb1_H204309"
        sel_cmd &= ",tb1.H204101 as tb1_H204101"
        sel_cmd &= ",tb1.H204102 as tb1_H204102"
        sel_cmd &= ",tb1.H204103 as tb1_H204103"
        sel_cmd &= ",tb1.H204104 as tb1_H204104"
        sel_cmd &= ",tb1.H204105 as tb1_H204105"
        sel_cmd &= ",tb1.H204106 as tb1_H204106"
        sel_cmd &= ",tb1.H204107 as tb1_H204107"
        sel_cmd &= ",tb1.H204108 as tb1_H204108"
        sel_cmd &= ",tb1.H204109 as tb1_H204109"
        sel_cmd &= ",tb1.H204001 as tb1_H204001"
        sel_cmd &= ",tb1.H204002 as tb1_H204002"
        sel_cmd &= ",tb1.H204003 as tb1_H204003"
        sel_cmd &= ",tb1.H204004 as tb1_H204004"
        sel_cmd &= ",tb1.H204005 as tb1_H204005"
        sel_cmd &= ",tb1.H204006 as tb1_H204006"
        sel_cmd &= ",tb1.H204007 as tb1_H204007"
        sel_cmd &= ",tb1.H204008 as tb1_H204008"
        sel_cmd &= ",tb1.H204009 as tb1_H204009"
        sel_cmd &= ",tb1.H204901 as tb1_H204901"
        sel_cmd &= ",tb1.H204902 as tb1_H204902"
        sel_cmd &= ",tb1.H204903 as tb1_H204903"
        sel_cmd &= ",tb1.H204904 as tb1_H204904"
        sel_cmd &= ",tb1.H204905 as tb1_H204905"
        sel_cmd &= ",tb1.H204906 as tb1_H204906"
        sel_cmd &= ",tb1.H204907 as tb1_H204907"
        sel_cmd &= ",tb1.H204908 as tb1_H204908"
        sel_cmd &= ",tb1.H204909 as tb1_H204909"
        sel_cmd &= ",tb1.H200101 as tb1_H200101"
        sel_cmd &= ",tb1.H200102 as tb1_H200102"
        sel_cmd &= ",tb1.H200103 as tb1_H200103"
        sel_cmd &= ",tb1.H200104 as tb1_H200104"
        sel_cmd &= ",tb1.H200105 as tb1_H200105"
        sel_cmd &= ",tb1.H200106 as tb1_H200106"
        sel_cmd &= ",tb1.H200107 as tb1_H200107"
        sel_cmd &= ",tb1.H200108 as tb1_H200108"
        sel_cmd &= ",tb1.H200109 as tb1_H200109"
        sel_cmd &= ",tb1.H2171 as tb1_H2171"
        sel_cmd &= ",tb1.H2173 as tb1_H2173"
        sel_cmd &= ",tb1.H2174 as tb1_H2174"
        sel_cmd &= ",tb1.H2178 as tb1_H2178"
        sel_cmd &= ",tb1.H2179 as tb1_H2179"
        sel_cmd &= ",tb1.H2177 as tb1_H2177"
        ' UPDCHK is read along with the data columns.
        sel_cmd &= ",tb1.UPDCHK as tb1_UPDCHK"
        sel_cmd &= " from HENY08031A as tb1"
        ' NENDO is compared as text, built by CStr from the fiscal date, which uses the current
        ' culture's date format. TCD and HCD are compared as numbers. The extra HCD range test
        ' means an insurer number outside 300 to 887, such as 150, returns no row, and Data_Set
        ' then leaves the screen unfilled.
        sel_cmd = sel_cmd & "  where tb1.NENDO =  '" & CStr(gﾈﾝﾄﾞ) & "'  and  tb1.TCD =  " & gﾄﾄﾞｳﾌｹﾝﾊﾞﾝｺﾞｳ.ToString() & "  and  tb1.HCD =  " & gﾎｹﾝｼｬﾊﾞﾝｺﾞｳ.ToString() & " and  tb1.HCD between 300 and 887"
        sel_cmd &= ";"

        Sql_Select_Set = sel_cmd

    End Function

End Class
